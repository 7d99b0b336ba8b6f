<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Nowy_KNT
    Inherits JK_Bibliotekax_4.Form_Pusta

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Nowy_KNT))
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Button_Zamknij = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button_GUS = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.JK_TextBox_NIP = New JK_Bibliotekax_4.JK_TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.JK_TextBox_Nr_Samochodu = New JK_Bibliotekax_4.JK_TextBox()
        Me.JK_TextBox_Nr_Lokalu = New JK_Bibliotekax_4.JK_TextBox()
        Me.JK_TextBox_Nr_Domu = New JK_Bibliotekax_4.JK_TextBox()
        Me.JK_TextBox_Ulica = New JK_Bibliotekax_4.JK_TextBox()
        Me.JK_TextBox_Kod_P = New JK_Bibliotekax_4.JK_TextBox()
        Me.JK_TextBox_Miasto = New JK_Bibliotekax_4.JK_TextBox()
        Me.JK_TextBox_Nazwa = New JK_Bibliotekax_4.JK_TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Button_Zapisz = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        '_Form_Opcje
        '
        Me._Form_Opcje.Location = New System.Drawing.Point(154, 154)
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(79, 65)
        Me.Label10.Margin = New System.Windows.Forms.Padding(3)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 13)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "Nazwa:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button_Zamknij
        '
        Me.Button_Zamknij.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Zamknij.BackColor = System.Drawing.Color.Transparent
        Me.Button_Zamknij.BackgroundImage = CType(resources.GetObject("Button_Zamknij.BackgroundImage"), System.Drawing.Image)
        Me.Button_Zamknij.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Zamknij.FlatAppearance.BorderSize = 0
        Me.Button_Zamknij.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Zamknij.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button_Zamknij.Image = CType(resources.GetObject("Button_Zamknij.Image"), System.Drawing.Image)
        Me.Button_Zamknij.Location = New System.Drawing.Point(689, 232)
        Me.Button_Zamknij.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.Button_Zamknij.Name = "Button_Zamknij"
        Me.Button_Zamknij.Size = New System.Drawing.Size(47, 47)
        Me.Button_Zamknij.TabIndex = 50
        Me.Button_Zamknij.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Button_GUS)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.JK_TextBox_NIP)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.JK_TextBox_Nr_Samochodu)
        Me.GroupBox1.Controls.Add(Me.JK_TextBox_Nr_Lokalu)
        Me.GroupBox1.Controls.Add(Me.JK_TextBox_Nr_Domu)
        Me.GroupBox1.Controls.Add(Me.JK_TextBox_Ulica)
        Me.GroupBox1.Controls.Add(Me.JK_TextBox_Kod_P)
        Me.GroupBox1.Controls.Add(Me.JK_TextBox_Miasto)
        Me.GroupBox1.Controls.Add(Me.JK_TextBox_Nazwa)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 27)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(671, 252)
        Me.GroupBox1.TabIndex = 29
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dane kontrahenta"
        '
        'Button_GUS
        '
        Me.Button_GUS.BackColor = System.Drawing.Color.Transparent
        Me.Button_GUS.BackgroundImage = CType(resources.GetObject("Button_GUS.BackgroundImage"), System.Drawing.Image)
        Me.Button_GUS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_GUS.FlatAppearance.BorderSize = 0
        Me.Button_GUS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_GUS.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button_GUS.Image = CType(resources.GetObject("Button_GUS.Image"), System.Drawing.Image)
        Me.Button_GUS.Location = New System.Drawing.Point(470, 15)
        Me.Button_GUS.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.Button_GUS.Name = "Button_GUS"
        Me.Button_GUS.Size = New System.Drawing.Size(32, 32)
        Me.Button_GUS.TabIndex = 51
        Me.Button_GUS.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(95, 24)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 13)
        Me.Label1.TabIndex = 62
        Me.Label1.Text = "NIP:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'JK_TextBox_NIP
        '
        Me.JK_TextBox_NIP.BackColor = System.Drawing.Color.Transparent
        Me.JK_TextBox_NIP.CurrentText = ""
        Me.JK_TextBox_NIP.CustomFormat = ""
        Me.JK_TextBox_NIP.Czy_ReadOnly = False
        Me.JK_TextBox_NIP.Czy_Wartosc_Wymagana = True
        Me.JK_TextBox_NIP.Location = New System.Drawing.Point(129, 19)
        Me.JK_TextBox_NIP.MinimumSize = New System.Drawing.Size(0, 21)
        Me.JK_TextBox_NIP.MultiLine = False
        Me.JK_TextBox_NIP.Name = "JK_TextBox_NIP"
        Me.JK_TextBox_NIP.ScrollBars_Horizontal = False
        Me.JK_TextBox_NIP.Size = New System.Drawing.Size(329, 23)
        Me.JK_TextBox_NIP.TabIndex = 61
        Me.JK_TextBox_NIP.Text_FontSize = 12.0!
        Me.JK_TextBox_NIP.Text_ForeColor = System.Drawing.Color.Empty
        Me.JK_TextBox_NIP.Text_Typ_Email = False
        Me.JK_TextBox_NIP.TextBox_TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.JK_TextBox_NIP.ToolTip_Ikona = Nothing
        Me.JK_TextBox_NIP.ToolTip_TextBox = Nothing
        Me.JK_TextBox_NIP.Typ_TextBox = JK_Bibliotekax_4.JK_TextBox.Typ_TextBox_ENUM.POLE_TEKSTOWE_NIP
        Me.JK_TextBox_NIP.Validated_PictureBox_Visible = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(24, 207)
        Me.Label9.Margin = New System.Windows.Forms.Padding(3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(99, 13)
        Me.Label9.TabIndex = 60
        Me.Label9.Text = "Numer samochodu:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(549, 169)
        Me.Label8.Margin = New System.Windows.Forms.Padding(3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(12, 13)
        Me.Label8.TabIndex = 59
        Me.Label8.Text = "/"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(464, 141)
        Me.Label7.Margin = New System.Windows.Forms.Padding(3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 13)
        Me.Label7.TabIndex = 58
        Me.Label7.Text = "Kod p."
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(89, 169)
        Me.Label6.Margin = New System.Windows.Forms.Padding(3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 13)
        Me.Label6.TabIndex = 57
        Me.Label6.Text = "Ulica:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(82, 141)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 56
        Me.Label5.Text = "Miasto:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'JK_TextBox_Nr_Samochodu
        '
        Me.JK_TextBox_Nr_Samochodu.BackColor = System.Drawing.Color.Transparent
        Me.JK_TextBox_Nr_Samochodu.CurrentText = ""
        Me.JK_TextBox_Nr_Samochodu.CustomFormat = ""
        Me.JK_TextBox_Nr_Samochodu.Czy_ReadOnly = False
        Me.JK_TextBox_Nr_Samochodu.Czy_Wartosc_Wymagana = False
        Me.JK_TextBox_Nr_Samochodu.Location = New System.Drawing.Point(129, 203)
        Me.JK_TextBox_Nr_Samochodu.MinimumSize = New System.Drawing.Size(0, 21)
        Me.JK_TextBox_Nr_Samochodu.MultiLine = False
        Me.JK_TextBox_Nr_Samochodu.Name = "JK_TextBox_Nr_Samochodu"
        Me.JK_TextBox_Nr_Samochodu.ScrollBars_Horizontal = False
        Me.JK_TextBox_Nr_Samochodu.Size = New System.Drawing.Size(514, 23)
        Me.JK_TextBox_Nr_Samochodu.TabIndex = 55
        Me.JK_TextBox_Nr_Samochodu.Text_FontSize = 12.0!
        Me.JK_TextBox_Nr_Samochodu.Text_ForeColor = System.Drawing.Color.Empty
        Me.JK_TextBox_Nr_Samochodu.Text_Typ_Email = False
        Me.JK_TextBox_Nr_Samochodu.TextBox_TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.JK_TextBox_Nr_Samochodu.ToolTip_Ikona = Nothing
        Me.JK_TextBox_Nr_Samochodu.ToolTip_TextBox = Nothing
        Me.JK_TextBox_Nr_Samochodu.Typ_TextBox = JK_Bibliotekax_4.JK_TextBox.Typ_TextBox_ENUM.POLE_TEKSTOWE_WSZYSTKO_DOPUSZCZALNE
        Me.JK_TextBox_Nr_Samochodu.Validated_PictureBox_Visible = False
        '
        'JK_TextBox_Nr_Lokalu
        '
        Me.JK_TextBox_Nr_Lokalu.BackColor = System.Drawing.Color.Transparent
        Me.JK_TextBox_Nr_Lokalu.CurrentText = ""
        Me.JK_TextBox_Nr_Lokalu.CustomFormat = ""
        Me.JK_TextBox_Nr_Lokalu.Czy_ReadOnly = False
        Me.JK_TextBox_Nr_Lokalu.Czy_Wartosc_Wymagana = False
        Me.JK_TextBox_Nr_Lokalu.Location = New System.Drawing.Point(567, 164)
        Me.JK_TextBox_Nr_Lokalu.MinimumSize = New System.Drawing.Size(0, 21)
        Me.JK_TextBox_Nr_Lokalu.MultiLine = False
        Me.JK_TextBox_Nr_Lokalu.Name = "JK_TextBox_Nr_Lokalu"
        Me.JK_TextBox_Nr_Lokalu.ScrollBars_Horizontal = False
        Me.JK_TextBox_Nr_Lokalu.Size = New System.Drawing.Size(76, 23)
        Me.JK_TextBox_Nr_Lokalu.TabIndex = 54
        Me.JK_TextBox_Nr_Lokalu.Text_FontSize = 12.0!
        Me.JK_TextBox_Nr_Lokalu.Text_ForeColor = System.Drawing.Color.Empty
        Me.JK_TextBox_Nr_Lokalu.Text_Typ_Email = False
        Me.JK_TextBox_Nr_Lokalu.TextBox_TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.JK_TextBox_Nr_Lokalu.ToolTip_Ikona = Nothing
        Me.JK_TextBox_Nr_Lokalu.ToolTip_TextBox = Nothing
        Me.JK_TextBox_Nr_Lokalu.Typ_TextBox = JK_Bibliotekax_4.JK_TextBox.Typ_TextBox_ENUM.POLE_TEKSTOWE_WSZYSTKO_DOPUSZCZALNE
        Me.JK_TextBox_Nr_Lokalu.Validated_PictureBox_Visible = False
        '
        'JK_TextBox_Nr_Domu
        '
        Me.JK_TextBox_Nr_Domu.BackColor = System.Drawing.Color.Transparent
        Me.JK_TextBox_Nr_Domu.CurrentText = ""
        Me.JK_TextBox_Nr_Domu.CustomFormat = ""
        Me.JK_TextBox_Nr_Domu.Czy_ReadOnly = False
        Me.JK_TextBox_Nr_Domu.Czy_Wartosc_Wymagana = False
        Me.JK_TextBox_Nr_Domu.Location = New System.Drawing.Point(467, 164)
        Me.JK_TextBox_Nr_Domu.MinimumSize = New System.Drawing.Size(0, 21)
        Me.JK_TextBox_Nr_Domu.MultiLine = False
        Me.JK_TextBox_Nr_Domu.Name = "JK_TextBox_Nr_Domu"
        Me.JK_TextBox_Nr_Domu.ScrollBars_Horizontal = False
        Me.JK_TextBox_Nr_Domu.Size = New System.Drawing.Size(76, 23)
        Me.JK_TextBox_Nr_Domu.TabIndex = 53
        Me.JK_TextBox_Nr_Domu.Text_FontSize = 12.0!
        Me.JK_TextBox_Nr_Domu.Text_ForeColor = System.Drawing.Color.Empty
        Me.JK_TextBox_Nr_Domu.Text_Typ_Email = False
        Me.JK_TextBox_Nr_Domu.TextBox_TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.JK_TextBox_Nr_Domu.ToolTip_Ikona = Nothing
        Me.JK_TextBox_Nr_Domu.ToolTip_TextBox = Nothing
        Me.JK_TextBox_Nr_Domu.Typ_TextBox = JK_Bibliotekax_4.JK_TextBox.Typ_TextBox_ENUM.POLE_TEKSTOWE_WSZYSTKO_DOPUSZCZALNE
        Me.JK_TextBox_Nr_Domu.Validated_PictureBox_Visible = False
        '
        'JK_TextBox_Ulica
        '
        Me.JK_TextBox_Ulica.BackColor = System.Drawing.Color.Transparent
        Me.JK_TextBox_Ulica.CurrentText = ""
        Me.JK_TextBox_Ulica.CustomFormat = ""
        Me.JK_TextBox_Ulica.Czy_ReadOnly = False
        Me.JK_TextBox_Ulica.Czy_Wartosc_Wymagana = False
        Me.JK_TextBox_Ulica.Location = New System.Drawing.Point(129, 164)
        Me.JK_TextBox_Ulica.MinimumSize = New System.Drawing.Size(0, 21)
        Me.JK_TextBox_Ulica.MultiLine = False
        Me.JK_TextBox_Ulica.Name = "JK_TextBox_Ulica"
        Me.JK_TextBox_Ulica.ScrollBars_Horizontal = False
        Me.JK_TextBox_Ulica.Size = New System.Drawing.Size(329, 23)
        Me.JK_TextBox_Ulica.TabIndex = 52
        Me.JK_TextBox_Ulica.Text_FontSize = 12.0!
        Me.JK_TextBox_Ulica.Text_ForeColor = System.Drawing.Color.Empty
        Me.JK_TextBox_Ulica.Text_Typ_Email = False
        Me.JK_TextBox_Ulica.TextBox_TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.JK_TextBox_Ulica.ToolTip_Ikona = Nothing
        Me.JK_TextBox_Ulica.ToolTip_TextBox = Nothing
        Me.JK_TextBox_Ulica.Typ_TextBox = JK_Bibliotekax_4.JK_TextBox.Typ_TextBox_ENUM.POLE_TEKSTOWE_WSZYSTKO_DOPUSZCZALNE
        Me.JK_TextBox_Ulica.Validated_PictureBox_Visible = False
        '
        'JK_TextBox_Kod_P
        '
        Me.JK_TextBox_Kod_P.BackColor = System.Drawing.Color.Transparent
        Me.JK_TextBox_Kod_P.CurrentText = ""
        Me.JK_TextBox_Kod_P.CustomFormat = ""
        Me.JK_TextBox_Kod_P.Czy_ReadOnly = False
        Me.JK_TextBox_Kod_P.Czy_Wartosc_Wymagana = False
        Me.JK_TextBox_Kod_P.Location = New System.Drawing.Point(508, 135)
        Me.JK_TextBox_Kod_P.MinimumSize = New System.Drawing.Size(0, 21)
        Me.JK_TextBox_Kod_P.MultiLine = False
        Me.JK_TextBox_Kod_P.Name = "JK_TextBox_Kod_P"
        Me.JK_TextBox_Kod_P.ScrollBars_Horizontal = False
        Me.JK_TextBox_Kod_P.Size = New System.Drawing.Size(135, 23)
        Me.JK_TextBox_Kod_P.TabIndex = 51
        Me.JK_TextBox_Kod_P.Text_FontSize = 12.0!
        Me.JK_TextBox_Kod_P.Text_ForeColor = System.Drawing.Color.Empty
        Me.JK_TextBox_Kod_P.Text_Typ_Email = False
        Me.JK_TextBox_Kod_P.TextBox_TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.JK_TextBox_Kod_P.ToolTip_Ikona = Nothing
        Me.JK_TextBox_Kod_P.ToolTip_TextBox = Nothing
        Me.JK_TextBox_Kod_P.Typ_TextBox = JK_Bibliotekax_4.JK_TextBox.Typ_TextBox_ENUM.POLE_TEKSTOWE_WSZYSTKO_DOPUSZCZALNE
        Me.JK_TextBox_Kod_P.Validated_PictureBox_Visible = False
        '
        'JK_TextBox_Miasto
        '
        Me.JK_TextBox_Miasto.BackColor = System.Drawing.Color.Transparent
        Me.JK_TextBox_Miasto.CurrentText = ""
        Me.JK_TextBox_Miasto.CustomFormat = ""
        Me.JK_TextBox_Miasto.Czy_ReadOnly = False
        Me.JK_TextBox_Miasto.Czy_Wartosc_Wymagana = False
        Me.JK_TextBox_Miasto.Location = New System.Drawing.Point(129, 135)
        Me.JK_TextBox_Miasto.MinimumSize = New System.Drawing.Size(0, 21)
        Me.JK_TextBox_Miasto.MultiLine = False
        Me.JK_TextBox_Miasto.Name = "JK_TextBox_Miasto"
        Me.JK_TextBox_Miasto.ScrollBars_Horizontal = False
        Me.JK_TextBox_Miasto.Size = New System.Drawing.Size(329, 23)
        Me.JK_TextBox_Miasto.TabIndex = 50
        Me.JK_TextBox_Miasto.Text_FontSize = 12.0!
        Me.JK_TextBox_Miasto.Text_ForeColor = System.Drawing.Color.Empty
        Me.JK_TextBox_Miasto.Text_Typ_Email = False
        Me.JK_TextBox_Miasto.TextBox_TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.JK_TextBox_Miasto.ToolTip_Ikona = Nothing
        Me.JK_TextBox_Miasto.ToolTip_TextBox = Nothing
        Me.JK_TextBox_Miasto.Typ_TextBox = JK_Bibliotekax_4.JK_TextBox.Typ_TextBox_ENUM.POLE_TEKSTOWE_WSZYSTKO_DOPUSZCZALNE
        Me.JK_TextBox_Miasto.Validated_PictureBox_Visible = False
        '
        'JK_TextBox_Nazwa
        '
        Me.JK_TextBox_Nazwa.BackColor = System.Drawing.Color.Transparent
        Me.JK_TextBox_Nazwa.CurrentText = ""
        Me.JK_TextBox_Nazwa.CustomFormat = ""
        Me.JK_TextBox_Nazwa.Czy_ReadOnly = False
        Me.JK_TextBox_Nazwa.Czy_Wartosc_Wymagana = True
        Me.JK_TextBox_Nazwa.Location = New System.Drawing.Point(129, 58)
        Me.JK_TextBox_Nazwa.MinimumSize = New System.Drawing.Size(0, 21)
        Me.JK_TextBox_Nazwa.MultiLine = True
        Me.JK_TextBox_Nazwa.Name = "JK_TextBox_Nazwa"
        Me.JK_TextBox_Nazwa.ScrollBars_Horizontal = False
        Me.JK_TextBox_Nazwa.Size = New System.Drawing.Size(514, 47)
        Me.JK_TextBox_Nazwa.TabIndex = 47
        Me.JK_TextBox_Nazwa.Text_FontSize = 12.0!
        Me.JK_TextBox_Nazwa.Text_ForeColor = System.Drawing.Color.Empty
        Me.JK_TextBox_Nazwa.Text_Typ_Email = False
        Me.JK_TextBox_Nazwa.TextBox_TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.JK_TextBox_Nazwa.ToolTip_Ikona = Nothing
        Me.JK_TextBox_Nazwa.ToolTip_TextBox = Nothing
        Me.JK_TextBox_Nazwa.Typ_TextBox = JK_Bibliotekax_4.JK_TextBox.Typ_TextBox_ENUM.POLE_TEKSTOWE_WSZYSTKO_DOPUSZCZALNE
        Me.JK_TextBox_Nazwa.Validated_PictureBox_Visible = True
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(11, 122)
        Me.Label17.Margin = New System.Windows.Forms.Padding(3)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(111, 13)
        Me.Label17.TabIndex = 33
        Me.Label17.Text = "Adres:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button_Zapisz
        '
        Me.Button_Zapisz.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Zapisz.BackColor = System.Drawing.Color.Transparent
        Me.Button_Zapisz.BackgroundImage = CType(resources.GetObject("Button_Zapisz.BackgroundImage"), System.Drawing.Image)
        Me.Button_Zapisz.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Zapisz.FlatAppearance.BorderSize = 0
        Me.Button_Zapisz.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Zapisz.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button_Zapisz.Image = CType(resources.GetObject("Button_Zapisz.Image"), System.Drawing.Image)
        Me.Button_Zapisz.Location = New System.Drawing.Point(689, 33)
        Me.Button_Zapisz.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.Button_Zapisz.Name = "Button_Zapisz"
        Me.Button_Zapisz.Size = New System.Drawing.Size(47, 47)
        Me.Button_Zapisz.TabIndex = 30
        Me.Button_Zapisz.UseVisualStyleBackColor = False
        '
        'Form_Nowy_KNT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(745, 291)
        Me.Controls.Add(Me.Button_Zapisz)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button_Zamknij)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form_Nowy_KNT"
        Me.ShowInTaskbar = False
        Me.Text = "Kontrahent"
        Me.Controls.SetChildIndex(Me.Button_Zamknij, 0)
        Me.Controls.SetChildIndex(Me.GroupBox1, 0)
        Me.Controls.SetChildIndex(Me.Button_Zapisz, 0)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Button_Zamknij As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Button_Zapisz As System.Windows.Forms.Button
    Friend WithEvents JK_TextBox_Nr_Samochodu As JK_Bibliotekax_4.JK_TextBox
    Friend WithEvents JK_TextBox_Nr_Lokalu As JK_Bibliotekax_4.JK_TextBox
    Friend WithEvents JK_TextBox_Nr_Domu As JK_Bibliotekax_4.JK_TextBox
    Friend WithEvents JK_TextBox_Ulica As JK_Bibliotekax_4.JK_TextBox
    Friend WithEvents JK_TextBox_Kod_P As JK_Bibliotekax_4.JK_TextBox
    Friend WithEvents JK_TextBox_Miasto As JK_Bibliotekax_4.JK_TextBox
    Friend WithEvents JK_TextBox_Nazwa As JK_Bibliotekax_4.JK_TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button_GUS As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents JK_TextBox_NIP As JK_Bibliotekax_4.JK_TextBox
End Class
