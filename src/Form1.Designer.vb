Partial Class Form1
    Inherits JK_Bibliotekax_4.Form_Pusta

    'UWAGA: następująca procedura jest wymagana przez Projektanta formularzy systemu Windows
    'Możesz to modyfikować, używając Projektanta formularzy.  Nie należy modyfikować za pomocą
    'edytora kodu.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SplitContainer_TWR_DOK = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer_Grupy_Towary = New System.Windows.Forms.SplitContainer()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TreeView_Grupy = New System.Windows.Forms.TreeView()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DGV_Towary = New System.Windows.Forms.DataGridView()
        Me.DGV_Towary_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Towary_Kod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Towary_Nazwa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Towary_EAN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Towary_Dostepne = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button_Filtruj_TWR = New System.Windows.Forms.Button()
        Me.TextBox_Filtr_TWR = New System.Windows.Forms.TextBox()
        Me.Button_Filtruj_TWR_Kasuj = New System.Windows.Forms.Button()
        Me.SplitContainer_DOK_POZ = New System.Windows.Forms.SplitContainer()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Button_Filtruj_DOK = New System.Windows.Forms.Button()
        Me.TextBox_Filtr_DOK = New System.Windows.Forms.TextBox()
        Me.Button_Filtruj_DOK_Kasuj = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DataGridView_DOK = New System.Windows.Forms.DataGridView()
        Me.DataGridView_DOK_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView_DOK_Realizacja = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView_DOK_Numer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView_DOK_Podmiot = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView_DOK_Data = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Button_Filtruj_DOK_POZ = New System.Windows.Forms.Button()
        Me.TextBox_Filtr_DOK_POZ = New System.Windows.Forms.TextBox()
        Me.Button_Filtruj_DOK_POZ_Kasuj = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DataGridView_DOK_POZ = New System.Windows.Forms.DataGridView()
        Me.DataGridView_DOK_POZ_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView_DOK_POZ_TwrID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView_DOK_POZ_KOD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView_DOK_POZ_Nazwa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView_DOK_POZ_IloscDok = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView_DOK_POZ_Ilosc_Zrealizowano = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView_DOK_POZ_Ilosc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView_DOK_POZ_SKAN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.RB_ROWZ = New System.Windows.Forms.RadioButton()
        Me.RB_PZ = New System.Windows.Forms.RadioButton()
        Me.RB_WZ = New System.Windows.Forms.RadioButton()
        Me.RB_ZDPZ = New System.Windows.Forms.RadioButton()
        Me.SplitContainer_Srodkowy = New System.Windows.Forms.SplitContainer()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.SplitContainer_Skan_Pozycje = New System.Windows.Forms.SplitContainer()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.SplitContainer_Skanuj_Wybieraj = New System.Windows.Forms.SplitContainer()
        Me.Label_Skanowanie = New System.Windows.Forms.Label()
        Me.TextBox_SKANUJ = New System.Windows.Forms.TextBox()
        Me.Button_Filtruj_Cechy = New System.Windows.Forms.Button()
        Me.TextBox_Filtr_Cechy = New System.Windows.Forms.TextBox()
        Me.Button_Filtruj_Cechy_Kasuj = New System.Windows.Forms.Button()
        Me.DGV_Cechy = New System.Windows.Forms.DataGridView()
        Me.DGV_Cechy_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Cechy_check = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel_Skanowanie_Wybor = New System.Windows.Forms.TableLayoutPanel()
        Me.RB_Skanowanie = New System.Windows.Forms.RadioButton()
        Me.RB_LISTA_CECH = New System.Windows.Forms.RadioButton()
        Me.Button_Wyczysc = New System.Windows.Forms.Button()
        Me.Button_DoDokumentu = New System.Windows.Forms.Button()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Button_KNT = New System.Windows.Forms.Button()
        Me.Label_KNT = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Button_Kasuj_Zaznaczone = New System.Windows.Forms.Button()
        Me.Button_Kasuj_Pozycje = New System.Windows.Forms.Button()
        Me.DGV_Pozycje = New System.Windows.Forms.DataGridView()
        Me.DGV_Pozycje_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Pozycje_RowID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Pozycje_Check = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DGV_Pozycje_STATUS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Pozycje_Kod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Pozycje_Nazwa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Pozycje_Cecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button_Zapisz = New System.Windows.Forms.Button()
        Me.Button_Kasuj_Pozycje_ALL = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.SplitContainer_TWR_DOK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer_TWR_DOK.Panel1.SuspendLayout()
        Me.SplitContainer_TWR_DOK.Panel2.SuspendLayout()
        Me.SplitContainer_TWR_DOK.SuspendLayout()
        CType(Me.SplitContainer_Grupy_Towary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer_Grupy_Towary.Panel1.SuspendLayout()
        Me.SplitContainer_Grupy_Towary.Panel2.SuspendLayout()
        Me.SplitContainer_Grupy_Towary.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.DGV_Towary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer_DOK_POZ, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer_DOK_POZ.Panel1.SuspendLayout()
        Me.SplitContainer_DOK_POZ.Panel2.SuspendLayout()
        Me.SplitContainer_DOK_POZ.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.DataGridView_DOK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        CType(Me.DataGridView_DOK_POZ, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.SplitContainer_Srodkowy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer_Srodkowy.Panel1.SuspendLayout()
        Me.SplitContainer_Srodkowy.Panel2.SuspendLayout()
        Me.SplitContainer_Srodkowy.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.SplitContainer_Skan_Pozycje, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer_Skan_Pozycje.Panel1.SuspendLayout()
        Me.SplitContainer_Skan_Pozycje.Panel2.SuspendLayout()
        Me.SplitContainer_Skan_Pozycje.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.SplitContainer_Skanuj_Wybieraj, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer_Skanuj_Wybieraj.Panel1.SuspendLayout()
        Me.SplitContainer_Skanuj_Wybieraj.Panel2.SuspendLayout()
        Me.SplitContainer_Skanuj_Wybieraj.SuspendLayout()
        CType(Me.DGV_Cechy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel_Skanowanie_Wybor.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel11.SuspendLayout()
        CType(Me.DGV_Pozycje, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_Form_Opcje
        '
        Me._Form_Opcje.Location = New System.Drawing.Point(154, 154)
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "SOLLAZO OPT Cechy"
        Me.NotifyIcon1.Visible = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.SplitContainer_TWR_DOK)
        Me.Panel1.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(516, 621)
        Me.Panel1.TabIndex = 30
        '
        'SplitContainer_TWR_DOK
        '
        Me.SplitContainer_TWR_DOK.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer_TWR_DOK.Location = New System.Drawing.Point(3, 53)
        Me.SplitContainer_TWR_DOK.Name = "SplitContainer_TWR_DOK"
        '
        'SplitContainer_TWR_DOK.Panel1
        '
        Me.SplitContainer_TWR_DOK.Panel1.Controls.Add(Me.SplitContainer_Grupy_Towary)
        '
        'SplitContainer_TWR_DOK.Panel2
        '
        Me.SplitContainer_TWR_DOK.Panel2.Controls.Add(Me.SplitContainer_DOK_POZ)
        Me.SplitContainer_TWR_DOK.Size = New System.Drawing.Size(510, 565)
        Me.SplitContainer_TWR_DOK.SplitterDistance = 243
        Me.SplitContainer_TWR_DOK.TabIndex = 104
        '
        'SplitContainer_Grupy_Towary
        '
        Me.SplitContainer_Grupy_Towary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer_Grupy_Towary.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer_Grupy_Towary.Name = "SplitContainer_Grupy_Towary"
        Me.SplitContainer_Grupy_Towary.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer_Grupy_Towary.Panel1
        '
        Me.SplitContainer_Grupy_Towary.Panel1.Controls.Add(Me.Panel5)
        '
        'SplitContainer_Grupy_Towary.Panel2
        '
        Me.SplitContainer_Grupy_Towary.Panel2.Controls.Add(Me.Panel6)
        Me.SplitContainer_Grupy_Towary.Size = New System.Drawing.Size(243, 565)
        Me.SplitContainer_Grupy_Towary.SplitterDistance = 274
        Me.SplitContainer_Grupy_Towary.SplitterWidth = 6
        Me.SplitContainer_Grupy_Towary.TabIndex = 97
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Controls.Add(Me.TreeView_Grupy)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(243, 274)
        Me.Panel5.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 13)
        Me.Label4.TabIndex = 101
        Me.Label4.Text = "Grupy towarowe:"
        '
        'TreeView_Grupy
        '
        Me.TreeView_Grupy.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TreeView_Grupy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TreeView_Grupy.CheckBoxes = True
        Me.TreeView_Grupy.Location = New System.Drawing.Point(3, 21)
        Me.TreeView_Grupy.Name = "TreeView_Grupy"
        Me.TreeView_Grupy.Size = New System.Drawing.Size(237, 250)
        Me.TreeView_Grupy.TabIndex = 96
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Label5)
        Me.Panel6.Controls.Add(Me.DGV_Towary)
        Me.Panel6.Controls.Add(Me.Button_Filtruj_TWR)
        Me.Panel6.Controls.Add(Me.TextBox_Filtr_TWR)
        Me.Panel6.Controls.Add(Me.Button_Filtruj_TWR_Kasuj)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(243, 285)
        Me.Panel6.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, 13)
        Me.Label5.TabIndex = 102
        Me.Label5.Text = "Lista towarów:"
        '
        'DGV_Towary
        '
        Me.DGV_Towary.AllowUserToAddRows = False
        Me.DGV_Towary.AllowUserToDeleteRows = False
        Me.DGV_Towary.AllowUserToResizeColumns = False
        Me.DGV_Towary.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightYellow
        Me.DGV_Towary.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV_Towary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV_Towary.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.DGV_Towary.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGV_Towary.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Towary.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV_Towary.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Towary.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGV_Towary_ID, Me.DGV_Towary_Kod, Me.DGV_Towary_Nazwa, Me.DGV_Towary_EAN, Me.DGV_Towary_Dostepne})
        Me.DGV_Towary.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV_Towary.Location = New System.Drawing.Point(3, 21)
        Me.DGV_Towary.MultiSelect = False
        Me.DGV_Towary.Name = "DGV_Towary"
        Me.DGV_Towary.RowHeadersVisible = False
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.DGV_Towary.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV_Towary.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Towary.Size = New System.Drawing.Size(237, 235)
        Me.DGV_Towary.TabIndex = 93
        '
        'DGV_Towary_ID
        '
        Me.DGV_Towary_ID.DataPropertyName = "twr_twrid"
        Me.DGV_Towary_ID.HeaderText = "id"
        Me.DGV_Towary_ID.Name = "DGV_Towary_ID"
        Me.DGV_Towary_ID.Visible = False
        Me.DGV_Towary_ID.Width = 21
        '
        'DGV_Towary_Kod
        '
        Me.DGV_Towary_Kod.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Towary_Kod.DataPropertyName = "twr_kod"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Towary_Kod.DefaultCellStyle = DataGridViewCellStyle4
        Me.DGV_Towary_Kod.HeaderText = "Kod"
        Me.DGV_Towary_Kod.Name = "DGV_Towary_Kod"
        Me.DGV_Towary_Kod.Width = 51
        '
        'DGV_Towary_Nazwa
        '
        Me.DGV_Towary_Nazwa.DataPropertyName = "twr_nazwa"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Towary_Nazwa.DefaultCellStyle = DataGridViewCellStyle5
        Me.DGV_Towary_Nazwa.HeaderText = "Nazwa"
        Me.DGV_Towary_Nazwa.Name = "DGV_Towary_Nazwa"
        Me.DGV_Towary_Nazwa.Width = 65
        '
        'DGV_Towary_EAN
        '
        Me.DGV_Towary_EAN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Towary_EAN.DataPropertyName = "twr_ean"
        Me.DGV_Towary_EAN.HeaderText = "EAN"
        Me.DGV_Towary_EAN.Name = "DGV_Towary_EAN"
        Me.DGV_Towary_EAN.Width = 54
        '
        'DGV_Towary_Dostepne
        '
        Me.DGV_Towary_Dostepne.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Towary_Dostepne.DataPropertyName = "Dostepne"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N4"
        DataGridViewCellStyle6.NullValue = Nothing
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Towary_Dostepne.DefaultCellStyle = DataGridViewCellStyle6
        Me.DGV_Towary_Dostepne.HeaderText = "Dostępne"
        Me.DGV_Towary_Dostepne.Name = "DGV_Towary_Dostepne"
        Me.DGV_Towary_Dostepne.Width = 78
        '
        'Button_Filtruj_TWR
        '
        Me.Button_Filtruj_TWR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Filtruj_TWR.BackgroundImage = CType(resources.GetObject("Button_Filtruj_TWR.BackgroundImage"), System.Drawing.Image)
        Me.Button_Filtruj_TWR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Filtruj_TWR.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.Button_Filtruj_TWR.Image = My.Resources.Resources.FILTRUJ16x16
        Me.Button_Filtruj_TWR.Location = New System.Drawing.Point(186, 259)
        Me.Button_Filtruj_TWR.Name = "Button_Filtruj_TWR"
        Me.Button_Filtruj_TWR.Size = New System.Drawing.Size(24, 24)
        Me.Button_Filtruj_TWR.TabIndex = 95
        Me.Button_Filtruj_TWR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Filtruj_TWR.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Filtruj_TWR.UseVisualStyleBackColor = True
        '
        'TextBox_Filtr_TWR
        '
        Me.TextBox_Filtr_TWR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_Filtr_TWR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_Filtr_TWR.Location = New System.Drawing.Point(3, 262)
        Me.TextBox_Filtr_TWR.Name = "TextBox_Filtr_TWR"
        Me.TextBox_Filtr_TWR.Size = New System.Drawing.Size(177, 20)
        Me.TextBox_Filtr_TWR.TabIndex = 94
        '
        'Button_Filtruj_TWR_Kasuj
        '
        Me.Button_Filtruj_TWR_Kasuj.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Filtruj_TWR_Kasuj.BackgroundImage = CType(resources.GetObject("Button_Filtruj_TWR_Kasuj.BackgroundImage"), System.Drawing.Image)
        Me.Button_Filtruj_TWR_Kasuj.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Filtruj_TWR_Kasuj.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.Button_Filtruj_TWR_Kasuj.Image = My.Resources.Resources.Filtruj_Kasuj16x116
        Me.Button_Filtruj_TWR_Kasuj.Location = New System.Drawing.Point(216, 259)
        Me.Button_Filtruj_TWR_Kasuj.Name = "Button_Filtruj_TWR_Kasuj"
        Me.Button_Filtruj_TWR_Kasuj.Size = New System.Drawing.Size(24, 24)
        Me.Button_Filtruj_TWR_Kasuj.TabIndex = 82
        Me.Button_Filtruj_TWR_Kasuj.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Filtruj_TWR_Kasuj.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Filtruj_TWR_Kasuj.UseVisualStyleBackColor = True
        '
        'SplitContainer_DOK_POZ
        '
        Me.SplitContainer_DOK_POZ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer_DOK_POZ.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer_DOK_POZ.Name = "SplitContainer_DOK_POZ"
        Me.SplitContainer_DOK_POZ.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer_DOK_POZ.Panel1
        '
        Me.SplitContainer_DOK_POZ.Panel1.Controls.Add(Me.Panel8)
        '
        'SplitContainer_DOK_POZ.Panel2
        '
        Me.SplitContainer_DOK_POZ.Panel2.Controls.Add(Me.Panel9)
        Me.SplitContainer_DOK_POZ.Size = New System.Drawing.Size(263, 565)
        Me.SplitContainer_DOK_POZ.SplitterDistance = 281
        Me.SplitContainer_DOK_POZ.TabIndex = 1
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.Button_Filtruj_DOK)
        Me.Panel8.Controls.Add(Me.TextBox_Filtr_DOK)
        Me.Panel8.Controls.Add(Me.Button_Filtruj_DOK_Kasuj)
        Me.Panel8.Controls.Add(Me.Label1)
        Me.Panel8.Controls.Add(Me.DataGridView_DOK)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(263, 281)
        Me.Panel8.TabIndex = 0
        '
        'Button_Filtruj_DOK
        '
        Me.Button_Filtruj_DOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Filtruj_DOK.BackgroundImage = CType(resources.GetObject("Button_Filtruj_DOK.BackgroundImage"), System.Drawing.Image)
        Me.Button_Filtruj_DOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Filtruj_DOK.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.Button_Filtruj_DOK.Image = My.Resources.Resources.FILTRUJ16x16
        Me.Button_Filtruj_DOK.Location = New System.Drawing.Point(206, 255)
        Me.Button_Filtruj_DOK.Name = "Button_Filtruj_DOK"
        Me.Button_Filtruj_DOK.Size = New System.Drawing.Size(24, 24)
        Me.Button_Filtruj_DOK.TabIndex = 104
        Me.Button_Filtruj_DOK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Filtruj_DOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Filtruj_DOK.UseVisualStyleBackColor = True
        '
        'TextBox_Filtr_DOK
        '
        Me.TextBox_Filtr_DOK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_Filtr_DOK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_Filtr_DOK.Location = New System.Drawing.Point(3, 258)
        Me.TextBox_Filtr_DOK.Name = "TextBox_Filtr_DOK"
        Me.TextBox_Filtr_DOK.Size = New System.Drawing.Size(197, 20)
        Me.TextBox_Filtr_DOK.TabIndex = 103
        '
        'Button_Filtruj_DOK_Kasuj
        '
        Me.Button_Filtruj_DOK_Kasuj.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Filtruj_DOK_Kasuj.BackgroundImage = CType(resources.GetObject("Button_Filtruj_DOK_Kasuj.BackgroundImage"), System.Drawing.Image)
        Me.Button_Filtruj_DOK_Kasuj.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Filtruj_DOK_Kasuj.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.Button_Filtruj_DOK_Kasuj.Image = My.Resources.Resources.Filtruj_Kasuj16x116
        Me.Button_Filtruj_DOK_Kasuj.Location = New System.Drawing.Point(236, 255)
        Me.Button_Filtruj_DOK_Kasuj.Name = "Button_Filtruj_DOK_Kasuj"
        Me.Button_Filtruj_DOK_Kasuj.Size = New System.Drawing.Size(24, 24)
        Me.Button_Filtruj_DOK_Kasuj.TabIndex = 102
        Me.Button_Filtruj_DOK_Kasuj.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Filtruj_DOK_Kasuj.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Filtruj_DOK_Kasuj.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 13)
        Me.Label1.TabIndex = 101
        Me.Label1.Text = "Dokumenty:"
        '
        'DataGridView_DOK
        '
        Me.DataGridView_DOK.AllowUserToAddRows = False
        Me.DataGridView_DOK.AllowUserToDeleteRows = False
        Me.DataGridView_DOK.AllowUserToResizeColumns = False
        Me.DataGridView_DOK.AllowUserToResizeRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.LightYellow
        Me.DataGridView_DOK.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridView_DOK.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView_DOK.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.DataGridView_DOK.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridView_DOK.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_DOK.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridView_DOK.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_DOK.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridView_DOK_ID, Me.DataGridView_DOK_Realizacja, Me.DataGridView_DOK_Numer, Me.DataGridView_DOK_Podmiot, Me.DataGridView_DOK_Data})
        Me.DataGridView_DOK.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView_DOK.Location = New System.Drawing.Point(3, 21)
        Me.DataGridView_DOK.MultiSelect = False
        Me.DataGridView_DOK.Name = "DataGridView_DOK"
        Me.DataGridView_DOK.RowHeadersVisible = False
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridView_DOK.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridView_DOK.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView_DOK.Size = New System.Drawing.Size(257, 231)
        Me.DataGridView_DOK.TabIndex = 93
        '
        'DataGridView_DOK_ID
        '
        Me.DataGridView_DOK_ID.DataPropertyName = "trn_trnid"
        Me.DataGridView_DOK_ID.HeaderText = "id"
        Me.DataGridView_DOK_ID.Name = "DataGridView_DOK_ID"
        Me.DataGridView_DOK_ID.Visible = False
        Me.DataGridView_DOK_ID.Width = 21
        '
        'DataGridView_DOK_Realizacja
        '
        Me.DataGridView_DOK_Realizacja.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridView_DOK_Realizacja.DataPropertyName = "Realizacja"
        Me.DataGridView_DOK_Realizacja.HeaderText = "R"
        Me.DataGridView_DOK_Realizacja.Name = "DataGridView_DOK_Realizacja"
        Me.DataGridView_DOK_Realizacja.ToolTipText = "Stan realizacji"
        Me.DataGridView_DOK_Realizacja.Width = 20
        '
        'DataGridView_DOK_Numer
        '
        Me.DataGridView_DOK_Numer.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridView_DOK_Numer.DataPropertyName = "Trn_NumerPelny"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView_DOK_Numer.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridView_DOK_Numer.HeaderText = "Numer"
        Me.DataGridView_DOK_Numer.Name = "DataGridView_DOK_Numer"
        Me.DataGridView_DOK_Numer.Width = 63
        '
        'DataGridView_DOK_Podmiot
        '
        Me.DataGridView_DOK_Podmiot.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridView_DOK_Podmiot.DataPropertyName = "Podmiot"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_DOK_Podmiot.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridView_DOK_Podmiot.HeaderText = "Podmiot"
        Me.DataGridView_DOK_Podmiot.Name = "DataGridView_DOK_Podmiot"
        '
        'DataGridView_DOK_Data
        '
        Me.DataGridView_DOK_Data.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridView_DOK_Data.DataPropertyName = "Trn_dataDok"
        Me.DataGridView_DOK_Data.HeaderText = "Data"
        Me.DataGridView_DOK_Data.Name = "DataGridView_DOK_Data"
        Me.DataGridView_DOK_Data.Width = 55
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.Button_Filtruj_DOK_POZ)
        Me.Panel9.Controls.Add(Me.TextBox_Filtr_DOK_POZ)
        Me.Panel9.Controls.Add(Me.Button_Filtruj_DOK_POZ_Kasuj)
        Me.Panel9.Controls.Add(Me.Label2)
        Me.Panel9.Controls.Add(Me.DataGridView_DOK_POZ)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(263, 280)
        Me.Panel9.TabIndex = 2
        '
        'Button_Filtruj_DOK_POZ
        '
        Me.Button_Filtruj_DOK_POZ.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Filtruj_DOK_POZ.BackgroundImage = CType(resources.GetObject("Button_Filtruj_DOK_POZ.BackgroundImage"), System.Drawing.Image)
        Me.Button_Filtruj_DOK_POZ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Filtruj_DOK_POZ.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.Button_Filtruj_DOK_POZ.Image = My.Resources.Resources.FILTRUJ16x16
        Me.Button_Filtruj_DOK_POZ.Location = New System.Drawing.Point(206, 254)
        Me.Button_Filtruj_DOK_POZ.Name = "Button_Filtruj_DOK_POZ"
        Me.Button_Filtruj_DOK_POZ.Size = New System.Drawing.Size(24, 24)
        Me.Button_Filtruj_DOK_POZ.TabIndex = 104
        Me.Button_Filtruj_DOK_POZ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Filtruj_DOK_POZ.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Filtruj_DOK_POZ.UseVisualStyleBackColor = True
        '
        'TextBox_Filtr_DOK_POZ
        '
        Me.TextBox_Filtr_DOK_POZ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_Filtr_DOK_POZ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_Filtr_DOK_POZ.Location = New System.Drawing.Point(3, 257)
        Me.TextBox_Filtr_DOK_POZ.Name = "TextBox_Filtr_DOK_POZ"
        Me.TextBox_Filtr_DOK_POZ.Size = New System.Drawing.Size(197, 20)
        Me.TextBox_Filtr_DOK_POZ.TabIndex = 103
        '
        'Button_Filtruj_DOK_POZ_Kasuj
        '
        Me.Button_Filtruj_DOK_POZ_Kasuj.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Filtruj_DOK_POZ_Kasuj.BackgroundImage = CType(resources.GetObject("Button_Filtruj_DOK_POZ_Kasuj.BackgroundImage"), System.Drawing.Image)
        Me.Button_Filtruj_DOK_POZ_Kasuj.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Filtruj_DOK_POZ_Kasuj.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.Button_Filtruj_DOK_POZ_Kasuj.Image = My.Resources.Resources.Filtruj_Kasuj16x116
        Me.Button_Filtruj_DOK_POZ_Kasuj.Location = New System.Drawing.Point(236, 254)
        Me.Button_Filtruj_DOK_POZ_Kasuj.Name = "Button_Filtruj_DOK_POZ_Kasuj"
        Me.Button_Filtruj_DOK_POZ_Kasuj.Size = New System.Drawing.Size(24, 24)
        Me.Button_Filtruj_DOK_POZ_Kasuj.TabIndex = 102
        Me.Button_Filtruj_DOK_POZ_Kasuj.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Filtruj_DOK_POZ_Kasuj.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Filtruj_DOK_POZ_Kasuj.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 13)
        Me.Label2.TabIndex = 101
        Me.Label2.Text = "Pozycje:"
        '
        'DataGridView_DOK_POZ
        '
        Me.DataGridView_DOK_POZ.AllowUserToAddRows = False
        Me.DataGridView_DOK_POZ.AllowUserToDeleteRows = False
        Me.DataGridView_DOK_POZ.AllowUserToResizeColumns = False
        Me.DataGridView_DOK_POZ.AllowUserToResizeRows = False
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.LightYellow
        Me.DataGridView_DOK_POZ.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridView_DOK_POZ.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView_DOK_POZ.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.DataGridView_DOK_POZ.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridView_DOK_POZ.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_DOK_POZ.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridView_DOK_POZ.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_DOK_POZ.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridView_DOK_POZ_ID, Me.DataGridView_DOK_POZ_TwrID, Me.DataGridView_DOK_POZ_KOD, Me.DataGridView_DOK_POZ_Nazwa, Me.DataGridView_DOK_POZ_IloscDok, Me.DataGridView_DOK_POZ_Ilosc_Zrealizowano, Me.DataGridView_DOK_POZ_Ilosc, Me.DataGridView_DOK_POZ_SKAN})
        Me.DataGridView_DOK_POZ.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView_DOK_POZ.Location = New System.Drawing.Point(3, 21)
        Me.DataGridView_DOK_POZ.MultiSelect = False
        Me.DataGridView_DOK_POZ.Name = "DataGridView_DOK_POZ"
        Me.DataGridView_DOK_POZ.RowHeadersVisible = False
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridView_DOK_POZ.RowsDefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridView_DOK_POZ.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView_DOK_POZ.Size = New System.Drawing.Size(257, 230)
        Me.DataGridView_DOK_POZ.TabIndex = 93
        '
        'DataGridView_DOK_POZ_ID
        '
        Me.DataGridView_DOK_POZ_ID.DataPropertyName = "Tre_TreID"
        Me.DataGridView_DOK_POZ_ID.HeaderText = "id"
        Me.DataGridView_DOK_POZ_ID.Name = "DataGridView_DOK_POZ_ID"
        Me.DataGridView_DOK_POZ_ID.Visible = False
        Me.DataGridView_DOK_POZ_ID.Width = 21
        '
        'DataGridView_DOK_POZ_TwrID
        '
        Me.DataGridView_DOK_POZ_TwrID.DataPropertyName = "Tre_TwrID"
        Me.DataGridView_DOK_POZ_TwrID.HeaderText = "TwrID"
        Me.DataGridView_DOK_POZ_TwrID.Name = "DataGridView_DOK_POZ_TwrID"
        Me.DataGridView_DOK_POZ_TwrID.Visible = False
        Me.DataGridView_DOK_POZ_TwrID.Width = 42
        '
        'DataGridView_DOK_POZ_KOD
        '
        Me.DataGridView_DOK_POZ_KOD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridView_DOK_POZ_KOD.DataPropertyName = "TrE_TwrKod"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView_DOK_POZ_KOD.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridView_DOK_POZ_KOD.HeaderText = "Kod"
        Me.DataGridView_DOK_POZ_KOD.Name = "DataGridView_DOK_POZ_KOD"
        Me.DataGridView_DOK_POZ_KOD.Width = 51
        '
        'DataGridView_DOK_POZ_Nazwa
        '
        Me.DataGridView_DOK_POZ_Nazwa.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridView_DOK_POZ_Nazwa.DataPropertyName = "TrE_TwrNazwa"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_DOK_POZ_Nazwa.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridView_DOK_POZ_Nazwa.HeaderText = "Nazwa"
        Me.DataGridView_DOK_POZ_Nazwa.Name = "DataGridView_DOK_POZ_Nazwa"
        '
        'DataGridView_DOK_POZ_IloscDok
        '
        Me.DataGridView_DOK_POZ_IloscDok.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridView_DOK_POZ_IloscDok.DataPropertyName = "Tre_IloscJM"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView_DOK_POZ_IloscDok.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridView_DOK_POZ_IloscDok.HeaderText = "Ilość z dokumentu"
        Me.DataGridView_DOK_POZ_IloscDok.Name = "DataGridView_DOK_POZ_IloscDok"
        Me.DataGridView_DOK_POZ_IloscDok.Width = 108
        '
        'DataGridView_DOK_POZ_Ilosc_Zrealizowano
        '
        Me.DataGridView_DOK_POZ_Ilosc_Zrealizowano.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridView_DOK_POZ_Ilosc_Zrealizowano.DataPropertyName = "Zrealizowano"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView_DOK_POZ_Ilosc_Zrealizowano.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridView_DOK_POZ_Ilosc_Zrealizowano.HeaderText = "Zrealizowano"
        Me.DataGridView_DOK_POZ_Ilosc_Zrealizowano.Name = "DataGridView_DOK_POZ_Ilosc_Zrealizowano"
        Me.DataGridView_DOK_POZ_Ilosc_Zrealizowano.Width = 95
        '
        'DataGridView_DOK_POZ_Ilosc
        '
        Me.DataGridView_DOK_POZ_Ilosc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridView_DOK_POZ_Ilosc.DataPropertyName = "Pozostaje"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView_DOK_POZ_Ilosc.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridView_DOK_POZ_Ilosc.HeaderText = "Ilość do realizacji"
        Me.DataGridView_DOK_POZ_Ilosc.Name = "DataGridView_DOK_POZ_Ilosc"
        Me.DataGridView_DOK_POZ_Ilosc.Width = 103
        '
        'DataGridView_DOK_POZ_SKAN
        '
        Me.DataGridView_DOK_POZ_SKAN.HeaderText = "Skan"
        Me.DataGridView_DOK_POZ_SKAN.Name = "DataGridView_DOK_POZ_SKAN"
        Me.DataGridView_DOK_POZ_SKAN.Width = 57
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25!))
        Me.TableLayoutPanel1.Controls.Add(Me.RB_ROWZ, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.RB_PZ, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.RB_WZ, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.RB_ZDPZ, 2, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(516, 47)
        Me.TableLayoutPanel1.TabIndex = 103
        '
        'RB_ROWZ
        '
        Me.RB_ROWZ.Appearance = System.Windows.Forms.Appearance.Button
        Me.RB_ROWZ.BackgroundImage = CType(resources.GetObject("RB_ROWZ.BackgroundImage"), System.Drawing.Image)
        Me.RB_ROWZ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.RB_ROWZ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RB_ROWZ.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RB_ROWZ.Image = My.Resources.Resources.RO_do_WZ
        Me.RB_ROWZ.Location = New System.Drawing.Point(3, 3)
        Me.RB_ROWZ.Name = "RB_ROWZ"
        Me.RB_ROWZ.Size = New System.Drawing.Size(123, 41)
        Me.RB_ROWZ.TabIndex = 98
        Me.RB_ROWZ.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RB_ROWZ.UseVisualStyleBackColor = True
        '
        'RB_PZ
        '
        Me.RB_PZ.Appearance = System.Windows.Forms.Appearance.Button
        Me.RB_PZ.BackgroundImage = CType(resources.GetObject("RB_PZ.BackgroundImage"), System.Drawing.Image)
        Me.RB_PZ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.RB_PZ.Checked = True
        Me.RB_PZ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RB_PZ.Image = My.Resources.Resources.PZ_Plus
        Me.RB_PZ.Location = New System.Drawing.Point(390, 3)
        Me.RB_PZ.Name = "RB_PZ"
        Me.RB_PZ.Size = New System.Drawing.Size(123, 41)
        Me.RB_PZ.TabIndex = 101
        Me.RB_PZ.TabStop = True
        Me.RB_PZ.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RB_PZ.UseVisualStyleBackColor = True
        '
        'RB_WZ
        '
        Me.RB_WZ.Appearance = System.Windows.Forms.Appearance.Button
        Me.RB_WZ.BackgroundImage = CType(resources.GetObject("RB_WZ.BackgroundImage"), System.Drawing.Image)
        Me.RB_WZ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.RB_WZ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RB_WZ.Image = My.Resources.Resources.WZ_Plus
        Me.RB_WZ.Location = New System.Drawing.Point(132, 3)
        Me.RB_WZ.Name = "RB_WZ"
        Me.RB_WZ.Size = New System.Drawing.Size(123, 41)
        Me.RB_WZ.TabIndex = 102
        Me.RB_WZ.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RB_WZ.UseVisualStyleBackColor = True
        '
        'RB_ZDPZ
        '
        Me.RB_ZDPZ.Appearance = System.Windows.Forms.Appearance.Button
        Me.RB_ZDPZ.BackgroundImage = CType(resources.GetObject("RB_ZDPZ.BackgroundImage"), System.Drawing.Image)
        Me.RB_ZDPZ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.RB_ZDPZ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RB_ZDPZ.Image = My.Resources.Resources.ZD_do_PZ
        Me.RB_ZDPZ.Location = New System.Drawing.Point(261, 3)
        Me.RB_ZDPZ.Name = "RB_ZDPZ"
        Me.RB_ZDPZ.Size = New System.Drawing.Size(123, 41)
        Me.RB_ZDPZ.TabIndex = 100
        Me.RB_ZDPZ.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RB_ZDPZ.UseVisualStyleBackColor = True
        '
        'SplitContainer_Srodkowy
        '
        Me.SplitContainer_Srodkowy.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer_Srodkowy.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer_Srodkowy.Location = New System.Drawing.Point(12, 27)
        Me.SplitContainer_Srodkowy.Name = "SplitContainer_Srodkowy"
        '
        'SplitContainer_Srodkowy.Panel1
        '
        Me.SplitContainer_Srodkowy.Panel1.Controls.Add(Me.Panel1)
        '
        'SplitContainer_Srodkowy.Panel2
        '
        Me.SplitContainer_Srodkowy.Panel2.Controls.Add(Me.Panel2)
        Me.SplitContainer_Srodkowy.Size = New System.Drawing.Size(1156, 621)
        Me.SplitContainer_Srodkowy.SplitterDistance = 516
        Me.SplitContainer_Srodkowy.TabIndex = 16
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(636, 621)
        Me.Panel2.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.SplitContainer_Skan_Pozycje)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(636, 621)
        Me.Panel3.TabIndex = 1
        '
        'SplitContainer_Skan_Pozycje
        '
        Me.SplitContainer_Skan_Pozycje.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer_Skan_Pozycje.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer_Skan_Pozycje.Name = "SplitContainer_Skan_Pozycje"
        Me.SplitContainer_Skan_Pozycje.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer_Skan_Pozycje.Panel1
        '
        Me.SplitContainer_Skan_Pozycje.Panel1.Controls.Add(Me.Panel4)
        '
        'SplitContainer_Skan_Pozycje.Panel2
        '
        Me.SplitContainer_Skan_Pozycje.Panel2.Controls.Add(Me.TableLayoutPanel2)
        Me.SplitContainer_Skan_Pozycje.Size = New System.Drawing.Size(636, 621)
        Me.SplitContainer_Skan_Pozycje.SplitterDistance = 325
        Me.SplitContainer_Skan_Pozycje.TabIndex = 101
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.SplitContainer_Skanuj_Wybieraj)
        Me.Panel4.Controls.Add(Me.TableLayoutPanel_Skanowanie_Wybor)
        Me.Panel4.Controls.Add(Me.Button_Wyczysc)
        Me.Panel4.Controls.Add(Me.Button_DoDokumentu)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(636, 325)
        Me.Panel4.TabIndex = 0
        '
        'SplitContainer_Skanuj_Wybieraj
        '
        Me.SplitContainer_Skanuj_Wybieraj.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer_Skanuj_Wybieraj.Location = New System.Drawing.Point(3, 53)
        Me.SplitContainer_Skanuj_Wybieraj.Name = "SplitContainer_Skanuj_Wybieraj"
        '
        'SplitContainer_Skanuj_Wybieraj.Panel1
        '
        Me.SplitContainer_Skanuj_Wybieraj.Panel1.Controls.Add(Me.Label_Skanowanie)
        Me.SplitContainer_Skanuj_Wybieraj.Panel1.Controls.Add(Me.TextBox_SKANUJ)
        '
        'SplitContainer_Skanuj_Wybieraj.Panel2
        '
        Me.SplitContainer_Skanuj_Wybieraj.Panel2.Controls.Add(Me.Button_Filtruj_Cechy)
        Me.SplitContainer_Skanuj_Wybieraj.Panel2.Controls.Add(Me.TextBox_Filtr_Cechy)
        Me.SplitContainer_Skanuj_Wybieraj.Panel2.Controls.Add(Me.Button_Filtruj_Cechy_Kasuj)
        Me.SplitContainer_Skanuj_Wybieraj.Panel2.Controls.Add(Me.DGV_Cechy)
        Me.SplitContainer_Skanuj_Wybieraj.Panel2.Controls.Add(Me.Label3)
        Me.SplitContainer_Skanuj_Wybieraj.Size = New System.Drawing.Size(582, 269)
        Me.SplitContainer_Skanuj_Wybieraj.SplitterDistance = 299
        Me.SplitContainer_Skanuj_Wybieraj.TabIndex = 105
        '
        'Label_Skanowanie
        '
        Me.Label_Skanowanie.AutoSize = True
        Me.Label_Skanowanie.Location = New System.Drawing.Point(5, 5)
        Me.Label_Skanowanie.Name = "Label_Skanowanie"
        Me.Label_Skanowanie.Size = New System.Drawing.Size(109, 13)
        Me.Label_Skanowanie.TabIndex = 100
        Me.Label_Skanowanie.Text = "Zeskanuj kod / kody:"
        '
        'TextBox_SKANUJ
        '
        Me.TextBox_SKANUJ.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_SKANUJ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_SKANUJ.Location = New System.Drawing.Point(3, 21)
        Me.TextBox_SKANUJ.Multiline = True
        Me.TextBox_SKANUJ.Name = "TextBox_SKANUJ"
        Me.TextBox_SKANUJ.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox_SKANUJ.Size = New System.Drawing.Size(293, 245)
        Me.TextBox_SKANUJ.TabIndex = 99
        '
        'Button_Filtruj_Cechy
        '
        Me.Button_Filtruj_Cechy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Filtruj_Cechy.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Filtruj_Cechy.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.Button_Filtruj_Cechy.Image = My.Resources.Resources.FILTRUJ16x16
        Me.Button_Filtruj_Cechy.Location = New System.Drawing.Point(222, 242)
        Me.Button_Filtruj_Cechy.Name = "Button_Filtruj_Cechy"
        Me.Button_Filtruj_Cechy.Size = New System.Drawing.Size(24, 24)
        Me.Button_Filtruj_Cechy.TabIndex = 107
        Me.Button_Filtruj_Cechy.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Filtruj_Cechy.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Filtruj_Cechy.UseVisualStyleBackColor = True
        '
        'TextBox_Filtr_Cechy
        '
        Me.TextBox_Filtr_Cechy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_Filtr_Cechy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_Filtr_Cechy.Location = New System.Drawing.Point(3, 245)
        Me.TextBox_Filtr_Cechy.Name = "TextBox_Filtr_Cechy"
        Me.TextBox_Filtr_Cechy.Size = New System.Drawing.Size(213, 20)
        Me.TextBox_Filtr_Cechy.TabIndex = 106
        '
        'Button_Filtruj_Cechy_Kasuj
        '
        Me.Button_Filtruj_Cechy_Kasuj.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Filtruj_Cechy_Kasuj.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Filtruj_Cechy_Kasuj.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.Button_Filtruj_Cechy_Kasuj.Image = My.Resources.Resources.Filtruj_Kasuj16x116
        Me.Button_Filtruj_Cechy_Kasuj.Location = New System.Drawing.Point(252, 242)
        Me.Button_Filtruj_Cechy_Kasuj.Name = "Button_Filtruj_Cechy_Kasuj"
        Me.Button_Filtruj_Cechy_Kasuj.Size = New System.Drawing.Size(24, 24)
        Me.Button_Filtruj_Cechy_Kasuj.TabIndex = 105
        Me.Button_Filtruj_Cechy_Kasuj.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Filtruj_Cechy_Kasuj.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Filtruj_Cechy_Kasuj.UseVisualStyleBackColor = True
        '
        'DGV_Cechy
        '
        Me.DGV_Cechy.AllowUserToAddRows = False
        Me.DGV_Cechy.AllowUserToDeleteRows = False
        Me.DGV_Cechy.AllowUserToResizeColumns = False
        Me.DGV_Cechy.AllowUserToResizeRows = False
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.LightYellow
        Me.DGV_Cechy.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle20
        Me.DGV_Cechy.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV_Cechy.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.DGV_Cechy.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGV_Cechy.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Cechy.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.DGV_Cechy.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Cechy.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGV_Cechy_ID, Me.DGV_Cechy_check})
        Me.DGV_Cechy.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV_Cechy.Location = New System.Drawing.Point(3, 21)
        Me.DGV_Cechy.MultiSelect = False
        Me.DGV_Cechy.Name = "DGV_Cechy"
        Me.DGV_Cechy.RowHeadersVisible = False
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.Color.Black
        Me.DGV_Cechy.RowsDefaultCellStyle = DataGridViewCellStyle22
        Me.DGV_Cechy.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Cechy.Size = New System.Drawing.Size(273, 218)
        Me.DGV_Cechy.TabIndex = 102
        '
        'DGV_Cechy_ID
        '
        Me.DGV_Cechy_ID.HeaderText = "id"
        Me.DGV_Cechy_ID.Name = "DGV_Cechy_ID"
        Me.DGV_Cechy_ID.Visible = False
        Me.DGV_Cechy_ID.Width = 21
        '
        'DGV_Cechy_check
        '
        Me.DGV_Cechy_check.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.DGV_Cechy_check.HeaderText = ""
        Me.DGV_Cechy_check.Name = "DGV_Cechy_check"
        Me.DGV_Cechy_check.Width = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 13)
        Me.Label3.TabIndex = 101
        Me.Label3.Text = "Wybierz partię"
        '
        'TableLayoutPanel_Skanowanie_Wybor
        '
        Me.TableLayoutPanel_Skanowanie_Wybor.ColumnCount = 2
        Me.TableLayoutPanel_Skanowanie_Wybor.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel_Skanowanie_Wybor.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel_Skanowanie_Wybor.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel_Skanowanie_Wybor.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel_Skanowanie_Wybor.Controls.Add(Me.RB_Skanowanie, 0, 0)
        Me.TableLayoutPanel_Skanowanie_Wybor.Controls.Add(Me.RB_LISTA_CECH, 1, 0)
        Me.TableLayoutPanel_Skanowanie_Wybor.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel_Skanowanie_Wybor.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel_Skanowanie_Wybor.Name = "TableLayoutPanel_Skanowanie_Wybor"
        Me.TableLayoutPanel_Skanowanie_Wybor.RowCount = 1
        Me.TableLayoutPanel_Skanowanie_Wybor.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel_Skanowanie_Wybor.Size = New System.Drawing.Size(636, 47)
        Me.TableLayoutPanel_Skanowanie_Wybor.TabIndex = 104
        '
        'RB_Skanowanie
        '
        Me.RB_Skanowanie.Appearance = System.Windows.Forms.Appearance.Button
        Me.RB_Skanowanie.BackgroundImage = CType(resources.GetObject("RB_Skanowanie.BackgroundImage"), System.Drawing.Image)
        Me.RB_Skanowanie.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.RB_Skanowanie.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RB_Skanowanie.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RB_Skanowanie.Image = My.Resources.Resources.Kod_Kreskowy_EAN_32x32
        Me.RB_Skanowanie.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RB_Skanowanie.Location = New System.Drawing.Point(3, 3)
        Me.RB_Skanowanie.Name = "RB_Skanowanie"
        Me.RB_Skanowanie.Size = New System.Drawing.Size(312, 41)
        Me.RB_Skanowanie.TabIndex = 98
        Me.RB_Skanowanie.Text = "Wybór przez skanowanie"
        Me.RB_Skanowanie.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RB_Skanowanie.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RB_Skanowanie.UseVisualStyleBackColor = True
        '
        'RB_LISTA_CECH
        '
        Me.RB_LISTA_CECH.Appearance = System.Windows.Forms.Appearance.Button
        Me.RB_LISTA_CECH.BackgroundImage = CType(resources.GetObject("RB_LISTA_CECH.BackgroundImage"), System.Drawing.Image)
        Me.RB_LISTA_CECH.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.RB_LISTA_CECH.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RB_LISTA_CECH.Image = My.Resources.Resources.CheckLista
        Me.RB_LISTA_CECH.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RB_LISTA_CECH.Location = New System.Drawing.Point(321, 3)
        Me.RB_LISTA_CECH.Name = "RB_LISTA_CECH"
        Me.RB_LISTA_CECH.Size = New System.Drawing.Size(312, 41)
        Me.RB_LISTA_CECH.TabIndex = 102
        Me.RB_LISTA_CECH.Text = "Wybór ręczny"
        Me.RB_LISTA_CECH.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RB_LISTA_CECH.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RB_LISTA_CECH.UseVisualStyleBackColor = True
        '
        'Button_Wyczysc
        '
        Me.Button_Wyczysc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Wyczysc.BackgroundImage = CType(resources.GetObject("Button_Wyczysc.BackgroundImage"), System.Drawing.Image)
        Me.Button_Wyczysc.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Wyczysc.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.Button_Wyczysc.Image = My.Resources.Resources.KOSZ
        Me.Button_Wyczysc.Location = New System.Drawing.Point(591, 74)
        Me.Button_Wyczysc.Name = "Button_Wyczysc"
        Me.Button_Wyczysc.Size = New System.Drawing.Size(42, 42)
        Me.Button_Wyczysc.TabIndex = 101
        Me.Button_Wyczysc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Wyczysc.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.Button_Wyczysc, "Dodaj pozycję do przeniesienia")
        Me.Button_Wyczysc.UseVisualStyleBackColor = True
        '
        'Button_DoDokumentu
        '
        Me.Button_DoDokumentu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_DoDokumentu.BackgroundImage = CType(resources.GetObject("Button_DoDokumentu.BackgroundImage"), System.Drawing.Image)
        Me.Button_DoDokumentu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_DoDokumentu.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.Button_DoDokumentu.Image = My.Resources.Resources.DOKUMENT_do
        Me.Button_DoDokumentu.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_DoDokumentu.Location = New System.Drawing.Point(591, 122)
        Me.Button_DoDokumentu.Name = "Button_DoDokumentu"
        Me.Button_DoDokumentu.Size = New System.Drawing.Size(42, 197)
        Me.Button_DoDokumentu.TabIndex = 97
        Me.Button_DoDokumentu.Text = "do" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WZ"
        Me.Button_DoDokumentu.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.Button_DoDokumentu, "Dodaj pozycję do przeniesienia")
        Me.Button_DoDokumentu.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Panel10, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel11, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(636, 292)
        Me.TableLayoutPanel2.TabIndex = 104
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.Button_KNT)
        Me.Panel10.Controls.Add(Me.Label_KNT)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel10.Location = New System.Drawing.Point(3, 3)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(630, 49)
        Me.Panel10.TabIndex = 0
        '
        'Button_KNT
        '
        Me.Button_KNT.BackgroundImage = CType(resources.GetObject("Button_KNT.BackgroundImage"), System.Drawing.Image)
        Me.Button_KNT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_KNT.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.Button_KNT.Image = My.Resources.Resources.Operatorzy
        Me.Button_KNT.Location = New System.Drawing.Point(8, 3)
        Me.Button_KNT.Name = "Button_KNT"
        Me.Button_KNT.Size = New System.Drawing.Size(106, 42)
        Me.Button_KNT.TabIndex = 103
        Me.Button_KNT.Text = "Kontrahent:"
        Me.Button_KNT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_KNT.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.Button_KNT, "Dodaj pozycję do przeniesienia")
        Me.Button_KNT.UseVisualStyleBackColor = True
        '
        'Label_KNT
        '
        Me.Label_KNT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_KNT.BackColor = System.Drawing.Color.Gainsboro
        Me.Label_KNT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_KNT.Location = New System.Drawing.Point(120, 2)
        Me.Label_KNT.Name = "Label_KNT"
        Me.Label_KNT.Size = New System.Drawing.Size(505, 42)
        Me.Label_KNT.TabIndex = 102
        Me.Label_KNT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel11
        '
        Me.Panel11.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel11.Controls.Add(Me.Button_Kasuj_Zaznaczone)
        Me.Panel11.Controls.Add(Me.Button_Kasuj_Pozycje)
        Me.Panel11.Controls.Add(Me.DGV_Pozycje)
        Me.Panel11.Controls.Add(Me.Button_Zapisz)
        Me.Panel11.Controls.Add(Me.Button_Kasuj_Pozycje_ALL)
        Me.Panel11.Location = New System.Drawing.Point(3, 58)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(630, 231)
        Me.Panel11.TabIndex = 1
        '
        'Button_Kasuj_Zaznaczone
        '
        Me.Button_Kasuj_Zaznaczone.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Kasuj_Zaznaczone.BackgroundImage = CType(resources.GetObject("Button_Kasuj_Zaznaczone.BackgroundImage"), System.Drawing.Image)
        Me.Button_Kasuj_Zaznaczone.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Kasuj_Zaznaczone.Enabled = False
        Me.Button_Kasuj_Zaznaczone.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.Button_Kasuj_Zaznaczone.Image = My.Resources.Resources.KOSZ_checked
        Me.Button_Kasuj_Zaznaczone.Location = New System.Drawing.Point(583, 99)
        Me.Button_Kasuj_Zaznaczone.Name = "Button_Kasuj_Zaznaczone"
        Me.Button_Kasuj_Zaznaczone.Size = New System.Drawing.Size(42, 42)
        Me.Button_Kasuj_Zaznaczone.TabIndex = 104
        Me.Button_Kasuj_Zaznaczone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Kasuj_Zaznaczone.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.Button_Kasuj_Zaznaczone, "Dodaj pozycję do przeniesienia")
        Me.Button_Kasuj_Zaznaczone.UseVisualStyleBackColor = True
        '
        'Button_Kasuj_Pozycje
        '
        Me.Button_Kasuj_Pozycje.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Kasuj_Pozycje.BackgroundImage = CType(resources.GetObject("Button_Kasuj_Pozycje.BackgroundImage"), System.Drawing.Image)
        Me.Button_Kasuj_Pozycje.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Kasuj_Pozycje.Enabled = False
        Me.Button_Kasuj_Pozycje.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.Button_Kasuj_Pozycje.Image = My.Resources.Resources.KOSZ
        Me.Button_Kasuj_Pozycje.Location = New System.Drawing.Point(583, 3)
        Me.Button_Kasuj_Pozycje.Name = "Button_Kasuj_Pozycje"
        Me.Button_Kasuj_Pozycje.Size = New System.Drawing.Size(42, 42)
        Me.Button_Kasuj_Pozycje.TabIndex = 102
        Me.Button_Kasuj_Pozycje.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Kasuj_Pozycje.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.Button_Kasuj_Pozycje, "Dodaj pozycję do przeniesienia")
        Me.Button_Kasuj_Pozycje.UseVisualStyleBackColor = True
        '
        'DGV_Pozycje
        '
        Me.DGV_Pozycje.AllowUserToAddRows = False
        Me.DGV_Pozycje.AllowUserToDeleteRows = False
        Me.DGV_Pozycje.AllowUserToResizeColumns = False
        Me.DGV_Pozycje.AllowUserToResizeRows = False
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.LightYellow
        Me.DGV_Pozycje.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle23
        Me.DGV_Pozycje.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV_Pozycje.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.DGV_Pozycje.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGV_Pozycje.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Pozycje.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.DGV_Pozycje.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Pozycje.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGV_Pozycje_ID, Me.DGV_Pozycje_RowID, Me.DGV_Pozycje_Check, Me.DGV_Pozycje_STATUS, Me.DGV_Pozycje_Kod, Me.DGV_Pozycje_Nazwa, Me.DGV_Pozycje_Cecha})
        Me.DGV_Pozycje.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV_Pozycje.Location = New System.Drawing.Point(3, 3)
        Me.DGV_Pozycje.MultiSelect = False
        Me.DGV_Pozycje.Name = "DGV_Pozycje"
        Me.DGV_Pozycje.RowHeadersVisible = False
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.Color.Black
        Me.DGV_Pozycje.RowsDefaultCellStyle = DataGridViewCellStyle25
        Me.DGV_Pozycje.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Pozycje.Size = New System.Drawing.Size(574, 225)
        Me.DGV_Pozycje.TabIndex = 94
        '
        'DGV_Pozycje_ID
        '
        Me.DGV_Pozycje_ID.DataPropertyName = "Tre_TreID"
        Me.DGV_Pozycje_ID.HeaderText = "id"
        Me.DGV_Pozycje_ID.Name = "DGV_Pozycje_ID"
        Me.DGV_Pozycje_ID.Visible = False
        Me.DGV_Pozycje_ID.Width = 21
        '
        'DGV_Pozycje_RowID
        '
        Me.DGV_Pozycje_RowID.HeaderText = "RowID"
        Me.DGV_Pozycje_RowID.Name = "DGV_Pozycje_RowID"
        Me.DGV_Pozycje_RowID.Visible = False
        Me.DGV_Pozycje_RowID.Width = 46
        '
        'DGV_Pozycje_Check
        '
        Me.DGV_Pozycje_Check.HeaderText = " "
        Me.DGV_Pozycje_Check.Name = "DGV_Pozycje_Check"
        Me.DGV_Pozycje_Check.Width = 16
        '
        'DGV_Pozycje_STATUS
        '
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Pozycje_STATUS.DefaultCellStyle = DataGridViewCellStyle26
        Me.DGV_Pozycje_STATUS.HeaderText = "Status"
        Me.DGV_Pozycje_STATUS.Name = "DGV_Pozycje_STATUS"
        Me.DGV_Pozycje_STATUS.Width = 62
        '
        'DGV_Pozycje_Kod
        '
        Me.DGV_Pozycje_Kod.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Pozycje_Kod.DataPropertyName = "Twr_Kod"
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Pozycje_Kod.DefaultCellStyle = DataGridViewCellStyle27
        Me.DGV_Pozycje_Kod.HeaderText = "Kod"
        Me.DGV_Pozycje_Kod.Name = "DGV_Pozycje_Kod"
        Me.DGV_Pozycje_Kod.Width = 51
        '
        'DGV_Pozycje_Nazwa
        '
        Me.DGV_Pozycje_Nazwa.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DGV_Pozycje_Nazwa.DataPropertyName = "Twr_Nazwa"
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Pozycje_Nazwa.DefaultCellStyle = DataGridViewCellStyle28
        Me.DGV_Pozycje_Nazwa.HeaderText = "Nazwa"
        Me.DGV_Pozycje_Nazwa.Name = "DGV_Pozycje_Nazwa"
        '
        'DGV_Pozycje_Cecha
        '
        Me.DGV_Pozycje_Cecha.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DGV_Pozycje_Cecha.DataPropertyName = "Cecha_Wartosc"
        Me.DGV_Pozycje_Cecha.HeaderText = "Numer IMEI"
        Me.DGV_Pozycje_Cecha.Name = "DGV_Pozycje_Cecha"
        '
        'Button_Zapisz
        '
        Me.Button_Zapisz.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Zapisz.BackgroundImage = CType(resources.GetObject("Button_Zapisz.BackgroundImage"), System.Drawing.Image)
        Me.Button_Zapisz.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Zapisz.Enabled = False
        Me.Button_Zapisz.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.Button_Zapisz.Image = My.Resources.Resources.ZAPISZ_OK
        Me.Button_Zapisz.Location = New System.Drawing.Point(583, 186)
        Me.Button_Zapisz.Name = "Button_Zapisz"
        Me.Button_Zapisz.Size = New System.Drawing.Size(42, 42)
        Me.Button_Zapisz.TabIndex = 96
        Me.Button_Zapisz.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Zapisz.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.Button_Zapisz, "Dodaj pozycję do przeniesienia")
        Me.Button_Zapisz.UseVisualStyleBackColor = True
        '
        'Button_Kasuj_Pozycje_ALL
        '
        Me.Button_Kasuj_Pozycje_ALL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Kasuj_Pozycje_ALL.BackgroundImage = CType(resources.GetObject("Button_Kasuj_Pozycje_ALL.BackgroundImage"), System.Drawing.Image)
        Me.Button_Kasuj_Pozycje_ALL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Kasuj_Pozycje_ALL.Enabled = False
        Me.Button_Kasuj_Pozycje_ALL.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.Button_Kasuj_Pozycje_ALL.Image = My.Resources.Resources.KOSZ_wiele
        Me.Button_Kasuj_Pozycje_ALL.Location = New System.Drawing.Point(583, 51)
        Me.Button_Kasuj_Pozycje_ALL.Name = "Button_Kasuj_Pozycje_ALL"
        Me.Button_Kasuj_Pozycje_ALL.Size = New System.Drawing.Size(42, 42)
        Me.Button_Kasuj_Pozycje_ALL.TabIndex = 103
        Me.Button_Kasuj_Pozycje_ALL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Kasuj_Pozycje_ALL.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.Button_Kasuj_Pozycje_ALL, "Dodaj pozycję do przeniesienia")
        Me.Button_Kasuj_Pozycje_ALL.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1180, 686)
        Me.Controls.Add(Me.SplitContainer_Srodkowy)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "JK_OPT_Cechy"
        Me.Controls.SetChildIndex(Me.SplitContainer_Srodkowy, 0)
        Me.Panel1.ResumeLayout(False)
        Me.SplitContainer_TWR_DOK.Panel1.ResumeLayout(False)
        Me.SplitContainer_TWR_DOK.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer_TWR_DOK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_TWR_DOK.ResumeLayout(False)
        Me.SplitContainer_Grupy_Towary.Panel1.ResumeLayout(False)
        Me.SplitContainer_Grupy_Towary.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer_Grupy_Towary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_Grupy_Towary.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.DGV_Towary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_DOK_POZ.Panel1.ResumeLayout(False)
        Me.SplitContainer_DOK_POZ.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer_DOK_POZ, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_DOK_POZ.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.DataGridView_DOK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        CType(Me.DataGridView_DOK_POZ, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.SplitContainer_Srodkowy.Panel1.ResumeLayout(False)
        Me.SplitContainer_Srodkowy.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer_Srodkowy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_Srodkowy.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.SplitContainer_Skan_Pozycje.Panel1.ResumeLayout(False)
        Me.SplitContainer_Skan_Pozycje.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer_Skan_Pozycje, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_Skan_Pozycje.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.SplitContainer_Skanuj_Wybieraj.Panel1.ResumeLayout(False)
        Me.SplitContainer_Skanuj_Wybieraj.Panel1.PerformLayout()
        Me.SplitContainer_Skanuj_Wybieraj.Panel2.ResumeLayout(False)
        Me.SplitContainer_Skanuj_Wybieraj.Panel2.PerformLayout()
        CType(Me.SplitContainer_Skanuj_Wybieraj, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_Skanuj_Wybieraj.ResumeLayout(False)
        CType(Me.DGV_Cechy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel_Skanowanie_Wybor.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        CType(Me.DGV_Pozycje, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents DGV_Towary As System.Windows.Forms.DataGridView

    Friend WithEvents SplitContainer_Srodkowy As System.Windows.Forms.SplitContainer
    Public WithEvents Button_Filtruj_TWR_Kasuj As System.Windows.Forms.Button
    Friend WithEvents TextBox_Filtr_TWR As System.Windows.Forms.TextBox
    Public WithEvents Button_Filtruj_TWR As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents DGV_Dostawy_KOD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Dostawy_Nazwa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TreeView_Grupy As System.Windows.Forms.TreeView
    Friend WithEvents SplitContainer_Grupy_Towary As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer_Skan_Pozycje As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TextBox_SKANUJ As System.Windows.Forms.TextBox
    Friend WithEvents Label_Skanowanie As System.Windows.Forms.Label
    Friend WithEvents DGV_Pozycje As System.Windows.Forms.DataGridView
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents RB_ROWZ As System.Windows.Forms.RadioButton
    Friend WithEvents RB_PZ As System.Windows.Forms.RadioButton
    Friend WithEvents RB_WZ As System.Windows.Forms.RadioButton
    Friend WithEvents RB_ZDPZ As System.Windows.Forms.RadioButton
    Public WithEvents Button_Zapisz As System.Windows.Forms.Button
    Friend WithEvents SplitContainer_TWR_DOK As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DataGridView_DOK As System.Windows.Forms.DataGridView
    Public WithEvents Button_Wyczysc As System.Windows.Forms.Button
    Public WithEvents Button_DoDokumentu As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents Button_Filtruj_DOK As System.Windows.Forms.Button
    Friend WithEvents TextBox_Filtr_DOK As System.Windows.Forms.TextBox
    Public WithEvents Button_Filtruj_DOK_Kasuj As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Public WithEvents Button_Kasuj_Pozycje As System.Windows.Forms.Button
    Friend WithEvents DataGridView_DOK_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView_DOK_Realizacja As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView_DOK_Numer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView_DOK_Podmiot As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView_DOK_Data As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SplitContainer_DOK_POZ As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Public WithEvents Button_Filtruj_DOK_POZ As System.Windows.Forms.Button
    Friend WithEvents TextBox_Filtr_DOK_POZ As System.Windows.Forms.TextBox
    Public WithEvents Button_Filtruj_DOK_POZ_Kasuj As System.Windows.Forms.Button
    Friend WithEvents Label2 As Label

    Friend WithEvents DataGridView_DOK_POZ As DataGridView
    Public WithEvents Button_Kasuj_Pozycje_ALL As Button
    Friend WithEvents TableLayoutPanel_Skanowanie_Wybor As TableLayoutPanel
    Friend WithEvents RB_Skanowanie As RadioButton
    Friend WithEvents RB_LISTA_CECH As RadioButton
    Friend WithEvents SplitContainer_Skanuj_Wybieraj As SplitContainer
    Friend WithEvents DGV_Cechy As DataGridView
    Friend WithEvents DGV_Cechy_ID As DataGridViewTextBoxColumn
    Friend WithEvents DGV_Cechy_check As DataGridViewCheckBoxColumn
    Friend WithEvents DGV_Cechy_Cecha1 As DataGridViewTextBoxColumn
    Friend WithEvents DGV_Cechy_Cecha2 As DataGridViewTextBoxColumn
    Friend WithEvents Label3 As Label
    Public WithEvents Button_Filtruj_Cechy As Button
    Friend WithEvents TextBox_Filtr_Cechy As TextBox
    Public WithEvents Button_Filtruj_Cechy_Kasuj As Button
    Friend WithEvents DGV_Towary_ID As DataGridViewTextBoxColumn
    Friend WithEvents DGV_Towary_Kod As DataGridViewTextBoxColumn
    Friend WithEvents DGV_Towary_Nazwa As DataGridViewTextBoxColumn
    Friend WithEvents DGV_Towary_EAN As DataGridViewTextBoxColumn
    Friend WithEvents DGV_Towary_Dostepne As DataGridViewTextBoxColumn
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents Panel10 As Panel
    Friend WithEvents Panel11 As Panel
    Public WithEvents Button_KNT As Button
    Friend WithEvents Label_KNT As Label
    Friend WithEvents DGV_Pozycje_ID As DataGridViewTextBoxColumn
    Friend WithEvents DGV_Pozycje_RowID As DataGridViewTextBoxColumn
    Friend WithEvents DGV_Pozycje_Check As DataGridViewCheckBoxColumn
    Friend WithEvents DGV_Pozycje_STATUS As DataGridViewTextBoxColumn
    Friend WithEvents DGV_Pozycje_Kod As DataGridViewTextBoxColumn
    Friend WithEvents DGV_Pozycje_Nazwa As DataGridViewTextBoxColumn
    Friend WithEvents DGV_Pozycje_Cecha As DataGridViewTextBoxColumn
    Public WithEvents Button_Kasuj_Zaznaczone As Button
    Friend WithEvents DataGridView_DOK_POZ_ID As DataGridViewTextBoxColumn
    Friend WithEvents DataGridView_DOK_POZ_TwrID As DataGridViewTextBoxColumn
    Friend WithEvents DataGridView_DOK_POZ_KOD As DataGridViewTextBoxColumn
    Friend WithEvents DataGridView_DOK_POZ_Nazwa As DataGridViewTextBoxColumn
    Friend WithEvents DataGridView_DOK_POZ_IloscDok As DataGridViewTextBoxColumn
    Friend WithEvents DataGridView_DOK_POZ_Ilosc_Zrealizowano As DataGridViewTextBoxColumn
    Friend WithEvents DataGridView_DOK_POZ_Ilosc As DataGridViewTextBoxColumn
    Friend WithEvents DataGridView_DOK_POZ_SKAN As DataGridViewTextBoxColumn

End Class
