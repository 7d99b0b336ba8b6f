<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_KNT
#Region "Component Designer generated code "
    Inherits JK_Bibliotekax_4.Form_Pusta
    'Form overrides dispose to clean up the Component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_KNT))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DGV_Knt = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button_Odswiez = New System.Windows.Forms.Button()
        Me.Button_Zamknij = New System.Windows.Forms.Button()
        Me.Button_Edycja = New System.Windows.Forms.Button()
        Me.Button_Filtruj_Kasuj = New System.Windows.Forms.Button()
        Me.Button_Wybierz = New System.Windows.Forms.Button()
        Me.TextBox_Szukaj = New System.Windows.Forms.TextBox()
        Me.Button_Filtruj = New System.Windows.Forms.Button()
        Me.Button_Dodaj = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGV_Knt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        '_Form_Opcje
        '
        Me._Form_Opcje.ClientSize = New System.Drawing.Size(0, 0)
        Me._Form_Opcje.Location = New System.Drawing.Point(-32000, -32000)
        Me._Form_Opcje.WindowState = System.Windows.Forms.FormWindowState.Minimized
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox2, 0, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(12, 27)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(891, 404)
        Me.TableLayoutPanel1.TabIndex = 16
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DGV_Knt)
        Me.GroupBox2.Controls.Add(Me.GroupBox1)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(891, 404)
        Me.GroupBox2.TabIndex = 17
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Lista kontrahentów"
        '
        'DGV_Knt
        '
        Me.DGV_Knt.AllowUserToAddRows = False
        Me.DGV_Knt.AllowUserToDeleteRows = False
        Me.DGV_Knt.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV_Knt.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Knt.Location = New System.Drawing.Point(6, 19)
        Me.DGV_Knt.Name = "DGV_Knt"
        Me.DGV_Knt.ReadOnly = True
        Me.DGV_Knt.RowHeadersVisible = False
        Me.DGV_Knt.RowTemplate.Height = 16
        Me.DGV_Knt.Size = New System.Drawing.Size(879, 324)
        Me.DGV_Knt.TabIndex = 130
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Button_Odswiez)
        Me.GroupBox1.Controls.Add(Me.Button_Zamknij)
        Me.GroupBox1.Controls.Add(Me.Button_Edycja)
        Me.GroupBox1.Controls.Add(Me.Button_Filtruj_Kasuj)
        Me.GroupBox1.Controls.Add(Me.Button_Wybierz)
        Me.GroupBox1.Controls.Add(Me.TextBox_Szukaj)
        Me.GroupBox1.Controls.Add(Me.Button_Filtruj)
        Me.GroupBox1.Controls.Add(Me.Button_Dodaj)
        Me.GroupBox1.Location = New System.Drawing.Point(-2, 349)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(893, 55)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        '
        'Button_Odswiez
        '
        Me.Button_Odswiez.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button_Odswiez.BackgroundImage = CType(resources.GetObject("Button_Odswiez.BackgroundImage"), System.Drawing.Image)
        Me.Button_Odswiez.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Odswiez.Enabled = False
        Me.Button_Odswiez.FlatAppearance.BorderSize = 0
        Me.Button_Odswiez.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Odswiez.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button_Odswiez.Image = CType(resources.GetObject("Button_Odswiez.Image"), System.Drawing.Image)
        Me.Button_Odswiez.Location = New System.Drawing.Point(8, 11)
        Me.Button_Odswiez.Name = "Button_Odswiez"
        Me.Button_Odswiez.Size = New System.Drawing.Size(45, 38)
        Me.Button_Odswiez.TabIndex = 12
        Me.Button_Odswiez.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Odswiez.UseVisualStyleBackColor = True
        '
        'Button_Zamknij
        '
        Me.Button_Zamknij.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Zamknij.BackgroundImage = CType(resources.GetObject("Button_Zamknij.BackgroundImage"), System.Drawing.Image)
        Me.Button_Zamknij.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Zamknij.FlatAppearance.BorderSize = 0
        Me.Button_Zamknij.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Zamknij.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button_Zamknij.Image = CType(resources.GetObject("Button_Zamknij.Image"), System.Drawing.Image)
        Me.Button_Zamknij.Location = New System.Drawing.Point(764, 11)
        Me.Button_Zamknij.Name = "Button_Zamknij"
        Me.Button_Zamknij.Size = New System.Drawing.Size(123, 38)
        Me.Button_Zamknij.TabIndex = 9
        Me.Button_Zamknij.Text = "Zamknij"
        Me.Button_Zamknij.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Zamknij.UseVisualStyleBackColor = True
        '
        'Button_Edycja
        '
        Me.Button_Edycja.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Edycja.BackgroundImage = CType(resources.GetObject("Button_Edycja.BackgroundImage"), System.Drawing.Image)
        Me.Button_Edycja.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Edycja.Enabled = False
        Me.Button_Edycja.FlatAppearance.BorderSize = 0
        Me.Button_Edycja.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Edycja.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button_Edycja.Image = CType(resources.GetObject("Button_Edycja.Image"), System.Drawing.Image)
        Me.Button_Edycja.Location = New System.Drawing.Point(584, 11)
        Me.Button_Edycja.Name = "Button_Edycja"
        Me.Button_Edycja.Size = New System.Drawing.Size(45, 38)
        Me.Button_Edycja.TabIndex = 11
        Me.Button_Edycja.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Edycja.UseVisualStyleBackColor = True
        '
        'Button_Filtruj_Kasuj
        '
        Me.Button_Filtruj_Kasuj.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Filtruj_Kasuj.BackgroundImage = CType(resources.GetObject("Button_Filtruj_Kasuj.BackgroundImage"), System.Drawing.Image)
        Me.Button_Filtruj_Kasuj.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Filtruj_Kasuj.Enabled = False
        Me.Button_Filtruj_Kasuj.FlatAppearance.BorderSize = 0
        Me.Button_Filtruj_Kasuj.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Filtruj_Kasuj.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button_Filtruj_Kasuj.Image = CType(resources.GetObject("Button_Filtruj_Kasuj.Image"), System.Drawing.Image)
        Me.Button_Filtruj_Kasuj.Location = New System.Drawing.Point(469, 11)
        Me.Button_Filtruj_Kasuj.Name = "Button_Filtruj_Kasuj"
        Me.Button_Filtruj_Kasuj.Size = New System.Drawing.Size(45, 38)
        Me.Button_Filtruj_Kasuj.TabIndex = 8
        Me.Button_Filtruj_Kasuj.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Filtruj_Kasuj.UseVisualStyleBackColor = True
        '
        'Button_Wybierz
        '
        Me.Button_Wybierz.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Wybierz.BackgroundImage = CType(resources.GetObject("Button_Wybierz.BackgroundImage"), System.Drawing.Image)
        Me.Button_Wybierz.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Wybierz.Enabled = False
        Me.Button_Wybierz.FlatAppearance.BorderSize = 0
        Me.Button_Wybierz.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Wybierz.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button_Wybierz.Image = CType(resources.GetObject("Button_Wybierz.Image"), System.Drawing.Image)
        Me.Button_Wybierz.Location = New System.Drawing.Point(635, 11)
        Me.Button_Wybierz.Name = "Button_Wybierz"
        Me.Button_Wybierz.Size = New System.Drawing.Size(123, 38)
        Me.Button_Wybierz.TabIndex = 7
        Me.Button_Wybierz.Text = "Wybierz"
        Me.Button_Wybierz.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Wybierz.UseVisualStyleBackColor = True
        '
        'TextBox_Szukaj
        '
        Me.TextBox_Szukaj.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_Szukaj.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_Szukaj.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBox_Szukaj.Location = New System.Drawing.Point(75, 11)
        Me.TextBox_Szukaj.Name = "TextBox_Szukaj"
        Me.TextBox_Szukaj.Size = New System.Drawing.Size(337, 38)
        Me.TextBox_Szukaj.TabIndex = 0
        '
        'Button_Filtruj
        '
        Me.Button_Filtruj.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Filtruj.BackgroundImage = CType(resources.GetObject("Button_Filtruj.BackgroundImage"), System.Drawing.Image)
        Me.Button_Filtruj.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Filtruj.Enabled = False
        Me.Button_Filtruj.FlatAppearance.BorderSize = 0
        Me.Button_Filtruj.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Filtruj.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button_Filtruj.Image = CType(resources.GetObject("Button_Filtruj.Image"), System.Drawing.Image)
        Me.Button_Filtruj.Location = New System.Drawing.Point(418, 11)
        Me.Button_Filtruj.Name = "Button_Filtruj"
        Me.Button_Filtruj.Size = New System.Drawing.Size(45, 38)
        Me.Button_Filtruj.TabIndex = 6
        Me.Button_Filtruj.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Filtruj.UseVisualStyleBackColor = True
        '
        'Button_Dodaj
        '
        Me.Button_Dodaj.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Dodaj.BackgroundImage = CType(resources.GetObject("Button_Dodaj.BackgroundImage"), System.Drawing.Image)
        Me.Button_Dodaj.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Dodaj.FlatAppearance.BorderSize = 0
        Me.Button_Dodaj.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Dodaj.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button_Dodaj.Image = CType(resources.GetObject("Button_Dodaj.Image"), System.Drawing.Image)
        Me.Button_Dodaj.Location = New System.Drawing.Point(533, 11)
        Me.Button_Dodaj.Name = "Button_Dodaj"
        Me.Button_Dodaj.Size = New System.Drawing.Size(45, 38)
        Me.Button_Dodaj.TabIndex = 10
        Me.Button_Dodaj.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Dodaj.UseVisualStyleBackColor = True
        '
        'Form_KNT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(915, 443)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form_KNT"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "JK_OPT_Detal"
        Me.Controls.SetChildIndex(Me.TableLayoutPanel1, 0)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DGV_Knt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button_Zamknij As System.Windows.Forms.Button
    Friend WithEvents Button_Filtruj_Kasuj As System.Windows.Forms.Button
    Friend WithEvents Button_Wybierz As System.Windows.Forms.Button
    Friend WithEvents TextBox_Szukaj As System.Windows.Forms.TextBox
    Friend WithEvents Button_Filtruj As System.Windows.Forms.Button
    Friend WithEvents Button_Dodaj As System.Windows.Forms.Button
    Friend WithEvents Button_Edycja As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV_Knt As System.Windows.Forms.DataGridView
    Friend WithEvents Button_Odswiez As System.Windows.Forms.Button
#End Region
End Class
