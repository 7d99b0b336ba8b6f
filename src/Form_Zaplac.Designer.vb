<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Zaplac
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Zaplac))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button_Gotowka_do_Fpl1 = New System.Windows.Forms.Button()
        Me.JK_TextBox_KNT = New JK_Bibliotekax_4.JK_TextBox()
        Me.Label_Reszta = New System.Windows.Forms.Label()
        Me.Label_DoZaplaty = New System.Windows.Forms.Label()
        Me.Button_Pod_Dodaj = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button_Zapisz = New System.Windows.Forms.Button()
        Me.JK_TextBox_Pod_NIP = New JK_Bibliotekax_4.JK_TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Button_KNT = New System.Windows.Forms.Button()
        Me.Label_FPL1 = New System.Windows.Forms.Label()
        Me.NumericUpDown_Gotowka = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboBox_FPL2 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.NumericUpDown_Fpl2 = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBox_FPL1 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown_Fpl1 = New System.Windows.Forms.NumericUpDown()
        Me.Button_Zamknij = New System.Windows.Forms.Button()
        Me.Panel_Kontrahenci = New System.Windows.Forms.Panel()
        Me.JK_TextBox_KNT_ODB = New JK_Bibliotekax_4.JK_TextBox()
        Me.Button_Odb_Dodaj = New System.Windows.Forms.Button()
        Me.JK_TextBox_Odb_NIP = New JK_Bibliotekax_4.JK_TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Button_KNT_ODB = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.NumericUpDown_Gotowka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_Fpl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_Fpl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Kontrahenci.SuspendLayout()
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
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(528, 560)
        Me.TableLayoutPanel1.TabIndex = 16
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button_Gotowka_do_Fpl1)
        Me.GroupBox2.Controls.Add(Me.JK_TextBox_KNT)
        Me.GroupBox2.Controls.Add(Me.Label_Reszta)
        Me.GroupBox2.Controls.Add(Me.Label_DoZaplaty)
        Me.GroupBox2.Controls.Add(Me.Button_Pod_Dodaj)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Button_Zapisz)
        Me.GroupBox2.Controls.Add(Me.JK_TextBox_Pod_NIP)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Button_KNT)
        Me.GroupBox2.Controls.Add(Me.Label_FPL1)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown_Gotowka)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.ComboBox_FPL2)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown_Fpl2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.ComboBox_FPL1)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown_Fpl1)
        Me.GroupBox2.Controls.Add(Me.Button_Zamknij)
        Me.GroupBox2.Controls.Add(Me.Panel_Kontrahenci)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(528, 560)
        Me.GroupBox2.TabIndex = 17
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Forma płatności i kontrahent"
        '
        'Button_Gotowka_do_Fpl1
        '
        Me.Button_Gotowka_do_Fpl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Gotowka_do_Fpl1.BackgroundImage = CType(resources.GetObject("Button_Gotowka_do_Fpl1.BackgroundImage"), System.Drawing.Image)
        Me.Button_Gotowka_do_Fpl1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Gotowka_do_Fpl1.FlatAppearance.BorderSize = 0
        Me.Button_Gotowka_do_Fpl1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Gotowka_do_Fpl1.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button_Gotowka_do_Fpl1.Image = CType(resources.GetObject("Button_Gotowka_do_Fpl1.Image"), System.Drawing.Image)
        Me.Button_Gotowka_do_Fpl1.Location = New System.Drawing.Point(278, 316)
        Me.Button_Gotowka_do_Fpl1.Name = "Button_Gotowka_do_Fpl1"
        Me.Button_Gotowka_do_Fpl1.Size = New System.Drawing.Size(58, 60)
        Me.Button_Gotowka_do_Fpl1.TabIndex = 36
        Me.Button_Gotowka_do_Fpl1.Text = "F9"
        Me.Button_Gotowka_do_Fpl1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.ToolTip1.SetToolTip(Me.Button_Gotowka_do_Fpl1, "Zmień na płatność kartą")
        Me.Button_Gotowka_do_Fpl1.UseVisualStyleBackColor = True
        '
        'JK_TextBox_KNT
        '
        Me.JK_TextBox_KNT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.JK_TextBox_KNT.BackColor = System.Drawing.Color.Transparent
        Me.JK_TextBox_KNT.CurrentText = ""
        Me.JK_TextBox_KNT.CustomFormat = ""
        Me.JK_TextBox_KNT.Czy_ReadOnly = True
        Me.JK_TextBox_KNT.Czy_Wartosc_Wymagana = True
        Me.JK_TextBox_KNT.Location = New System.Drawing.Point(22, 54)
        Me.JK_TextBox_KNT.MinimumSize = New System.Drawing.Size(0, 21)
        Me.JK_TextBox_KNT.MultiLine = True
        Me.JK_TextBox_KNT.Name = "JK_TextBox_KNT"
        Me.JK_TextBox_KNT.ScrollBars_Horizontal = False
        Me.JK_TextBox_KNT.Size = New System.Drawing.Size(429, 53)
        Me.JK_TextBox_KNT.TabIndex = 44
        Me.JK_TextBox_KNT.Text_FontSize = 10
        Me.JK_TextBox_KNT.Text_ForeColor = System.Drawing.Color.Black
        Me.JK_TextBox_KNT.Text_Typ_Email = False
        Me.JK_TextBox_KNT.TextBox_TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.JK_TextBox_KNT.ToolTip_Ikona = Nothing
        Me.JK_TextBox_KNT.ToolTip_TextBox = Nothing
        Me.JK_TextBox_KNT.Typ_TextBox = JK_Bibliotekax_4.JK_TextBox.Typ_TextBox_ENUM.BRAK
        Me.JK_TextBox_KNT.Validated_PictureBox_Visible = True
        '
        'Label_Reszta
        '
        Me.Label_Reszta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Reszta.BackColor = System.Drawing.Color.Gainsboro
        Me.Label_Reszta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Reszta.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label_Reszta.Location = New System.Drawing.Point(342, 450)
        Me.Label_Reszta.Name = "Label_Reszta"
        Me.Label_Reszta.Size = New System.Drawing.Size(168, 31)
        Me.Label_Reszta.TabIndex = 31
        Me.Label_Reszta.Text = "0,00"
        Me.Label_Reszta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_DoZaplaty
        '
        Me.Label_DoZaplaty.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_DoZaplaty.BackColor = System.Drawing.Color.Gainsboro
        Me.Label_DoZaplaty.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_DoZaplaty.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label_DoZaplaty.Location = New System.Drawing.Point(342, 231)
        Me.Label_DoZaplaty.Name = "Label_DoZaplaty"
        Me.Label_DoZaplaty.Size = New System.Drawing.Size(168, 31)
        Me.Label_DoZaplaty.TabIndex = 30
        Me.Label_DoZaplaty.Text = "0,00"
        Me.Label_DoZaplaty.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button_Pod_Dodaj
        '
        Me.Button_Pod_Dodaj.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Pod_Dodaj.BackgroundImage = CType(resources.GetObject("Button_Pod_Dodaj.BackgroundImage"), System.Drawing.Image)
        Me.Button_Pod_Dodaj.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Pod_Dodaj.FlatAppearance.BorderSize = 0
        Me.Button_Pod_Dodaj.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Pod_Dodaj.Font = New System.Drawing.Font("Times New Roman", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button_Pod_Dodaj.Image = CType(resources.GetObject("Button_Pod_Dodaj.Image"), System.Drawing.Image)
        Me.Button_Pod_Dodaj.Location = New System.Drawing.Point(457, 22)
        Me.Button_Pod_Dodaj.Name = "Button_Pod_Dodaj"
        Me.Button_Pod_Dodaj.Size = New System.Drawing.Size(53, 26)
        Me.Button_Pod_Dodaj.TabIndex = 42
        Me.ToolTip1.SetToolTip(Me.Button_Pod_Dodaj, "F5 - Wybór kontrahenta - F5")
        Me.Button_Pod_Dodaj.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(189, 457)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(147, 20)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "Reszta do wydania:"
        '
        'Button_Zapisz
        '
        Me.Button_Zapisz.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Zapisz.BackgroundImage = CType(resources.GetObject("Button_Zapisz.BackgroundImage"), System.Drawing.Image)
        Me.Button_Zapisz.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Zapisz.FlatAppearance.BorderSize = 0
        Me.Button_Zapisz.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Zapisz.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button_Zapisz.Image = CType(resources.GetObject("Button_Zapisz.Image"), System.Drawing.Image)
        Me.Button_Zapisz.Location = New System.Drawing.Point(342, 501)
        Me.Button_Zapisz.Name = "Button_Zapisz"
        Me.Button_Zapisz.Size = New System.Drawing.Size(168, 53)
        Me.Button_Zapisz.TabIndex = 26
        Me.Button_Zapisz.Text = "F12 Zatwierdź"
        Me.Button_Zapisz.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Zapisz.UseVisualStyleBackColor = True
        '
        'JK_TextBox_Pod_NIP
        '
        Me.JK_TextBox_Pod_NIP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.JK_TextBox_Pod_NIP.BackColor = System.Drawing.Color.Transparent
        Me.JK_TextBox_Pod_NIP.CurrentText = ""
        Me.JK_TextBox_Pod_NIP.CustomFormat = "9999999999"
        Me.JK_TextBox_Pod_NIP.Czy_ReadOnly = False
        Me.JK_TextBox_Pod_NIP.Czy_Wartosc_Wymagana = True
        Me.JK_TextBox_Pod_NIP.Location = New System.Drawing.Point(163, 25)
        Me.JK_TextBox_Pod_NIP.MinimumSize = New System.Drawing.Size(0, 21)
        Me.JK_TextBox_Pod_NIP.MultiLine = False
        Me.JK_TextBox_Pod_NIP.Name = "JK_TextBox_Pod_NIP"
        Me.JK_TextBox_Pod_NIP.ScrollBars_Horizontal = False
        Me.JK_TextBox_Pod_NIP.Size = New System.Drawing.Size(288, 23)
        Me.JK_TextBox_Pod_NIP.TabIndex = 39
        Me.JK_TextBox_Pod_NIP.Text_FontSize = 12
        Me.JK_TextBox_Pod_NIP.Text_ForeColor = System.Drawing.Color.Empty
        Me.JK_TextBox_Pod_NIP.Text_Typ_Email = False
        Me.JK_TextBox_Pod_NIP.TextBox_TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.JK_TextBox_Pod_NIP.ToolTip_Ikona = Nothing
        Me.JK_TextBox_Pod_NIP.ToolTip_TextBox = Nothing
        Me.JK_TextBox_Pod_NIP.Typ_TextBox = JK_Bibliotekax_4.JK_TextBox.Typ_TextBox_ENUM.NIP
        Me.JK_TextBox_Pod_NIP.Validated_PictureBox_Visible = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.Location = New System.Drawing.Point(118, 28)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 20)
        Me.Label8.TabIndex = 38
        Me.Label8.Text = "NIP:"
        '
        'Button_KNT
        '
        Me.Button_KNT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_KNT.BackgroundImage = CType(resources.GetObject("Button_KNT.BackgroundImage"), System.Drawing.Image)
        Me.Button_KNT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_KNT.FlatAppearance.BorderSize = 0
        Me.Button_KNT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_KNT.Font = New System.Drawing.Font("Times New Roman", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button_KNT.Image = CType(resources.GetObject("Button_KNT.Image"), System.Drawing.Image)
        Me.Button_KNT.Location = New System.Drawing.Point(457, 54)
        Me.Button_KNT.Name = "Button_KNT"
        Me.Button_KNT.Size = New System.Drawing.Size(53, 53)
        Me.Button_KNT.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.Button_KNT, "F5 - Wybór kontrahenta - F5")
        Me.Button_KNT.UseVisualStyleBackColor = True
        '
        'Label_FPL1
        '
        Me.Label_FPL1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_FPL1.BackColor = System.Drawing.Color.White
        Me.Label_FPL1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_FPL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label_FPL1.Location = New System.Drawing.Point(24, 307)
        Me.Label_FPL1.Name = "Label_FPL1"
        Me.Label_FPL1.Size = New System.Drawing.Size(248, 31)
        Me.Label_FPL1.TabIndex = 23
        Me.Label_FPL1.Text = "Gotówka"
        Me.Label_FPL1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NumericUpDown_Gotowka
        '
        Me.NumericUpDown_Gotowka.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NumericUpDown_Gotowka.DecimalPlaces = 2
        Me.NumericUpDown_Gotowka.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.NumericUpDown_Gotowka.Location = New System.Drawing.Point(342, 307)
        Me.NumericUpDown_Gotowka.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.NumericUpDown_Gotowka.Name = "NumericUpDown_Gotowka"
        Me.NumericUpDown_Gotowka.Size = New System.Drawing.Size(168, 26)
        Me.NumericUpDown_Gotowka.TabIndex = 1
        Me.NumericUpDown_Gotowka.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(338, 284)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 20)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Zapłata:"
        '
        'ComboBox_FPL2
        '
        Me.ComboBox_FPL2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox_FPL2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_FPL2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ComboBox_FPL2.FormattingEnabled = True
        Me.ComboBox_FPL2.Items.AddRange(New Object() {"", "Gotówka", "Karta", "Przelew"})
        Me.ComboBox_FPL2.Location = New System.Drawing.Point(24, 400)
        Me.ComboBox_FPL2.Name = "ComboBox_FPL2"
        Me.ComboBox_FPL2.Size = New System.Drawing.Size(248, 28)
        Me.ComboBox_FPL2.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(18, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 20)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Kontrahent:"
        '
        'NumericUpDown_Fpl2
        '
        Me.NumericUpDown_Fpl2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NumericUpDown_Fpl2.DecimalPlaces = 2
        Me.NumericUpDown_Fpl2.Enabled = False
        Me.NumericUpDown_Fpl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.NumericUpDown_Fpl2.Location = New System.Drawing.Point(342, 401)
        Me.NumericUpDown_Fpl2.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.NumericUpDown_Fpl2.Name = "NumericUpDown_Fpl2"
        Me.NumericUpDown_Fpl2.Size = New System.Drawing.Size(168, 26)
        Me.NumericUpDown_Fpl2.TabIndex = 5
        Me.NumericUpDown_Fpl2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(247, 238)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 20)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Do zapłaty:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(20, 284)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(127, 20)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Forma płatności:"
        '
        'ComboBox_FPL1
        '
        Me.ComboBox_FPL1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox_FPL1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_FPL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ComboBox_FPL1.FormattingEnabled = True
        Me.ComboBox_FPL1.Items.AddRange(New Object() {"", "Gotówka", "Karta", "Przelew"})
        Me.ComboBox_FPL1.Location = New System.Drawing.Point(24, 355)
        Me.ComboBox_FPL1.Name = "ComboBox_FPL1"
        Me.ComboBox_FPL1.Size = New System.Drawing.Size(248, 28)
        Me.ComboBox_FPL1.TabIndex = 2
        '
        'NumericUpDown_Fpl1
        '
        Me.NumericUpDown_Fpl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NumericUpDown_Fpl1.DecimalPlaces = 2
        Me.NumericUpDown_Fpl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.NumericUpDown_Fpl1.Location = New System.Drawing.Point(342, 356)
        Me.NumericUpDown_Fpl1.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.NumericUpDown_Fpl1.Name = "NumericUpDown_Fpl1"
        Me.NumericUpDown_Fpl1.Size = New System.Drawing.Size(168, 26)
        Me.NumericUpDown_Fpl1.TabIndex = 3
        Me.NumericUpDown_Fpl1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button_Zamknij
        '
        Me.Button_Zamknij.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button_Zamknij.BackgroundImage = CType(resources.GetObject("Button_Zamknij.BackgroundImage"), System.Drawing.Image)
        Me.Button_Zamknij.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Zamknij.FlatAppearance.BorderSize = 0
        Me.Button_Zamknij.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Zamknij.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button_Zamknij.Image = CType(resources.GetObject("Button_Zamknij.Image"), System.Drawing.Image)
        Me.Button_Zamknij.Location = New System.Drawing.Point(22, 501)
        Me.Button_Zamknij.Name = "Button_Zamknij"
        Me.Button_Zamknij.Size = New System.Drawing.Size(142, 53)
        Me.Button_Zamknij.TabIndex = 5
        Me.Button_Zamknij.Text = "Zamknij"
        Me.Button_Zamknij.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Zamknij.UseVisualStyleBackColor = True
        '
        'Panel_Kontrahenci
        '
        Me.Panel_Kontrahenci.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Kontrahenci.Controls.Add(Me.JK_TextBox_KNT_ODB)
        Me.Panel_Kontrahenci.Controls.Add(Me.Button_Odb_Dodaj)
        Me.Panel_Kontrahenci.Controls.Add(Me.JK_TextBox_Odb_NIP)
        Me.Panel_Kontrahenci.Controls.Add(Me.Label9)
        Me.Panel_Kontrahenci.Controls.Add(Me.Button_KNT_ODB)
        Me.Panel_Kontrahenci.Controls.Add(Me.Label7)
        Me.Panel_Kontrahenci.Location = New System.Drawing.Point(12, 113)
        Me.Panel_Kontrahenci.Name = "Panel_Kontrahenci"
        Me.Panel_Kontrahenci.Size = New System.Drawing.Size(510, 99)
        Me.Panel_Kontrahenci.TabIndex = 46
        '
        'JK_TextBox_KNT_ODB
        '
        Me.JK_TextBox_KNT_ODB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.JK_TextBox_KNT_ODB.BackColor = System.Drawing.Color.Transparent
        Me.JK_TextBox_KNT_ODB.CurrentText = ""
        Me.JK_TextBox_KNT_ODB.CustomFormat = ""
        Me.JK_TextBox_KNT_ODB.Czy_ReadOnly = True
        Me.JK_TextBox_KNT_ODB.Czy_Wartosc_Wymagana = True
        Me.JK_TextBox_KNT_ODB.Location = New System.Drawing.Point(10, 35)
        Me.JK_TextBox_KNT_ODB.MinimumSize = New System.Drawing.Size(0, 21)
        Me.JK_TextBox_KNT_ODB.MultiLine = True
        Me.JK_TextBox_KNT_ODB.Name = "JK_TextBox_KNT_ODB"
        Me.JK_TextBox_KNT_ODB.ScrollBars_Horizontal = False
        Me.JK_TextBox_KNT_ODB.Size = New System.Drawing.Size(429, 53)
        Me.JK_TextBox_KNT_ODB.TabIndex = 45
        Me.JK_TextBox_KNT_ODB.Text_FontSize = 10
        Me.JK_TextBox_KNT_ODB.Text_ForeColor = System.Drawing.Color.Black
        Me.JK_TextBox_KNT_ODB.Text_Typ_Email = False
        Me.JK_TextBox_KNT_ODB.TextBox_TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.JK_TextBox_KNT_ODB.ToolTip_Ikona = Nothing
        Me.JK_TextBox_KNT_ODB.ToolTip_TextBox = Nothing
        Me.JK_TextBox_KNT_ODB.Typ_TextBox = JK_Bibliotekax_4.JK_TextBox.Typ_TextBox_ENUM.BRAK
        Me.JK_TextBox_KNT_ODB.Validated_PictureBox_Visible = True
        '
        'Button_Odb_Dodaj
        '
        Me.Button_Odb_Dodaj.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Odb_Dodaj.BackgroundImage = CType(resources.GetObject("Button_Odb_Dodaj.BackgroundImage"), System.Drawing.Image)
        Me.Button_Odb_Dodaj.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Odb_Dodaj.FlatAppearance.BorderSize = 0
        Me.Button_Odb_Dodaj.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Odb_Dodaj.Font = New System.Drawing.Font("Times New Roman", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button_Odb_Dodaj.Image = CType(resources.GetObject("Button_Odb_Dodaj.Image"), System.Drawing.Image)
        Me.Button_Odb_Dodaj.Location = New System.Drawing.Point(445, 3)
        Me.Button_Odb_Dodaj.Name = "Button_Odb_Dodaj"
        Me.Button_Odb_Dodaj.Size = New System.Drawing.Size(53, 26)
        Me.Button_Odb_Dodaj.TabIndex = 43
        Me.ToolTip1.SetToolTip(Me.Button_Odb_Dodaj, "F5 - Wybór kontrahenta - F5")
        Me.Button_Odb_Dodaj.UseVisualStyleBackColor = True
        '
        'JK_TextBox_Odb_NIP
        '
        Me.JK_TextBox_Odb_NIP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.JK_TextBox_Odb_NIP.BackColor = System.Drawing.Color.Transparent
        Me.JK_TextBox_Odb_NIP.CurrentText = ""
        Me.JK_TextBox_Odb_NIP.CustomFormat = "9999999999"
        Me.JK_TextBox_Odb_NIP.Czy_ReadOnly = False
        Me.JK_TextBox_Odb_NIP.Czy_Wartosc_Wymagana = True
        Me.JK_TextBox_Odb_NIP.Location = New System.Drawing.Point(151, 6)
        Me.JK_TextBox_Odb_NIP.MinimumSize = New System.Drawing.Size(0, 21)
        Me.JK_TextBox_Odb_NIP.MultiLine = False
        Me.JK_TextBox_Odb_NIP.Name = "JK_TextBox_Odb_NIP"
        Me.JK_TextBox_Odb_NIP.ScrollBars_Horizontal = False
        Me.JK_TextBox_Odb_NIP.Size = New System.Drawing.Size(288, 23)
        Me.JK_TextBox_Odb_NIP.TabIndex = 41
        Me.JK_TextBox_Odb_NIP.Text_FontSize = 12
        Me.JK_TextBox_Odb_NIP.Text_ForeColor = System.Drawing.Color.Empty
        Me.JK_TextBox_Odb_NIP.Text_Typ_Email = False
        Me.JK_TextBox_Odb_NIP.TextBox_TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.JK_TextBox_Odb_NIP.ToolTip_Ikona = Nothing
        Me.JK_TextBox_Odb_NIP.ToolTip_TextBox = Nothing
        Me.JK_TextBox_Odb_NIP.Typ_TextBox = JK_Bibliotekax_4.JK_TextBox.Typ_TextBox_ENUM.NIP
        Me.JK_TextBox_Odb_NIP.Validated_PictureBox_Visible = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label9.Location = New System.Drawing.Point(106, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(39, 20)
        Me.Label9.TabIndex = 40
        Me.Label9.Text = "NIP:"
        '
        'Button_KNT_ODB
        '
        Me.Button_KNT_ODB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_KNT_ODB.BackgroundImage = CType(resources.GetObject("Button_KNT_ODB.BackgroundImage"), System.Drawing.Image)
        Me.Button_KNT_ODB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_KNT_ODB.FlatAppearance.BorderSize = 0
        Me.Button_KNT_ODB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_KNT_ODB.Font = New System.Drawing.Font("Times New Roman", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button_KNT_ODB.Image = CType(resources.GetObject("Button_KNT_ODB.Image"), System.Drawing.Image)
        Me.Button_KNT_ODB.Location = New System.Drawing.Point(445, 35)
        Me.Button_KNT_ODB.Name = "Button_KNT_ODB"
        Me.Button_KNT_ODB.Size = New System.Drawing.Size(53, 53)
        Me.Button_KNT_ODB.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.Button_KNT_ODB, "Wybór odbiorcy - CTRL + F5")
        Me.Button_KNT_ODB.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 20)
        Me.Label7.TabIndex = 35
        Me.Label7.Text = "Odbiorca:"
        '
        'Form_Zaplac
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(552, 599)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form_Zaplac"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "JK_OPT_Detal"
        Me.Controls.SetChildIndex(Me.TableLayoutPanel1, 0)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.NumericUpDown_Gotowka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_Fpl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_Fpl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Kontrahenci.ResumeLayout(False)
        Me.Panel_Kontrahenci.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button_Zamknij As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_FPL1 As System.Windows.Forms.ComboBox
    Friend WithEvents NumericUpDown_Fpl1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_FPL2 As System.Windows.Forms.ComboBox
    Friend WithEvents NumericUpDown_Fpl2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_FPL1 As System.Windows.Forms.Label
    Friend WithEvents Button_Zapisz As System.Windows.Forms.Button
    Friend WithEvents Button_KNT As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents NumericUpDown_Gotowka As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Reszta As System.Windows.Forms.Label
    Public WithEvents Label_DoZaplaty As System.Windows.Forms.Label
    Friend WithEvents Button_KNT_ODB As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Button_Gotowka_do_Fpl1 As System.Windows.Forms.Button
    Friend WithEvents JK_TextBox_Pod_NIP As JK_Bibliotekax_4.JK_TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents JK_TextBox_Odb_NIP As JK_Bibliotekax_4.JK_TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Button_Pod_Dodaj As System.Windows.Forms.Button
    Friend WithEvents Button_Odb_Dodaj As System.Windows.Forms.Button
    Friend WithEvents JK_TextBox_KNT As JK_Bibliotekax_4.JK_TextBox
    Friend WithEvents JK_TextBox_KNT_ODB As JK_Bibliotekax_4.JK_TextBox
    Friend WithEvents Panel_Kontrahenci As System.Windows.Forms.Panel
End Class
