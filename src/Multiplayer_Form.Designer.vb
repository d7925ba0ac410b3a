<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Multiplayer_Form
    Inherits System.Windows.Forms.Form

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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Multiplayer_Form))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.StatusProgressBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.StatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ParseWorker = New System.ComponentModel.BackgroundWorker()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ServerDataView = New System.Windows.Forms.DataGridView()
        Me.ServerListContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddToFavoritesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewPlayersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PingWorker = New System.ComponentModel.BackgroundWorker()
        Me.RefreshPingButton = New System.Windows.Forms.Button()
        Me.RefreshButton = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ModsBox = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.NameBox = New System.Windows.Forms.TextBox()
        Me.DediOnlyCheck = New System.Windows.Forms.CheckBox()
        Me.PublicOnlyCheck = New System.Windows.Forms.CheckBox()
        Me.CountryCombo = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PlatformCombo = New System.Windows.Forms.ComboBox()
        Me.RemoveFiltersetButton = New System.Windows.Forms.Button()
        Me.HideFullServersCheck = New System.Windows.Forms.CheckBox()
        Me.HideWaitingCheck = New System.Windows.Forms.CheckBox()
        Me.HideEmptyServersCheck = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.PlayerCountNumeric = New System.Windows.Forms.NumericUpDown()
        Me.GreaterThanRadioButton = New System.Windows.Forms.RadioButton()
        Me.LessThanRadioButton = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.MapBox = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.MissionBox = New System.Windows.Forms.TextBox()
        Me.SearchBox = New System.Windows.Forms.TextBox()
        Me.SearchButton = New System.Windows.Forms.Button()
        Me.SearchFieldCombo = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BackToTopButton = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.AddFiltersetButton = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.SaveFilterSetButton = New System.Windows.Forms.Button()
        Me.FilterSetList = New System.Windows.Forms.ListBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.ServerDataView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ServerListContextMenu.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PlayerCountNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "lock_unlock.png")
        Me.ImageList1.Images.SetKeyName(1, "lock.png")
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusProgressBar, Me.StatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 540)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.Size = New System.Drawing.Size(1044, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'StatusProgressBar
        '
        Me.StatusProgressBar.Name = "StatusProgressBar"
        Me.StatusProgressBar.Size = New System.Drawing.Size(128, 16)
        '
        'StatusLabel1
        '
        Me.StatusLabel1.Name = "StatusLabel1"
        Me.StatusLabel1.Size = New System.Drawing.Size(96, 17)
        Me.StatusLabel1.Text = "Scanning Servers"
        '
        'ParseWorker
        '
        Me.ParseWorker.WorkerReportsProgress = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.ServerDataView)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 144)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1028, 389)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Server List"
        '
        'ServerDataView
        '
        Me.ServerDataView.AllowUserToAddRows = False
        Me.ServerDataView.AllowUserToDeleteRows = False
        Me.ServerDataView.AllowUserToResizeRows = False
        Me.ServerDataView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ServerDataView.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.ServerDataView.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.ServerDataView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ServerDataView.ContextMenuStrip = Me.ServerListContextMenu
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.OliveDrab
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ServerDataView.DefaultCellStyle = DataGridViewCellStyle1
        Me.ServerDataView.Location = New System.Drawing.Point(8, 16)
        Me.ServerDataView.MultiSelect = False
        Me.ServerDataView.Name = "ServerDataView"
        Me.ServerDataView.ReadOnly = True
        Me.ServerDataView.RowHeadersVisible = False
        Me.ServerDataView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ServerDataView.Size = New System.Drawing.Size(1012, 365)
        Me.ServerDataView.TabIndex = 1
        Me.ServerDataView.Visible = False
        '
        'ServerListContextMenu
        '
        Me.ServerListContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddToFavoritesToolStripMenuItem, Me.ViewPlayersToolStripMenuItem})
        Me.ServerListContextMenu.Name = "ServerListContextMenu"
        Me.ServerListContextMenu.Size = New System.Drawing.Size(161, 48)
        '
        'AddToFavoritesToolStripMenuItem
        '
        Me.AddToFavoritesToolStripMenuItem.Name = "AddToFavoritesToolStripMenuItem"
        Me.AddToFavoritesToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.AddToFavoritesToolStripMenuItem.Text = "Add to Favorites"
        '
        'ViewPlayersToolStripMenuItem
        '
        Me.ViewPlayersToolStripMenuItem.Name = "ViewPlayersToolStripMenuItem"
        Me.ViewPlayersToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.ViewPlayersToolStripMenuItem.Text = "View Players"
        '
        'PingWorker
        '
        Me.PingWorker.WorkerReportsProgress = True
        Me.PingWorker.WorkerSupportsCancellation = True
        '
        'RefreshPingButton
        '
        Me.RefreshPingButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RefreshPingButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RefreshPingButton.Image = CType(resources.GetObject("RefreshPingButton.Image"), System.Drawing.Image)
        Me.RefreshPingButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RefreshPingButton.Location = New System.Drawing.Point(904, 48)
        Me.RefreshPingButton.Name = "RefreshPingButton"
        Me.RefreshPingButton.Size = New System.Drawing.Size(128, 32)
        Me.RefreshPingButton.TabIndex = 3
        Me.RefreshPingButton.Text = "Refresh Pings Only"
        Me.RefreshPingButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RefreshPingButton.UseVisualStyleBackColor = True
        '
        'RefreshButton
        '
        Me.RefreshButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RefreshButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RefreshButton.Image = CType(resources.GetObject("RefreshButton.Image"), System.Drawing.Image)
        Me.RefreshButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RefreshButton.Location = New System.Drawing.Point(904, 16)
        Me.RefreshButton.Name = "RefreshButton"
        Me.RefreshButton.Size = New System.Drawing.Size(128, 32)
        Me.RefreshButton.TabIndex = 2
        Me.RefreshButton.Text = "Refresh Server List"
        Me.RefreshButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RefreshButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RefreshButton.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ModsBox)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.NameBox)
        Me.GroupBox2.Controls.Add(Me.DediOnlyCheck)
        Me.GroupBox2.Controls.Add(Me.PublicOnlyCheck)
        Me.GroupBox2.Controls.Add(Me.CountryCombo)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.PlatformCombo)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(280, 128)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Server"
        '
        'ModsBox
        '
        Me.ModsBox.Location = New System.Drawing.Point(144, 32)
        Me.ModsBox.Name = "ModsBox"
        Me.ModsBox.Size = New System.Drawing.Size(128, 22)
        Me.ModsBox.TabIndex = 12
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(144, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(36, 13)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Mods"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(70, 13)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "Server Name"
        '
        'NameBox
        '
        Me.NameBox.Location = New System.Drawing.Point(8, 32)
        Me.NameBox.Name = "NameBox"
        Me.NameBox.Size = New System.Drawing.Size(128, 22)
        Me.NameBox.TabIndex = 9
        '
        'DediOnlyCheck
        '
        Me.DediOnlyCheck.AutoSize = True
        Me.DediOnlyCheck.Location = New System.Drawing.Point(144, 104)
        Me.DediOnlyCheck.Name = "DediOnlyCheck"
        Me.DediOnlyCheck.Size = New System.Drawing.Size(105, 17)
        Me.DediOnlyCheck.TabIndex = 1
        Me.DediOnlyCheck.Text = "Dedicated Only"
        Me.DediOnlyCheck.UseVisualStyleBackColor = True
        '
        'PublicOnlyCheck
        '
        Me.PublicOnlyCheck.AutoSize = True
        Me.PublicOnlyCheck.Location = New System.Drawing.Point(8, 104)
        Me.PublicOnlyCheck.Name = "PublicOnlyCheck"
        Me.PublicOnlyCheck.Size = New System.Drawing.Size(84, 17)
        Me.PublicOnlyCheck.TabIndex = 0
        Me.PublicOnlyCheck.Text = "Public Only"
        Me.PublicOnlyCheck.UseVisualStyleBackColor = True
        '
        'CountryCombo
        '
        Me.CountryCombo.FormattingEnabled = True
        Me.CountryCombo.Items.AddRange(New Object() {"Any Country", "AFGHANISTAN  ", "ÅLAND ISLANDS ", "ALBANIA ", "ALGERIA ", "AMERICAN SAMOA ", "ANDORRA ", "ANGOLA ", "ANGUILLA ", "ANTARCTICA ", "ANTIGUA AND BARBUDA ", "ARGENTINA ", "ARMENIA ", "ARUBA ", "AUSTRALIA ", "AUSTRIA ", "AZERBAIJAN ", "BAHAMAS ", "BAHRAIN ", "BANGLADESH ", "BARBADOS ", "BELARUS ", "BELGIUM ", "BELIZE ", "BENIN ", "BERMUDA ", "BHUTAN ", "BOLIVIA", "BOSNIA AND HERZEGOVINA ", "BOTSWANA ", "BOUVET ISLAND ", "BRAZIL ", "BRITISH INDIAN OCEAN TERRITORY ", "BRUNEI DARUSSALAM ", "BULGARIA ", "BURKINA FASO ", "BURUNDI ", "CAMBODIA ", "CAMEROON ", "CANADA ", "CAPE VERDE ", "CAYMAN ISLANDS ", "CENTRAL AFRICAN REPUBLIC ", "CHAD ", "CHILE ", "CHINA ", "CHRISTMAS ISLAND ", "COCOS (KEELING) ISLANDS ", "COLOMBIA ", "COMOROS ", "CONGO ", "CONGO", "COOK ISLANDS ", "COSTA RICA ", "CÔTE D'IVOIRE ", "CROATIA ", "CUBA ", "CYPRUS ", "CZECH REPUBLIC ", "DENMARK ", "DJIBOUTI ", "DOMINICA ", "DOMINICAN REPUBLIC ", "ECUADOR ", "EGYPT ", "EL SALVADOR ", "EQUATORIAL GUINEA ", "ERITREA ", "ESTONIA ", "ETHIOPIA ", "FALKLAND ISLANDS (MALVINAS) ", "FAROE ISLANDS ", "FIJI ", "FINLAND ", "FRANCE ", "FRENCH GUIANA ", "FRENCH POLYNESIA ", "FRENCH SOUTHERN TERRITORIES ", "GABON ", "GAMBIA ", "GEORGIA ", "GERMANY ", "GHANA ", "GIBRALTAR ", "GREECE ", "GREENLAND ", "GRENADA ", "GUADELOUPE ", "GUAM ", "GUATEMALA ", "GUERNSEY ", "GUINEA ", "GUINEA-BISSAU ", "GUYANA ", "HAITI ", "HEARD ISLAND AND MCDONALD ISLANDS ", "HOLY SEE (VATICAN CITY STATE) ", "HONDURAS ", "HONG KONG ", "HUNGARY ", "ICELAND ", "INDIA ", "INDONESIA ", "IRAN, ISLAMIC REPUBLIC OF ", "IRAQ ", "IRELAND ", "ISLE OF MAN ", "ISRAEL ", "ITALY ", "JAMAICA ", "JAPAN ", "JERSEY ", "JORDAN ", "KAZAKHSTAN ", "KENYA ", "KIRIBATI ", "KOREA, DEMOCRATIC PEOPLE'S REPUBLIC OF ", "KOREA, REPUBLIC OF ", "KUWAIT ", "KYRGYZSTAN ", "LAO PEOPLE'S DEMOCRATIC REPUBLIC ", "LATVIA ", "LEBANON ", "LESOTHO ", "LIBERIA ", "LIBYAN ARAB JAMAHIRIYA ", "LIECHTENSTEIN ", "LITHUANIA ", "LUXEMBOURG ", "MACAO ", "MACEDONIA", "MADAGASCAR ", "MALAWI ", "MALAYSIA ", "MALDIVES ", "MALI ", "MALTA ", "MARSHALL ISLANDS ", "MARTINIQUE ", "MAURITANIA ", "MAURITIUS ", "MAYOTTE ", "MEXICO ", "MICRONESIA", "MOLDOVA", "MONACO ", "MONGOLIA ", "MONTENEGRO ", "MONTSERRAT ", "MOROCCO ", "MOZAMBIQUE ", "MYANMAR ", "NAMIBIA ", "NAURU ", "NEPAL ", "NETHERLANDS ", "NETHERLANDS ANTILLES ", "NEW CALEDONIA ", "NEW ZEALAND ", "NICARAGUA ", "NIGER ", "NIGERIA ", "NIUE ", "NORFOLK ISLAND ", "NORTHERN MARIANA ISLANDS ", "NORWAY ", "OMAN ", "PAKISTAN ", "PALAU ", "PALESTINIAN TERRITORY", "PANAMA ", "PAPUA NEW GUINEA ", "PARAGUAY ", "PERU ", "PHILIPPINES ", "PITCAIRN ", "POLAND ", "PORTUGAL ", "PUERTO RICO ", "QATAR ", "RÉUNION ", "ROMANIA ", "RUSSIAN FEDERATION ", "RWANDA ", "SAINT BARTHÉLEMY ", "SAINT HELENA ", "SAINT KITTS AND NEVIS ", "SAINT LUCIA ", "SAINT MARTIN ", "SAINT PIERRE AND MIQUELON ", "SAINT VINCENT AND THE GRENADINES ", "SAMOA ", "SAN MARINO ", "SAO TOME AND PRINCIPE ", "SAUDI ARABIA ", "SENEGAL ", "SERBIA ", "SEYCHELLES ", "SIERRA LEONE ", "SINGAPORE ", "SLOVAKIA ", "SLOVENIA ", "SOLOMON ISLANDS ", "SOMALIA ", "SOUTH AFRICA ", "SOUTH GEORGIA", "SPAIN ", "SRI LANKA ", "SUDAN ", "SURINAME ", "SVALBARD AND JAN MAYEN ", "SWAZILAND ", "SWEDEN ", "SWITZERLAND ", "SYRIAN ARAB REPUBLIC ", "TAIWAN", "TAJIKISTAN ", "TANZANIA", "THAILAND ", "TIMOR-LESTE ", "TOGO ", "TOKELAU ", "TONGA ", "TRINIDAD AND TOBAGO ", "TUNISIA ", "TURKEY ", "TURKMENISTAN ", "TURKS AND CAICOS ISLANDS ", "TUVALU ", "UGANDA ", "UKRAINE ", "UNITED ARAB EMIRATES ", "UNITED KINGDOM ", "UNITED STATES ", "UNITED STATES MINOR OUTLYING ISLANDS ", "URUGUAY ", "UZBEKISTAN ", "VANUATU ", "VENEZUELA", "VIET NAM ", "VIRGIN ISLANDS, BRITISH ", "VIRGIN ISLANDS, U.S. ", "WALLIS AND FUTUNA ", "WESTERN SAHARA ", "YEMEN ", "ZAMBIA ", "ZIMBABWE "})
        Me.CountryCombo.Location = New System.Drawing.Point(144, 72)
        Me.CountryCombo.Name = "CountryCombo"
        Me.CountryCombo.Size = New System.Drawing.Size(128, 21)
        Me.CountryCombo.TabIndex = 8
        Me.CountryCombo.Text = "Any Country"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Platform"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(144, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Location"
        '
        'PlatformCombo
        '
        Me.PlatformCombo.FormattingEnabled = True
        Me.PlatformCombo.Items.AddRange(New Object() {"Any Platform", "Windows", "Linux"})
        Me.PlatformCombo.Location = New System.Drawing.Point(8, 72)
        Me.PlatformCombo.Name = "PlatformCombo"
        Me.PlatformCombo.Size = New System.Drawing.Size(112, 21)
        Me.PlatformCombo.TabIndex = 3
        Me.PlatformCombo.Text = "Any Platform"
        '
        'RemoveFiltersetButton
        '
        Me.RemoveFiltersetButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RemoveFiltersetButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemoveFiltersetButton.Image = CType(resources.GetObject("RemoveFiltersetButton.Image"), System.Drawing.Image)
        Me.RemoveFiltersetButton.Location = New System.Drawing.Point(112, 64)
        Me.RemoveFiltersetButton.Name = "RemoveFiltersetButton"
        Me.RemoveFiltersetButton.Size = New System.Drawing.Size(24, 24)
        Me.RemoveFiltersetButton.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.RemoveFiltersetButton, "Remove Filterset")
        Me.RemoveFiltersetButton.UseVisualStyleBackColor = True
        '
        'HideFullServersCheck
        '
        Me.HideFullServersCheck.AutoSize = True
        Me.HideFullServersCheck.Location = New System.Drawing.Point(8, 16)
        Me.HideFullServersCheck.Name = "HideFullServersCheck"
        Me.HideFullServersCheck.Size = New System.Drawing.Size(111, 17)
        Me.HideFullServersCheck.TabIndex = 2
        Me.HideFullServersCheck.Text = "Hide Full Servers"
        Me.HideFullServersCheck.UseVisualStyleBackColor = True
        '
        'HideWaitingCheck
        '
        Me.HideWaitingCheck.AutoSize = True
        Me.HideWaitingCheck.Location = New System.Drawing.Point(8, 104)
        Me.HideWaitingCheck.Name = "HideWaitingCheck"
        Me.HideWaitingCheck.Size = New System.Drawing.Size(129, 17)
        Me.HideWaitingCheck.TabIndex = 3
        Me.HideWaitingCheck.Text = "Hide Inactive Games"
        Me.HideWaitingCheck.UseVisualStyleBackColor = True
        '
        'HideEmptyServersCheck
        '
        Me.HideEmptyServersCheck.AutoSize = True
        Me.HideEmptyServersCheck.Location = New System.Drawing.Point(8, 40)
        Me.HideEmptyServersCheck.Name = "HideEmptyServersCheck"
        Me.HideEmptyServersCheck.Size = New System.Drawing.Size(123, 17)
        Me.HideEmptyServersCheck.TabIndex = 4
        Me.HideEmptyServersCheck.Text = "Hide Empty Servers"
        Me.HideEmptyServersCheck.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.PlayerCountNumeric)
        Me.GroupBox3.Controls.Add(Me.GreaterThanRadioButton)
        Me.GroupBox3.Controls.Add(Me.LessThanRadioButton)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.HideEmptyServersCheck)
        Me.GroupBox3.Controls.Add(Me.HideFullServersCheck)
        Me.GroupBox3.Location = New System.Drawing.Point(456, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(152, 128)
        Me.GroupBox3.TabIndex = 9
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Players"
        '
        'PlayerCountNumeric
        '
        Me.PlayerCountNumeric.Location = New System.Drawing.Point(104, 96)
        Me.PlayerCountNumeric.Name = "PlayerCountNumeric"
        Me.PlayerCountNumeric.Size = New System.Drawing.Size(40, 22)
        Me.PlayerCountNumeric.TabIndex = 5
        '
        'GreaterThanRadioButton
        '
        Me.GreaterThanRadioButton.AutoSize = True
        Me.GreaterThanRadioButton.Location = New System.Drawing.Point(8, 104)
        Me.GreaterThanRadioButton.Name = "GreaterThanRadioButton"
        Me.GreaterThanRadioButton.Size = New System.Drawing.Size(91, 17)
        Me.GreaterThanRadioButton.TabIndex = 8
        Me.GreaterThanRadioButton.Text = "Greater Than"
        Me.GreaterThanRadioButton.UseVisualStyleBackColor = True
        '
        'LessThanRadioButton
        '
        Me.LessThanRadioButton.AutoSize = True
        Me.LessThanRadioButton.Checked = True
        Me.LessThanRadioButton.Location = New System.Drawing.Point(8, 88)
        Me.LessThanRadioButton.Name = "LessThanRadioButton"
        Me.LessThanRadioButton.Size = New System.Drawing.Size(74, 17)
        Me.LessThanRadioButton.TabIndex = 7
        Me.LessThanRadioButton.TabStop = True
        Me.LessThanRadioButton.Text = "Less Than"
        Me.LessThanRadioButton.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 72)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Player Count"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.HideWaitingCheck)
        Me.GroupBox4.Controls.Add(Me.MapBox)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.MissionBox)
        Me.GroupBox4.Location = New System.Drawing.Point(296, 8)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(152, 128)
        Me.GroupBox4.TabIndex = 10
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Game"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Map"
        '
        'MapBox
        '
        Me.MapBox.Location = New System.Drawing.Point(8, 72)
        Me.MapBox.Name = "MapBox"
        Me.MapBox.Size = New System.Drawing.Size(136, 22)
        Me.MapBox.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Mission"
        '
        'MissionBox
        '
        Me.MissionBox.Location = New System.Drawing.Point(8, 32)
        Me.MissionBox.Name = "MissionBox"
        Me.MissionBox.Size = New System.Drawing.Size(136, 22)
        Me.MissionBox.TabIndex = 0
        '
        'SearchBox
        '
        Me.SearchBox.Location = New System.Drawing.Point(8, 72)
        Me.SearchBox.Name = "SearchBox"
        Me.SearchBox.Size = New System.Drawing.Size(112, 22)
        Me.SearchBox.TabIndex = 11
        '
        'SearchButton
        '
        Me.SearchButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchButton.Location = New System.Drawing.Point(8, 96)
        Me.SearchButton.Name = "SearchButton"
        Me.SearchButton.Size = New System.Drawing.Size(112, 24)
        Me.SearchButton.TabIndex = 12
        Me.SearchButton.Text = "Search"
        Me.SearchButton.UseVisualStyleBackColor = True
        '
        'SearchFieldCombo
        '
        Me.SearchFieldCombo.FormattingEnabled = True
        Me.SearchFieldCombo.Items.AddRange(New Object() {"Any", "Server Name", "Mission", "Map", "Game Type", "Mods", "IP Address", "Version"})
        Me.SearchFieldCombo.Location = New System.Drawing.Point(8, 32)
        Me.SearchFieldCombo.Name = "SearchFieldCombo"
        Me.SearchFieldCombo.Size = New System.Drawing.Size(112, 21)
        Me.SearchFieldCombo.TabIndex = 13
        Me.SearchFieldCombo.Text = "Any"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Field"
        '
        'BackToTopButton
        '
        Me.BackToTopButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BackToTopButton.Image = CType(resources.GetObject("BackToTopButton.Image"), System.Drawing.Image)
        Me.BackToTopButton.Location = New System.Drawing.Point(920, 120)
        Me.BackToTopButton.Name = "BackToTopButton"
        Me.BackToTopButton.Size = New System.Drawing.Size(96, 24)
        Me.BackToTopButton.TabIndex = 15
        Me.BackToTopButton.Text = "Back to Top"
        Me.BackToTopButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BackToTopButton.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.SearchFieldCombo)
        Me.GroupBox5.Controls.Add(Me.SearchBox)
        Me.GroupBox5.Controls.Add(Me.SearchButton)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Location = New System.Drawing.Point(768, 8)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(128, 128)
        Me.GroupBox5.TabIndex = 17
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Search"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Search For:"
        '
        'AddFiltersetButton
        '
        Me.AddFiltersetButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.AddFiltersetButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddFiltersetButton.Image = CType(resources.GetObject("AddFiltersetButton.Image"), System.Drawing.Image)
        Me.AddFiltersetButton.Location = New System.Drawing.Point(112, 16)
        Me.AddFiltersetButton.Name = "AddFiltersetButton"
        Me.AddFiltersetButton.Size = New System.Drawing.Size(24, 24)
        Me.AddFiltersetButton.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.AddFiltersetButton, "Add Filterset")
        Me.AddFiltersetButton.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.SaveFilterSetButton)
        Me.GroupBox6.Controls.Add(Me.FilterSetList)
        Me.GroupBox6.Controls.Add(Me.AddFiltersetButton)
        Me.GroupBox6.Controls.Add(Me.RemoveFiltersetButton)
        Me.GroupBox6.Location = New System.Drawing.Point(616, 8)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(144, 128)
        Me.GroupBox6.TabIndex = 19
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Saved Filters"
        '
        'SaveFilterSetButton
        '
        Me.SaveFilterSetButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SaveFilterSetButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveFilterSetButton.Image = CType(resources.GetObject("SaveFilterSetButton.Image"), System.Drawing.Image)
        Me.SaveFilterSetButton.Location = New System.Drawing.Point(112, 40)
        Me.SaveFilterSetButton.Name = "SaveFilterSetButton"
        Me.SaveFilterSetButton.Size = New System.Drawing.Size(24, 24)
        Me.SaveFilterSetButton.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.SaveFilterSetButton, "Update Selected Filterset")
        Me.SaveFilterSetButton.UseVisualStyleBackColor = True
        '
        'FilterSetList
        '
        Me.FilterSetList.FormattingEnabled = True
        Me.FilterSetList.Location = New System.Drawing.Point(8, 16)
        Me.FilterSetList.Name = "FilterSetList"
        Me.FilterSetList.Size = New System.Drawing.Size(104, 108)
        Me.FilterSetList.TabIndex = 19
        '
        'Multiplayer_Form
        '
        Me.AcceptButton = Me.SearchButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1044, 562)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BackToTopButton)
        Me.Controls.Add(Me.RefreshButton)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.RefreshPingButton)
        Me.Controls.Add(Me.GroupBox3)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MultiplayerForm"
        Me.Text = "Server Browser"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.ServerDataView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ServerListContextMenu.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PlayerCountNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents StatusProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ParseWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents RefreshButton As System.Windows.Forms.Button
    Friend WithEvents StatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents RefreshPingButton As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ServerDataView As System.Windows.Forms.DataGridView
    Friend WithEvents PingWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RemoveFiltersetButton As System.Windows.Forms.Button
    Friend WithEvents HideFullServersCheck As System.Windows.Forms.CheckBox
    Friend WithEvents DediOnlyCheck As System.Windows.Forms.CheckBox
    Friend WithEvents PublicOnlyCheck As System.Windows.Forms.CheckBox
    Friend WithEvents PlatformCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CountryCombo As System.Windows.Forms.ComboBox
    Friend WithEvents HideWaitingCheck As System.Windows.Forms.CheckBox
    Friend WithEvents HideEmptyServersCheck As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents MapBox As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents MissionBox As System.Windows.Forms.TextBox
    Friend WithEvents SearchBox As System.Windows.Forms.TextBox
    Friend WithEvents SearchButton As System.Windows.Forms.Button
    Friend WithEvents SearchFieldCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BackToTopButton As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GreaterThanRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents LessThanRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PlayerCountNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents ServerListContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AddToFavoritesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NameBox As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ViewPlayersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddFiltersetButton As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents FilterSetList As System.Windows.Forms.ListBox
    Friend WithEvents SaveFilterSetButton As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ModsBox As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label

End Class
