<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Tankomat1
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Tankomat1))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox_Zaznaczony = New System.Windows.Forms.PictureBox()
        Me.PictureBox_Ikona_Paliwa = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox_Nr_Tankomatu = New System.Windows.Forms.PictureBox()
        Me.Label_Ilosc = New System.Windows.Forms.Label()
        Me.Label_Cena = New System.Windows.Forms.Label()
        Me.Label_Wartosc = New System.Windows.Forms.Label()
        Me.Label_Nazwa_Paliwa = New System.Windows.Forms.Label()
        CType(Me.PictureBox_Zaznaczony, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Ikona_Paliwa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Nr_Tankomatu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(83, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Ilość:"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(42, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Cena"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox_Zaznaczony
        '
        Me.PictureBox_Zaznaczony.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox_Zaznaczony.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox_Zaznaczony.Image = CType(resources.GetObject("PictureBox_Zaznaczony.Image"), System.Drawing.Image)
        Me.PictureBox_Zaznaczony.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox_Zaznaczony.Name = "PictureBox_Zaznaczony"
        Me.PictureBox_Zaznaczony.Size = New System.Drawing.Size(34, 34)
        Me.PictureBox_Zaznaczony.TabIndex = 4
        Me.PictureBox_Zaznaczony.TabStop = False
        '
        'PictureBox_Ikona_Paliwa
        '
        Me.PictureBox_Ikona_Paliwa.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox_Ikona_Paliwa.BackgroundImage = My.Resources.Resources.Paliwo95_32x32
        Me.PictureBox_Ikona_Paliwa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox_Ikona_Paliwa.Location = New System.Drawing.Point(3, 47)
        Me.PictureBox_Ikona_Paliwa.Name = "PictureBox_Ikona_Paliwa"
        Me.PictureBox_Ikona_Paliwa.Size = New System.Drawing.Size(34, 34)
        Me.PictureBox_Ikona_Paliwa.TabIndex = 5
        Me.PictureBox_Ikona_Paliwa.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(83, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Wartość:"
        '
        'PictureBox_Nr_Tankomatu
        '
        Me.PictureBox_Nr_Tankomatu.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox_Nr_Tankomatu.BackgroundImage = CType(resources.GetObject("PictureBox_Nr_Tankomatu.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox_Nr_Tankomatu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox_Nr_Tankomatu.Image = CType(resources.GetObject("PictureBox_Nr_Tankomatu.Image"), System.Drawing.Image)
        Me.PictureBox_Nr_Tankomatu.Location = New System.Drawing.Point(43, 47)
        Me.PictureBox_Nr_Tankomatu.Name = "PictureBox_Nr_Tankomatu"
        Me.PictureBox_Nr_Tankomatu.Size = New System.Drawing.Size(34, 34)
        Me.PictureBox_Nr_Tankomatu.TabIndex = 8
        Me.PictureBox_Nr_Tankomatu.TabStop = False
        '
        'Label_Ilosc
        '
        Me.Label_Ilosc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Ilosc.BackColor = System.Drawing.Color.Transparent
        Me.Label_Ilosc.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label_Ilosc.Location = New System.Drawing.Point(143, 39)
        Me.Label_Ilosc.Name = "Label_Ilosc"
        Me.Label_Ilosc.Size = New System.Drawing.Size(126, 20)
        Me.Label_Ilosc.TabIndex = 9
        Me.Label_Ilosc.Text = "1 234,56"
        Me.Label_Ilosc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_Cena
        '
        Me.Label_Cena.BackColor = System.Drawing.Color.Transparent
        Me.Label_Cena.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label_Cena.Location = New System.Drawing.Point(42, 23)
        Me.Label_Cena.Name = "Label_Cena"
        Me.Label_Cena.Size = New System.Drawing.Size(50, 15)
        Me.Label_Cena.TabIndex = 10
        Me.Label_Cena.Text = "123,45"
        Me.Label_Cena.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Wartosc
        '
        Me.Label_Wartosc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Wartosc.BackColor = System.Drawing.Color.Transparent
        Me.Label_Wartosc.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label_Wartosc.Location = New System.Drawing.Point(139, 58)
        Me.Label_Wartosc.Name = "Label_Wartosc"
        Me.Label_Wartosc.Size = New System.Drawing.Size(130, 23)
        Me.Label_Wartosc.TabIndex = 11
        Me.Label_Wartosc.Text = "123,45"
        Me.Label_Wartosc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_Nazwa_Paliwa
        '
        Me.Label_Nazwa_Paliwa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Nazwa_Paliwa.BackColor = System.Drawing.Color.Transparent
        Me.Label_Nazwa_Paliwa.Location = New System.Drawing.Point(98, 3)
        Me.Label_Nazwa_Paliwa.Name = "Label_Nazwa_Paliwa"
        Me.Label_Nazwa_Paliwa.Size = New System.Drawing.Size(171, 34)
        Me.Label_Nazwa_Paliwa.TabIndex = 12
        Me.Label_Nazwa_Paliwa.Text = "Olej napędowy"
        Me.Label_Nazwa_Paliwa.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tankomat1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Controls.Add(Me.Label_Nazwa_Paliwa)
        Me.Controls.Add(Me.Label_Wartosc)
        Me.Controls.Add(Me.Label_Cena)
        Me.Controls.Add(Me.Label_Ilosc)
        Me.Controls.Add(Me.PictureBox_Nr_Tankomatu)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.PictureBox_Ikona_Paliwa)
        Me.Controls.Add(Me.PictureBox_Zaznaczony)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Tankomat1"
        Me.Size = New System.Drawing.Size(275, 89)
        CType(Me.PictureBox_Zaznaczony, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Ikona_Paliwa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Nr_Tankomatu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox_Zaznaczony As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_Ikona_Paliwa As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox_Nr_Tankomatu As System.Windows.Forms.PictureBox
    Friend WithEvents Label_Ilosc As System.Windows.Forms.Label
    Friend WithEvents Label_Cena As System.Windows.Forms.Label
    Friend WithEvents Label_Wartosc As System.Windows.Forms.Label
    Friend WithEvents Label_Nazwa_Paliwa As System.Windows.Forms.Label

End Class
