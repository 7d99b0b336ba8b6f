Partial Class Form1
    Inherits JK_Bibliotekax_4.Form_Pusta

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Button_Gotowka = New System.Windows.Forms.Button()
        Me.Button_Karta = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.DGV_Zap = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.JK_TextBox_NIP = New JK_Bibliotekax_4.JK_TextBox()
        Me.Button_Kasuj_NrSamochodu = New System.Windows.Forms.Button()
        Me.TextBox_NrSamochodu = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button_Anuluj = New System.Windows.Forms.Button()
        Me.Button_Faktura = New System.Windows.Forms.Button()
        Me.Button_Paragon = New System.Windows.Forms.Button()
        Me.Button_Kasuj_NIP = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label_Kwota_Razem = New System.Windows.Forms.Label()
        Me.DGV_Pozycje = New System.Windows.Forms.DataGridView()
        Me.Timer_Odczyt_Plikow_KAS = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_Odczyt_Plikow_TRS = New System.Windows.Forms.Timer(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Button_Dodaj_Towar_do_Dokumentu = New System.Windows.Forms.Button()
        Me.DGV_Towary = New System.Windows.Forms.DataGridView()
        Me.Button_Odswiez = New System.Windows.Forms.Button()
        Me.Button_Towary_FiltrujKasuj = New System.Windows.Forms.Button()
        Me.Button_Towary_Filtruj = New System.Windows.Forms.Button()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.DGV_Pozycje_Guid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Pozycje_TwrID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Pozycje_Dystrybutor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Pozycje_Towar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Pozycje_Ilosc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Pozycje_Cena = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Pozycje_Wartosc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Pozycje_Kasuj = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DGV_Zap_Guid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Zap_TwrID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Zap_Dystrybutor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Zap_Towar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Zap_Ilosc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Zap_Cena = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Zap_Wartosc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.DGV_Zap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGV_Pozycje, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGV_Towary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_Form_Opcje
        '
        _Form_Opcje.Location = New System.Drawing.Point(220, 220)
        '
        'Button_Gotowka
        '
        Me.Button_Gotowka.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button_Gotowka.BackgroundImage = CType(resources.GetObject("Button_Gotowka.BackgroundImage"), System.Drawing.Image)
        Me.Button_Gotowka.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Gotowka.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Gotowka.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Gotowka.Image = CType(resources.GetObject("Button_Gotowka.Image"), System.Drawing.Image)
        Me.Button_Gotowka.Location = New System.Drawing.Point(6, 385)
        Me.Button_Gotowka.Name = "Button_Gotowka"
        Me.Button_Gotowka.Size = New System.Drawing.Size(158, 58)
        Me.Button_Gotowka.TabIndex = 79
        Me.Button_Gotowka.Text = "Gotówka"
        Me.Button_Gotowka.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Gotowka.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Gotowka.UseVisualStyleBackColor = True
        '
        'Button_Karta
        '
        Me.Button_Karta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button_Karta.BackgroundImage = CType(resources.GetObject("Button_Karta.BackgroundImage"), System.Drawing.Image)
        Me.Button_Karta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Karta.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Karta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Karta.Image = My.Resources.Resources.karta_platnicza_32x32_2
        Me.Button_Karta.Location = New System.Drawing.Point(170, 385)
        Me.Button_Karta.Name = "Button_Karta"
        Me.Button_Karta.Size = New System.Drawing.Size(158, 58)
        Me.Button_Karta.TabIndex = 78
        Me.Button_Karta.Text = "Karta"
        Me.Button_Karta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Karta.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Karta.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.FlowLayoutPanel1)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(658, 310)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Tankowania do opłaty"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 16)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(652, 291)
        Me.FlowLayoutPanel1.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.DGV_Zap)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(394, 121)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Ostatnio opłacone tankowania"
        '
        'DGV_Zap
        '
        Me.DGV_Zap.AllowUserToAddRows = False
        Me.DGV_Zap.AllowUserToDeleteRows = False
        Me.DGV_Zap.AllowUserToResizeColumns = False
        Me.DGV_Zap.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightYellow
        Me.DGV_Zap.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV_Zap.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV_Zap.BackgroundColor = System.Drawing.Color.White
        Me.DGV_Zap.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Zap.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.DGV_Zap.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Zap.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGV_Zap_Guid, Me.DGV_Zap_TwrID, Me.DGV_Zap_Dystrybutor, Me.DGV_Zap_Towar, Me.DGV_Zap_Ilosc, Me.DGV_Zap_Cena, Me.DGV_Zap_Wartosc})
        Me.DGV_Zap.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV_Zap.Location = New System.Drawing.Point(6, 19)
        Me.DGV_Zap.Name = "DGV_Zap"
        Me.DGV_Zap.ReadOnly = True
        Me.DGV_Zap.RowHeadersVisible = False
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.Color.Black
        Me.DGV_Zap.RowsDefaultCellStyle = DataGridViewCellStyle21
        Me.DGV_Zap.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Zap.Size = New System.Drawing.Size(381, 96)
        Me.DGV_Zap.TabIndex = 81
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.JK_TextBox_NIP)
        Me.GroupBox1.Controls.Add(Me.Button_Kasuj_NrSamochodu)
        Me.GroupBox1.Controls.Add(Me.TextBox_NrSamochodu)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Button_Anuluj)
        Me.GroupBox1.Controls.Add(Me.Button_Faktura)
        Me.GroupBox1.Controls.Add(Me.Button_Paragon)
        Me.GroupBox1.Controls.Add(Me.Button_Kasuj_NIP)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label_Kwota_Razem)
        Me.GroupBox1.Controls.Add(Me.DGV_Pozycje)
        Me.GroupBox1.Controls.Add(Me.Button_Karta)
        Me.GroupBox1.Controls.Add(Me.Button_Gotowka)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(383, 449)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Aktualny dokument"
        '
        'JK_TextBox_NIP
        '
        Me.JK_TextBox_NIP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.JK_TextBox_NIP.BackColor = System.Drawing.Color.Transparent
        Me.JK_TextBox_NIP.CurrentText = ""
        Me.JK_TextBox_NIP.CustomFormat = ""
        Me.JK_TextBox_NIP.Czy_ReadOnly = False
        Me.JK_TextBox_NIP.Czy_Wartosc_Wymagana = False
        Me.JK_TextBox_NIP.Location = New System.Drawing.Point(94, 296)
        Me.JK_TextBox_NIP.MinimumSize = New System.Drawing.Size(0, 21)
        Me.JK_TextBox_NIP.MultiLine = False
        Me.JK_TextBox_NIP.Name = "JK_TextBox_NIP"
        Me.JK_TextBox_NIP.ScrollBars_Horizontal = False
        Me.JK_TextBox_NIP.Size = New System.Drawing.Size(252, 23)
        Me.JK_TextBox_NIP.TabIndex = 96
        Me.JK_TextBox_NIP.Text_FontSize = 12
        Me.JK_TextBox_NIP.Text_ForeColor = System.Drawing.Color.Empty
        Me.JK_TextBox_NIP.Text_Typ_Email = False
        Me.JK_TextBox_NIP.TextBox_TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.JK_TextBox_NIP.ToolTip_Ikona = Nothing
        Me.JK_TextBox_NIP.ToolTip_TextBox = Nothing
        Me.JK_TextBox_NIP.Typ_TextBox = JK_Bibliotekax_4.JK_TextBox.Typ_TextBox_ENUM.Numeric_no_separate
        Me.JK_TextBox_NIP.Validated_PictureBox_Visible = False
        '
        'Button_Kasuj_NrSamochodu
        '
        Me.Button_Kasuj_NrSamochodu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Kasuj_NrSamochodu.BackgroundImage = CType(resources.GetObject("Button_Kasuj_NrSamochodu.BackgroundImage"), System.Drawing.Image)
        Me.Button_Kasuj_NrSamochodu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Kasuj_NrSamochodu.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Kasuj_NrSamochodu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Kasuj_NrSamochodu.Image = CType(resources.GetObject("Button_Kasuj_NrSamochodu.Image"), System.Drawing.Image)
        Me.Button_Kasuj_NrSamochodu.Location = New System.Drawing.Point(352, 322)
        Me.Button_Kasuj_NrSamochodu.Name = "Button_Kasuj_NrSamochodu"
        Me.Button_Kasuj_NrSamochodu.Size = New System.Drawing.Size(24, 24)
        Me.Button_Kasuj_NrSamochodu.TabIndex = 95
        Me.Button_Kasuj_NrSamochodu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Kasuj_NrSamochodu.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.Button_Kasuj_NrSamochodu, "Wyczyść numer samochodu")
        Me.Button_Kasuj_NrSamochodu.UseVisualStyleBackColor = True
        '
        'TextBox_NrSamochodu
        '
        Me.TextBox_NrSamochodu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_NrSamochodu.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox_NrSamochodu.Enabled = False
        Me.TextBox_NrSamochodu.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBox_NrSamochodu.Location = New System.Drawing.Point(94, 324)
        Me.TextBox_NrSamochodu.Name = "TextBox_NrSamochodu"
        Me.TextBox_NrSamochodu.Size = New System.Drawing.Size(252, 22)
        Me.TextBox_NrSamochodu.TabIndex = 94
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 329)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 13)
        Me.Label3.TabIndex = 93
        Me.Label3.Text = "Nr samochodu:"
        '
        'Button_Anuluj
        '
        Me.Button_Anuluj.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button_Anuluj.BackgroundImage = CType(resources.GetObject("Button_Anuluj.BackgroundImage"), System.Drawing.Image)
        Me.Button_Anuluj.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Anuluj.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Anuluj.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Anuluj.Image = CType(resources.GetObject("Button_Anuluj.Image"), System.Drawing.Image)
        Me.Button_Anuluj.Location = New System.Drawing.Point(334, 385)
        Me.Button_Anuluj.Name = "Button_Anuluj"
        Me.Button_Anuluj.Size = New System.Drawing.Size(42, 58)
        Me.Button_Anuluj.TabIndex = 92
        Me.Button_Anuluj.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Anuluj.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.Button_Anuluj, "Anuluj sprzedaż")
        Me.Button_Anuluj.UseVisualStyleBackColor = True
        '
        'Button_Faktura
        '
        Me.Button_Faktura.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button_Faktura.BackgroundImage = CType(resources.GetObject("Button_Faktura.BackgroundImage"), System.Drawing.Image)
        Me.Button_Faktura.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Faktura.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Faktura.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Faktura.Image = CType(resources.GetObject("Button_Faktura.Image"), System.Drawing.Image)
        Me.Button_Faktura.Location = New System.Drawing.Point(194, 256)
        Me.Button_Faktura.Name = "Button_Faktura"
        Me.Button_Faktura.Size = New System.Drawing.Size(182, 34)
        Me.Button_Faktura.TabIndex = 90
        Me.Button_Faktura.Text = "Faktura"
        Me.Button_Faktura.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Faktura.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.Button_Faktura, "Wystaw fakturę")
        Me.Button_Faktura.UseVisualStyleBackColor = True
        '
        'Button_Paragon
        '
        Me.Button_Paragon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button_Paragon.BackgroundImage = CType(resources.GetObject("Button_Paragon.BackgroundImage"), System.Drawing.Image)
        Me.Button_Paragon.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Paragon.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Paragon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Paragon.Image = CType(resources.GetObject("Button_Paragon.Image"), System.Drawing.Image)
        Me.Button_Paragon.Location = New System.Drawing.Point(6, 256)
        Me.Button_Paragon.Name = "Button_Paragon"
        Me.Button_Paragon.Size = New System.Drawing.Size(182, 34)
        Me.Button_Paragon.TabIndex = 91
        Me.Button_Paragon.Text = "Paragon"
        Me.Button_Paragon.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Paragon.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.Button_Paragon, "Wystaw paragon")
        Me.Button_Paragon.UseVisualStyleBackColor = True
        '
        'Button_Kasuj_NIP
        '
        Me.Button_Kasuj_NIP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Kasuj_NIP.BackgroundImage = CType(resources.GetObject("Button_Kasuj_NIP.BackgroundImage"), System.Drawing.Image)
        Me.Button_Kasuj_NIP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Kasuj_NIP.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Kasuj_NIP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Kasuj_NIP.Image = CType(resources.GetObject("Button_Kasuj_NIP.Image"), System.Drawing.Image)
        Me.Button_Kasuj_NIP.Location = New System.Drawing.Point(352, 294)
        Me.Button_Kasuj_NIP.Name = "Button_Kasuj_NIP"
        Me.Button_Kasuj_NIP.Size = New System.Drawing.Size(24, 24)
        Me.Button_Kasuj_NIP.TabIndex = 89
        Me.Button_Kasuj_NIP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Kasuj_NIP.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.Button_Kasuj_NIP, "Wyczyść NIP")
        Me.Button_Kasuj_NIP.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 301)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 13)
        Me.Label2.TabIndex = 85
        Me.Label2.Text = "Wprowadź NIP:"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 365)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 13)
        Me.Label1.TabIndex = 84
        Me.Label1.Text = "Razem do zapłaty:"
        '
        'Label_Kwota_Razem
        '
        Me.Label_Kwota_Razem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Kwota_Razem.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label_Kwota_Razem.Location = New System.Drawing.Point(121, 349)
        Me.Label_Kwota_Razem.Name = "Label_Kwota_Razem"
        Me.Label_Kwota_Razem.Size = New System.Drawing.Size(255, 33)
        Me.Label_Kwota_Razem.TabIndex = 83
        Me.Label_Kwota_Razem.Text = "1 234 456,78"
        Me.Label_Kwota_Razem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DGV_Pozycje
        '
        Me.DGV_Pozycje.AllowUserToAddRows = False
        Me.DGV_Pozycje.AllowUserToDeleteRows = False
        Me.DGV_Pozycje.AllowUserToResizeColumns = False
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.LightYellow
        Me.DGV_Pozycje.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle22
        Me.DGV_Pozycje.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV_Pozycje.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.DGV_Pozycje.BackgroundColor = System.Drawing.Color.White
        Me.DGV_Pozycje.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Pozycje.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.DGV_Pozycje.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Pozycje.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGV_Pozycje_Guid, Me.DGV_Pozycje_TwrID, Me.DGV_Pozycje_Dystrybutor, Me.DGV_Pozycje_Towar, Me.DGV_Pozycje_Ilosc, Me.DGV_Pozycje_Cena, Me.DGV_Pozycje_Wartosc, Me.DGV_Pozycje_Kasuj})
        Me.DGV_Pozycje.Location = New System.Drawing.Point(6, 19)
        Me.DGV_Pozycje.Name = "DGV_Pozycje"
        Me.DGV_Pozycje.RowHeadersVisible = False
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.DGV_Pozycje.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DGV_Pozycje.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Pozycje.Size = New System.Drawing.Size(370, 231)
        Me.DGV_Pozycje.TabIndex = 80
        '
        'Timer_Odczyt_Plikow_KAS
        '
        Me.Timer_Odczyt_Plikow_KAS.Interval = 1000
        '
        'Timer_Odczyt_Plikow_TRS
        '
        Me.Timer_Odczyt_Plikow_TRS.Interval = 1000
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Location = New System.Drawing.Point(676, 32)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox4)
        Me.SplitContainer1.Size = New System.Drawing.Size(394, 580)
        Me.SplitContainer1.SplitterDistance = 455
        Me.SplitContainer1.TabIndex = 23
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer2.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer2.Location = New System.Drawing.Point(12, 32)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.GroupBox3)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.GroupBox2)
        Me.SplitContainer2.Size = New System.Drawing.Size(658, 580)
        Me.SplitContainer2.SplitterDistance = 310
        Me.SplitContainer2.TabIndex = 24
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CheckBox1)
        Me.GroupBox2.Controls.Add(Me.Button_Dodaj_Towar_do_Dokumentu)
        Me.GroupBox2.Controls.Add(Me.DGV_Towary)
        Me.GroupBox2.Controls.Add(Me.Button_Odswiez)
        Me.GroupBox2.Controls.Add(Me.Button_Towary_FiltrujKasuj)
        Me.GroupBox2.Controls.Add(Me.Button_Towary_Filtruj)
        Me.GroupBox2.Controls.Add(Me.TextBox2)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(658, 266)
        Me.GroupBox2.TabIndex = 130
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Lista towarów w Optimie"
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox1.Location = New System.Drawing.Point(6, 240)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(59, 17)
        Me.CheckBox1.TabIndex = 131
        Me.CheckBox1.Text = "Zerowe"
        Me.ToolTip1.SetToolTip(Me.CheckBox1, "Pokaż również towary ze stanem zerowym.")
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Button_Dodaj_Towar_do_Dokumentu
        '
        Me.Button_Dodaj_Towar_do_Dokumentu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Dodaj_Towar_do_Dokumentu.BackgroundImage = CType(resources.GetObject("Button_Dodaj_Towar_do_Dokumentu.BackgroundImage"), System.Drawing.Image)
        Me.Button_Dodaj_Towar_do_Dokumentu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Dodaj_Towar_do_Dokumentu.Enabled = False
        Me.Button_Dodaj_Towar_do_Dokumentu.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Dodaj_Towar_do_Dokumentu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Dodaj_Towar_do_Dokumentu.Image = CType(resources.GetObject("Button_Dodaj_Towar_do_Dokumentu.Image"), System.Drawing.Image)
        Me.Button_Dodaj_Towar_do_Dokumentu.Location = New System.Drawing.Point(522, 238)
        Me.Button_Dodaj_Towar_do_Dokumentu.Name = "Button_Dodaj_Towar_do_Dokumentu"
        Me.Button_Dodaj_Towar_do_Dokumentu.Size = New System.Drawing.Size(130, 22)
        Me.Button_Dodaj_Towar_do_Dokumentu.TabIndex = 130
        Me.Button_Dodaj_Towar_do_Dokumentu.Text = "dodaj do dokumentu"
        Me.Button_Dodaj_Towar_do_Dokumentu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Dodaj_Towar_do_Dokumentu.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button_Dodaj_Towar_do_Dokumentu.UseVisualStyleBackColor = True
        '
        'DGV_Towary
        '
        Me.DGV_Towary.AllowUserToAddRows = False
        Me.DGV_Towary.AllowUserToDeleteRows = False
        Me.DGV_Towary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV_Towary.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Towary.Location = New System.Drawing.Point(6, 19)
        Me.DGV_Towary.Name = "DGV_Towary"
        Me.DGV_Towary.ReadOnly = True
        Me.DGV_Towary.RowHeadersVisible = False
        Me.DGV_Towary.RowTemplate.Height = 16
        Me.DGV_Towary.Size = New System.Drawing.Size(646, 213)
        Me.DGV_Towary.TabIndex = 129
        '
        'Button_Odswiez
        '
        Me.Button_Odswiez.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button_Odswiez.BackgroundImage = CType(resources.GetObject("Button_Odswiez.BackgroundImage"), System.Drawing.Image)
        Me.Button_Odswiez.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Odswiez.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Odswiez.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Odswiez.Image = CType(resources.GetObject("Button_Odswiez.Image"), System.Drawing.Image)
        Me.Button_Odswiez.Location = New System.Drawing.Point(75, 238)
        Me.Button_Odswiez.Name = "Button_Odswiez"
        Me.Button_Odswiez.Size = New System.Drawing.Size(35, 22)
        Me.Button_Odswiez.TabIndex = 128
        Me.Button_Odswiez.UseVisualStyleBackColor = True
        '
        'Button_Towary_FiltrujKasuj
        '
        Me.Button_Towary_FiltrujKasuj.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Towary_FiltrujKasuj.BackgroundImage = CType(resources.GetObject("Button_Towary_FiltrujKasuj.BackgroundImage"), System.Drawing.Image)
        Me.Button_Towary_FiltrujKasuj.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Towary_FiltrujKasuj.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Towary_FiltrujKasuj.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Towary_FiltrujKasuj.Image = CType(resources.GetObject("Button_Towary_FiltrujKasuj.Image"), System.Drawing.Image)
        Me.Button_Towary_FiltrujKasuj.Location = New System.Drawing.Point(481, 238)
        Me.Button_Towary_FiltrujKasuj.Name = "Button_Towary_FiltrujKasuj"
        Me.Button_Towary_FiltrujKasuj.Size = New System.Drawing.Size(35, 22)
        Me.Button_Towary_FiltrujKasuj.TabIndex = 127
        Me.ToolTip1.SetToolTip(Me.Button_Towary_FiltrujKasuj, "Skasuj filtr towarów")
        Me.Button_Towary_FiltrujKasuj.UseVisualStyleBackColor = True
        '
        'Button_Towary_Filtruj
        '
        Me.Button_Towary_Filtruj.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Towary_Filtruj.BackgroundImage = CType(resources.GetObject("Button_Towary_Filtruj.BackgroundImage"), System.Drawing.Image)
        Me.Button_Towary_Filtruj.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Towary_Filtruj.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Towary_Filtruj.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Towary_Filtruj.Image = CType(resources.GetObject("Button_Towary_Filtruj.Image"), System.Drawing.Image)
        Me.Button_Towary_Filtruj.Location = New System.Drawing.Point(440, 238)
        Me.Button_Towary_Filtruj.Name = "Button_Towary_Filtruj"
        Me.Button_Towary_Filtruj.Size = New System.Drawing.Size(35, 22)
        Me.Button_Towary_Filtruj.TabIndex = 126
        Me.ToolTip1.SetToolTip(Me.Button_Towary_Filtruj, "Filtruj towary")
        Me.Button_Towary_Filtruj.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Location = New System.Drawing.Point(116, 240)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(318, 20)
        Me.TextBox2.TabIndex = 125
        Me.ToolTip1.SetToolTip(Me.TextBox2, "Pole filtrowania towarów." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Naciśnij CTRL i kliknij na polu aby ustawić parametry filtr" & _
                "owania.")
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "DGV_Pozycje_ID"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn2.HeaderText = "Dys."
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn3.HeaderText = "Paliwo"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = "0,00"
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn4.HeaderText = "Ilość"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = "0,00"
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn5.HeaderText = "Cena"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = "0,00"
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn6.HeaderText = "Wartość"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "DGV_Pozycje_ID"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Visible = False
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn8.HeaderText = "Dys."
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn9.HeaderText = "Paliwo"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = "0,00"
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn10.HeaderText = "Ilość"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N2"
        DataGridViewCellStyle13.NullValue = "0,00"
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridViewTextBoxColumn11.HeaderText = "Cena"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N2"
        DataGridViewCellStyle14.NullValue = "0,00"
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn12.HeaderText = "Wartość"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        '
        'DGV_Pozycje_Guid
        '
        Me.DGV_Pozycje_Guid.HeaderText = "DGV_Pozycje_ID"
        Me.DGV_Pozycje_Guid.Name = "DGV_Pozycje_Guid"
        Me.DGV_Pozycje_Guid.ReadOnly = True
        Me.DGV_Pozycje_Guid.Visible = False
        '
        'DGV_Pozycje_TwrID
        '
        Me.DGV_Pozycje_TwrID.HeaderText = "DGV_Pozycje_TwrID"
        Me.DGV_Pozycje_TwrID.Name = "DGV_Pozycje_TwrID"
        Me.DGV_Pozycje_TwrID.Visible = False
        '
        'DGV_Pozycje_Dystrybutor
        '
        Me.DGV_Pozycje_Dystrybutor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Pozycje_Dystrybutor.DefaultCellStyle = DataGridViewCellStyle10
        Me.DGV_Pozycje_Dystrybutor.HeaderText = "Dys."
        Me.DGV_Pozycje_Dystrybutor.Name = "DGV_Pozycje_Dystrybutor"
        Me.DGV_Pozycje_Dystrybutor.ReadOnly = True
        Me.DGV_Pozycje_Dystrybutor.Width = 30
        '
        'DGV_Pozycje_Towar
        '
        Me.DGV_Pozycje_Towar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Pozycje_Towar.DefaultCellStyle = DataGridViewCellStyle11
        Me.DGV_Pozycje_Towar.HeaderText = "Nazwa"
        Me.DGV_Pozycje_Towar.Name = "DGV_Pozycje_Towar"
        Me.DGV_Pozycje_Towar.ReadOnly = True
        '
        'DGV_Pozycje_Ilosc
        '
        Me.DGV_Pozycje_Ilosc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N2"
        DataGridViewCellStyle12.NullValue = "0,00"
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Pozycje_Ilosc.DefaultCellStyle = DataGridViewCellStyle12
        Me.DGV_Pozycje_Ilosc.HeaderText = "Ilość"
        Me.DGV_Pozycje_Ilosc.Name = "DGV_Pozycje_Ilosc"
        Me.DGV_Pozycje_Ilosc.ReadOnly = True
        Me.DGV_Pozycje_Ilosc.Width = 54
        '
        'DGV_Pozycje_Cena
        '
        Me.DGV_Pozycje_Cena.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N2"
        DataGridViewCellStyle15.NullValue = "0,00"
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Pozycje_Cena.DefaultCellStyle = DataGridViewCellStyle15
        Me.DGV_Pozycje_Cena.HeaderText = "Cena"
        Me.DGV_Pozycje_Cena.Name = "DGV_Pozycje_Cena"
        Me.DGV_Pozycje_Cena.ReadOnly = True
        Me.DGV_Pozycje_Cena.Width = 57
        '
        'DGV_Pozycje_Wartosc
        '
        Me.DGV_Pozycje_Wartosc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "N2"
        DataGridViewCellStyle16.NullValue = "0,00"
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Pozycje_Wartosc.DefaultCellStyle = DataGridViewCellStyle16
        Me.DGV_Pozycje_Wartosc.HeaderText = "Wartość"
        Me.DGV_Pozycje_Wartosc.Name = "DGV_Pozycje_Wartosc"
        Me.DGV_Pozycje_Wartosc.ReadOnly = True
        Me.DGV_Pozycje_Wartosc.Width = 72
        '
        'DGV_Pozycje_Kasuj
        '
        Me.DGV_Pozycje_Kasuj.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DGV_Pozycje_Kasuj.HeaderText = " "
        Me.DGV_Pozycje_Kasuj.Image = CType(resources.GetObject("DGV_Pozycje_Kasuj.Image"), System.Drawing.Image)
        Me.DGV_Pozycje_Kasuj.Name = "DGV_Pozycje_Kasuj"
        Me.DGV_Pozycje_Kasuj.ReadOnly = True
        Me.DGV_Pozycje_Kasuj.Width = 20
        '
        'DGV_Zap_Guid
        '
        Me.DGV_Zap_Guid.HeaderText = "DGV_Pozycje_ID"
        Me.DGV_Zap_Guid.Name = "DGV_Zap_Guid"
        Me.DGV_Zap_Guid.ReadOnly = True
        Me.DGV_Zap_Guid.Visible = False
        '
        'DGV_Zap_TwrID
        '
        Me.DGV_Zap_TwrID.HeaderText = "DGV_Zap_TwrID"
        Me.DGV_Zap_TwrID.Name = "DGV_Zap_TwrID"
        Me.DGV_Zap_TwrID.ReadOnly = True
        Me.DGV_Zap_TwrID.Visible = False
        '
        'DGV_Zap_Dystrybutor
        '
        Me.DGV_Zap_Dystrybutor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Zap_Dystrybutor.DefaultCellStyle = DataGridViewCellStyle18
        Me.DGV_Zap_Dystrybutor.HeaderText = "Dys."
        Me.DGV_Zap_Dystrybutor.Name = "DGV_Zap_Dystrybutor"
        Me.DGV_Zap_Dystrybutor.ReadOnly = True
        Me.DGV_Zap_Dystrybutor.Width = 30
        '
        'DGV_Zap_Towar
        '
        Me.DGV_Zap_Towar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DGV_Zap_Towar.HeaderText = "Nazwa"
        Me.DGV_Zap_Towar.Name = "DGV_Zap_Towar"
        Me.DGV_Zap_Towar.ReadOnly = True
        '
        'DGV_Zap_Ilosc
        '
        Me.DGV_Zap_Ilosc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = "0,00"
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Zap_Ilosc.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGV_Zap_Ilosc.HeaderText = "Ilość"
        Me.DGV_Zap_Ilosc.Name = "DGV_Zap_Ilosc"
        Me.DGV_Zap_Ilosc.ReadOnly = True
        Me.DGV_Zap_Ilosc.Width = 54
        '
        'DGV_Zap_Cena
        '
        Me.DGV_Zap_Cena.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = "0,00"
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Zap_Cena.DefaultCellStyle = DataGridViewCellStyle3
        Me.DGV_Zap_Cena.HeaderText = "Cena"
        Me.DGV_Zap_Cena.Name = "DGV_Zap_Cena"
        Me.DGV_Zap_Cena.ReadOnly = True
        Me.DGV_Zap_Cena.Width = 57
        '
        'DGV_Zap_Wartosc
        '
        Me.DGV_Zap_Wartosc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = "0,00"
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Zap_Wartosc.DefaultCellStyle = DataGridViewCellStyle4
        Me.DGV_Zap_Wartosc.HeaderText = "Wartość"
        Me.DGV_Zap_Wartosc.Name = "DGV_Zap_Wartosc"
        Me.DGV_Zap_Wartosc.ReadOnly = True
        Me.DGV_Zap_Wartosc.Width = 72
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1082, 653)
        Me.Controls.Add(Me.SplitContainer2)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(746, 474)
        Me.Name = "Form1"
        Me.Text = "SOLLAZO Tankomaty"
        Me.Controls.SetChildIndex(Me.SplitContainer1, 0)
        Me.Controls.SetChildIndex(Me.SplitContainer2, 0)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.DGV_Zap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DGV_Pozycje, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.DGV_Towary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
