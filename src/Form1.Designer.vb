Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Group 1")
        Me.StartButton = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TreeViewContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddGroupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RenameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MoveUpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MoveDownToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExpandAllGroupsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CollapseAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GamePathDialog = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.AddonsCheck = New System.Windows.Forms.CheckBox()
        Me.CPUCheck = New System.Windows.Forms.CheckBox()
        Me.MemCheck = New System.Windows.Forms.CheckBox()
        Me.XPCheck = New System.Windows.Forms.CheckBox()
        Me.SplashCheck = New System.Windows.Forms.CheckBox()
        Me.WindowCheck = New System.Windows.Forms.CheckBox()
        Me.PauseCheck = New System.Windows.Forms.CheckBox()
        Me.WorldCheck = New System.Windows.Forms.CheckBox()
        Me.FilePatchCheck = New System.Windows.Forms.CheckBox()
        Me.ScriptErrorsCheck = New System.Windows.Forms.CheckBox()
        Me.RemoveModDirButton = New System.Windows.Forms.Button()
        Me.AddModDirButton = New System.Windows.Forms.Button()
        Me.OrderDown = New System.Windows.Forms.Button()
        Me.OrderUp = New System.Windows.Forms.Button()
        Me.btnPlayerList = New System.Windows.Forms.Button()
        Me.RemoveFavButton = New System.Windows.Forms.Button()
        Me.EditFavButton = New System.Windows.Forms.Button()
        Me.AddFavButton = New System.Windows.Forms.Button()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ProfileToolBarButton = New System.Windows.Forms.ToolStripButton()
        Me.RefreshToolbarButton = New System.Windows.Forms.ToolStripButton()
        Me.UpdateToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.CreateShortcutToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.HelpToolbarButton = New System.Windows.Forms.ToolStripSplitButton()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ProfileLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ServerModsClearButton = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ModsMissingLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TrayIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.TrayContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ShowHideArmAIILauncherToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.StartArmAIIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProfileManagerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddonDirDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.FavoritesContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GetPlayerListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.AddFavoriteServerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditSelectedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveSelectedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HostGameCheck = New System.Windows.Forms.CheckBox()
        Me.OnlineCheck = New System.Windows.Forms.CheckBox()
        Me.AddAppDialog = New System.Windows.Forms.OpenFileDialog()
        Me.ExtApps = New System.Windows.Forms.TabPage()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.VentTab = New System.Windows.Forms.TabPage()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.VentChanPassBox = New System.Windows.Forms.TextBox()
        Me.VentPathBox = New System.Windows.Forms.TextBox()
        Me.VentServerNameBox = New System.Windows.Forms.TextBox()
        Me.VentPassBox = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.VentServerBox = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.VentPortBox = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.VentChanBox = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.VentPathButton = New System.Windows.Forms.Button()
        Me.TSTab = New System.Windows.Forms.TabPage()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TSPathBox = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TSLoginBox = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TSPassBox = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TSNickBox = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TSServerBox = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TSPortBox = New System.Windows.Forms.TextBox()
        Me.TSChanBox = New System.Windows.Forms.TextBox()
        Me.TSPathButton = New System.Windows.Forms.Button()
        Me.TSChanPassBox = New System.Windows.Forms.TextBox()
        Me.FrapsTab = New System.Windows.Forms.TabPage()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.FrapsPathBox = New System.Windows.Forms.TextBox()
        Me.FrapsSelPath = New System.Windows.Forms.Button()
        Me.Favorites = New System.Windows.Forms.TabPage()
        Me.ServerInfoGroup = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PasswordBox = New System.Windows.Forms.TextBox()
        Me.PortBox = New System.Windows.Forms.TextBox()
        Me.IPBox = New System.Windows.Forms.TextBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.FavoritesList = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ServerBrowserButton = New System.Windows.Forms.Button()
        Me.LaunchOptions = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.DelayBox = New System.Windows.Forms.NumericUpDown()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.GameStartCombo = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.FrapsCheck = New System.Windows.Forms.CheckBox()
        Me.CommsComboBox = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ProfileCombo = New System.Windows.Forms.ComboBox()
        Me.BetaCheck = New System.Windows.Forms.CheckBox()
        Me.ProfileCheck = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.AddParametersBox = New System.Windows.Forms.TextBox()
        Me.WorldCombo = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.CPUCombo = New System.Windows.Forms.ComboBox()
        Me.MemCombo = New System.Windows.Forms.ComboBox()
        Me.BetaGroupBox = New System.Windows.Forms.GroupBox()
        Me.SelBetaPathButton = New System.Windows.Forms.Button()
        Me.BetaPathBox = New System.Windows.Forms.TextBox()
        Me.ExeGroupBox = New System.Windows.Forms.GroupBox()
        Me.GamePathBox = New System.Windows.Forms.TextBox()
        Me.SelGamePathButton = New System.Windows.Forms.Button()
        Me.AddonOptions = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.AddonDirList = New System.Windows.Forms.ListBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.AddonOrderList = New System.Windows.Forms.ListBox()
        Me.AddonsAdv = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.AddonsList = New System.Windows.Forms.ListBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.AddonGroupTree = New System.Windows.Forms.TreeView()
        Me.CommentsGroup = New System.Windows.Forms.GroupBox()
        Me.CommentsBox = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.DisplayTimer = New System.Windows.Forms.Timer(Me.components)
        Me.AddonWatcher = New System.IO.FileSystemWatcher()
        Me.TreeViewContextMenu.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.TrayContextMenu.SuspendLayout()
        Me.FavoritesContextMenu.SuspendLayout()
        Me.ExtApps.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.VentTab.SuspendLayout()
        Me.TSTab.SuspendLayout()
        Me.FrapsTab.SuspendLayout()
        Me.Favorites.SuspendLayout()
        Me.ServerInfoGroup.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.LaunchOptions.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.DelayBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.BetaGroupBox.SuspendLayout()
        Me.ExeGroupBox.SuspendLayout()
        Me.AddonOptions.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.AddonsAdv.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.CommentsGroup.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        CType(Me.AddonWatcher, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StartButton
        '
        Me.StartButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StartButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartButton.Location = New System.Drawing.Point(376, 472)
        Me.StartButton.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.StartButton.Name = "StartButton"
        Me.StartButton.Size = New System.Drawing.Size(88, 48)
        Me.StartButton.TabIndex = 0
        Me.StartButton.Text = "Start ArmA 2"
        Me.StartButton.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "folder.png")
        Me.ImageList1.Images.SetKeyName(1, "bricks.png")
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Location = New System.Drawing.Point(8, 472)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.TextBox1.Size = New System.Drawing.Size(272, 48)
        Me.TextBox1.TabIndex = 2
        Me.TextBox1.WordWrap = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 456)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Parameters"
        '
        'TreeViewContextMenu
        '
        Me.TreeViewContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddGroupToolStripMenuItem, Me.RenameToolStripMenuItem, Me.DeleteToolStripMenuItem, Me.ToolStripSeparator1, Me.MoveUpToolStripMenuItem, Me.MoveDownToolStripMenuItem, Me.ToolStripSeparator4, Me.ExpandAllGroupsToolStripMenuItem, Me.CollapseAllToolStripMenuItem})
        Me.TreeViewContextMenu.Name = "ContextMenuStrip1"
        Me.TreeViewContextMenu.Size = New System.Drawing.Size(139, 170)
        '
        'AddGroupToolStripMenuItem
        '
        Me.AddGroupToolStripMenuItem.Name = "AddGroupToolStripMenuItem"
        Me.AddGroupToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.AddGroupToolStripMenuItem.Text = "Add Group"
        '
        'RenameToolStripMenuItem
        '
        Me.RenameToolStripMenuItem.Name = "RenameToolStripMenuItem"
        Me.RenameToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.RenameToolStripMenuItem.Text = "Rename"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.DeleteToolStripMenuItem.Text = "Remove"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(135, 6)
        '
        'MoveUpToolStripMenuItem
        '
        Me.MoveUpToolStripMenuItem.Name = "MoveUpToolStripMenuItem"
        Me.MoveUpToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.MoveUpToolStripMenuItem.Text = "Move Up"
        '
        'MoveDownToolStripMenuItem
        '
        Me.MoveDownToolStripMenuItem.Name = "MoveDownToolStripMenuItem"
        Me.MoveDownToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.MoveDownToolStripMenuItem.Text = "Move Down"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(135, 6)
        '
        'ExpandAllGroupsToolStripMenuItem
        '
        Me.ExpandAllGroupsToolStripMenuItem.Name = "ExpandAllGroupsToolStripMenuItem"
        Me.ExpandAllGroupsToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.ExpandAllGroupsToolStripMenuItem.Text = "Expand All"
        '
        'CollapseAllToolStripMenuItem
        '
        Me.CollapseAllToolStripMenuItem.Name = "CollapseAllToolStripMenuItem"
        Me.CollapseAllToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.CollapseAllToolStripMenuItem.Text = "Collapse All"
        '
        'GamePathDialog
        '
        Me.GamePathDialog.FileName = "arma2.exe"
        Me.GamePathDialog.Filter = "Executable|*.exe"
        Me.GamePathDialog.Title = "Select Game Path"
        '
        'AddonsCheck
        '
        Me.AddonsCheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AddonsCheck.AutoSize = True
        Me.AddonsCheck.Location = New System.Drawing.Point(288, 472)
        Me.AddonsCheck.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.AddonsCheck.Name = "AddonsCheck"
        Me.AddonsCheck.Size = New System.Drawing.Size(89, 17)
        Me.AddonsCheck.TabIndex = 16
        Me.AddonsCheck.Text = "Load Addons"
        Me.ToolTip1.SetToolTip(Me.AddonsCheck, "Load Selected Addons")
        Me.AddonsCheck.UseVisualStyleBackColor = True
        '
        'CPUCheck
        '
        Me.CPUCheck.AutoSize = True
        Me.CPUCheck.Location = New System.Drawing.Point(8, 71)
        Me.CPUCheck.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.CPUCheck.Name = "CPUCheck"
        Me.CPUCheck.Size = New System.Drawing.Size(88, 17)
        Me.CPUCheck.TabIndex = 8
        Me.CPUCheck.Text = "CPU Count ="
        Me.ToolTip1.SetToolTip(Me.CPUCheck, "Limit number of CPUs/cores available")
        Me.CPUCheck.UseVisualStyleBackColor = True
        '
        'MemCheck
        '
        Me.MemCheck.AutoSize = True
        Me.MemCheck.Location = New System.Drawing.Point(8, 47)
        Me.MemCheck.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.MemCheck.Name = "MemCheck"
        Me.MemCheck.Size = New System.Drawing.Size(95, 17)
        Me.MemCheck.TabIndex = 7
        Me.MemCheck.Text = "Max Memory ="
        Me.ToolTip1.SetToolTip(Me.MemCheck, "Limit memory allocation (in MB)")
        Me.MemCheck.UseVisualStyleBackColor = True
        '
        'XPCheck
        '
        Me.XPCheck.AutoSize = True
        Me.XPCheck.Location = New System.Drawing.Point(8, 24)
        Me.XPCheck.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.XPCheck.Name = "XPCheck"
        Me.XPCheck.Size = New System.Drawing.Size(131, 17)
        Me.XPCheck.TabIndex = 5
        Me.XPCheck.Text = "XP Compatibility Mode"
        Me.ToolTip1.SetToolTip(Me.XPCheck, "To enable multi-GPU support for Vista/Win7")
        Me.XPCheck.UseVisualStyleBackColor = True
        '
        'SplashCheck
        '
        Me.SplashCheck.AutoSize = True
        Me.SplashCheck.Location = New System.Drawing.Point(8, 71)
        Me.SplashCheck.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.SplashCheck.Name = "SplashCheck"
        Me.SplashCheck.Size = New System.Drawing.Size(112, 17)
        Me.SplashCheck.TabIndex = 3
        Me.SplashCheck.Text = "No Splash Screen"
        Me.ToolTip1.SetToolTip(Me.SplashCheck, "Disables intro and splash screens. ")
        Me.SplashCheck.UseVisualStyleBackColor = True
        '
        'WindowCheck
        '
        Me.WindowCheck.AutoSize = True
        Me.WindowCheck.Location = New System.Drawing.Point(8, 95)
        Me.WindowCheck.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.WindowCheck.Name = "WindowCheck"
        Me.WindowCheck.Size = New System.Drawing.Size(95, 17)
        Me.WindowCheck.TabIndex = 4
        Me.WindowCheck.Text = "Window Mode"
        Me.ToolTip1.SetToolTip(Me.WindowCheck, "Displays ArmA 2 windowed instead of full screen.")
        Me.WindowCheck.UseVisualStyleBackColor = True
        '
        'PauseCheck
        '
        Me.PauseCheck.AutoSize = True
        Me.PauseCheck.Location = New System.Drawing.Point(8, 121)
        Me.PauseCheck.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.PauseCheck.Name = "PauseCheck"
        Me.PauseCheck.Size = New System.Drawing.Size(73, 17)
        Me.PauseCheck.TabIndex = 6
        Me.PauseCheck.Text = "No Pause"
        Me.ToolTip1.SetToolTip(Me.PauseCheck, "Allow the game running even when its window does not have focus. ")
        Me.PauseCheck.UseVisualStyleBackColor = True
        '
        'WorldCheck
        '
        Me.WorldCheck.AutoSize = True
        Me.WorldCheck.Location = New System.Drawing.Point(8, 168)
        Me.WorldCheck.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.WorldCheck.Name = "WorldCheck"
        Me.WorldCheck.Size = New System.Drawing.Size(94, 17)
        Me.WorldCheck.TabIndex = 13
        Me.WorldCheck.Text = "Default World:"
        Me.ToolTip1.SetToolTip(Me.WorldCheck, "Select a world loaded by default.")
        Me.WorldCheck.UseVisualStyleBackColor = True
        '
        'FilePatchCheck
        '
        Me.FilePatchCheck.AutoSize = True
        Me.FilePatchCheck.Location = New System.Drawing.Point(8, 144)
        Me.FilePatchCheck.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.FilePatchCheck.Name = "FilePatchCheck"
        Me.FilePatchCheck.Size = New System.Drawing.Size(104, 17)
        Me.FilePatchCheck.TabIndex = 14
        Me.FilePatchCheck.Text = "No File Patching"
        Me.ToolTip1.SetToolTip(Me.FilePatchCheck, "Ensures that only PBOs are loaded and NO unpacked data.")
        Me.FilePatchCheck.UseVisualStyleBackColor = True
        '
        'ScriptErrorsCheck
        '
        Me.ScriptErrorsCheck.AutoSize = True
        Me.ScriptErrorsCheck.Location = New System.Drawing.Point(8, 192)
        Me.ScriptErrorsCheck.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.ScriptErrorsCheck.Name = "ScriptErrorsCheck"
        Me.ScriptErrorsCheck.Size = New System.Drawing.Size(113, 17)
        Me.ScriptErrorsCheck.TabIndex = 16
        Me.ScriptErrorsCheck.Text = "Show Script Errors"
        Me.ToolTip1.SetToolTip(Me.ScriptErrorsCheck, "Show errors in scripts on-screen. ")
        Me.ScriptErrorsCheck.UseVisualStyleBackColor = True
        '
        'RemoveModDirButton
        '
        Me.RemoveModDirButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RemoveModDirButton.BackgroundImage = CType(resources.GetObject("RemoveModDirButton.BackgroundImage"), System.Drawing.Image)
        Me.RemoveModDirButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.RemoveModDirButton.Location = New System.Drawing.Point(408, 40)
        Me.RemoveModDirButton.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.RemoveModDirButton.Name = "RemoveModDirButton"
        Me.RemoveModDirButton.Size = New System.Drawing.Size(24, 25)
        Me.RemoveModDirButton.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.RemoveModDirButton, "Decrease Priority")
        Me.RemoveModDirButton.UseVisualStyleBackColor = True
        '
        'AddModDirButton
        '
        Me.AddModDirButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AddModDirButton.BackgroundImage = CType(resources.GetObject("AddModDirButton.BackgroundImage"), System.Drawing.Image)
        Me.AddModDirButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.AddModDirButton.Location = New System.Drawing.Point(408, 16)
        Me.AddModDirButton.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.AddModDirButton.Name = "AddModDirButton"
        Me.AddModDirButton.Size = New System.Drawing.Size(24, 24)
        Me.AddModDirButton.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.AddModDirButton, "Increase Priority")
        Me.AddModDirButton.UseVisualStyleBackColor = True
        '
        'OrderDown
        '
        Me.OrderDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OrderDown.BackgroundImage = CType(resources.GetObject("OrderDown.BackgroundImage"), System.Drawing.Image)
        Me.OrderDown.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.OrderDown.Location = New System.Drawing.Point(408, 48)
        Me.OrderDown.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.OrderDown.Name = "OrderDown"
        Me.OrderDown.Size = New System.Drawing.Size(24, 32)
        Me.OrderDown.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.OrderDown, "Decrease Priority")
        Me.OrderDown.UseVisualStyleBackColor = True
        '
        'OrderUp
        '
        Me.OrderUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OrderUp.BackgroundImage = CType(resources.GetObject("OrderUp.BackgroundImage"), System.Drawing.Image)
        Me.OrderUp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.OrderUp.Location = New System.Drawing.Point(408, 16)
        Me.OrderUp.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.OrderUp.Name = "OrderUp"
        Me.OrderUp.Size = New System.Drawing.Size(24, 32)
        Me.OrderUp.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.OrderUp, "Increase Priority")
        Me.OrderUp.UseVisualStyleBackColor = True
        '
        'btnPlayerList
        '
        Me.btnPlayerList.BackgroundImage = CType(resources.GetObject("btnPlayerList.BackgroundImage"), System.Drawing.Image)
        Me.btnPlayerList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPlayerList.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlayerList.Location = New System.Drawing.Point(80, 16)
        Me.btnPlayerList.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnPlayerList.Name = "btnPlayerList"
        Me.btnPlayerList.Size = New System.Drawing.Size(24, 24)
        Me.btnPlayerList.TabIndex = 7
        Me.btnPlayerList.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnPlayerList, "Get Player List")
        Me.btnPlayerList.UseVisualStyleBackColor = True
        '
        'RemoveFavButton
        '
        Me.RemoveFavButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemoveFavButton.Image = CType(resources.GetObject("RemoveFavButton.Image"), System.Drawing.Image)
        Me.RemoveFavButton.Location = New System.Drawing.Point(56, 16)
        Me.RemoveFavButton.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.RemoveFavButton.Name = "RemoveFavButton"
        Me.RemoveFavButton.Size = New System.Drawing.Size(24, 24)
        Me.RemoveFavButton.TabIndex = 5
        Me.RemoveFavButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.RemoveFavButton, "Remove")
        Me.RemoveFavButton.UseVisualStyleBackColor = True
        '
        'EditFavButton
        '
        Me.EditFavButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditFavButton.Image = CType(resources.GetObject("EditFavButton.Image"), System.Drawing.Image)
        Me.EditFavButton.Location = New System.Drawing.Point(32, 16)
        Me.EditFavButton.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.EditFavButton.Name = "EditFavButton"
        Me.EditFavButton.Size = New System.Drawing.Size(24, 24)
        Me.EditFavButton.TabIndex = 6
        Me.EditFavButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.EditFavButton, "Edit")
        Me.EditFavButton.UseVisualStyleBackColor = True
        '
        'AddFavButton
        '
        Me.AddFavButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddFavButton.Image = CType(resources.GetObject("AddFavButton.Image"), System.Drawing.Image)
        Me.AddFavButton.Location = New System.Drawing.Point(8, 16)
        Me.AddFavButton.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.AddFavButton.Name = "AddFavButton"
        Me.AddFavButton.Size = New System.Drawing.Size(24, 24)
        Me.AddFavButton.TabIndex = 4
        Me.AddFavButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.AddFavButton, "Add")
        Me.AddFavButton.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProfileToolBarButton, Me.RefreshToolbarButton, Me.UpdateToolStripButton, Me.CreateShortcutToolStripButton, Me.HelpToolbarButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(478, 25)
        Me.ToolStrip1.TabIndex = 18
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ProfileToolBarButton
        '
        Me.ProfileToolBarButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProfileToolBarButton.Image = CType(resources.GetObject("ProfileToolBarButton.Image"), System.Drawing.Image)
        Me.ProfileToolBarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ProfileToolBarButton.Name = "ProfileToolBarButton"
        Me.ProfileToolBarButton.Size = New System.Drawing.Size(66, 22)
        Me.ProfileToolBarButton.Text = "Profiles"
        Me.ProfileToolBarButton.ToolTipText = "Manage Profiles"
        '
        'RefreshToolbarButton
        '
        Me.RefreshToolbarButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RefreshToolbarButton.Image = CType(resources.GetObject("RefreshToolbarButton.Image"), System.Drawing.Image)
        Me.RefreshToolbarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RefreshToolbarButton.Name = "RefreshToolbarButton"
        Me.RefreshToolbarButton.Size = New System.Drawing.Size(66, 22)
        Me.RefreshToolbarButton.Text = "Refresh"
        Me.RefreshToolbarButton.ToolTipText = "Refresh Data (Detects newly installed addons)"
        '
        'UpdateToolStripButton
        '
        Me.UpdateToolStripButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UpdateToolStripButton.Image = CType(resources.GetObject("UpdateToolStripButton.Image"), System.Drawing.Image)
        Me.UpdateToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.UpdateToolStripButton.Name = "UpdateToolStripButton"
        Me.UpdateToolStripButton.Size = New System.Drawing.Size(122, 22)
        Me.UpdateToolStripButton.Text = "Check for Updates"
        '
        'CreateShortcutToolStripButton
        '
        Me.CreateShortcutToolStripButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreateShortcutToolStripButton.Image = CType(resources.GetObject("CreateShortcutToolStripButton.Image"), System.Drawing.Image)
        Me.CreateShortcutToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CreateShortcutToolStripButton.Name = "CreateShortcutToolStripButton"
        Me.CreateShortcutToolStripButton.Size = New System.Drawing.Size(107, 22)
        Me.CreateShortcutToolStripButton.Text = "Create Shortcut"
        '
        'HelpToolbarButton
        '
        Me.HelpToolbarButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.HelpToolbarButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpToolbarButton.Image = CType(resources.GetObject("HelpToolbarButton.Image"), System.Drawing.Image)
        Me.HelpToolbarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolbarButton.Name = "HelpToolbarButton"
        Me.HelpToolbarButton.Size = New System.Drawing.Size(63, 22)
        Me.HelpToolbarButton.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ProfileLabel, Me.ServerModsClearButton, Me.ModsMissingLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 530)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(478, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 19
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(44, 17)
        Me.ToolStripStatusLabel1.Text = "Profile:"
        '
        'ProfileLabel
        '
        Me.ProfileLabel.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProfileLabel.Name = "ProfileLabel"
        Me.ProfileLabel.Size = New System.Drawing.Size(46, 17)
        Me.ProfileLabel.Text = "Default"
        '
        'ServerModsClearButton
        '
        Me.ServerModsClearButton.BackColor = System.Drawing.Color.OliveDrab
        Me.ServerModsClearButton.ForeColor = System.Drawing.SystemColors.Control
        Me.ServerModsClearButton.Name = "ServerModsClearButton"
        Me.ServerModsClearButton.Size = New System.Drawing.Size(125, 17)
        Me.ServerModsClearButton.Text = "Server Mods Activated"
        Me.ServerModsClearButton.Visible = False
        '
        'ModsMissingLabel
        '
        Me.ModsMissingLabel.BackColor = System.Drawing.Color.Red
        Me.ModsMissingLabel.ForeColor = System.Drawing.SystemColors.Control
        Me.ModsMissingLabel.Name = "ModsMissingLabel"
        Me.ModsMissingLabel.Size = New System.Drawing.Size(114, 17)
        Me.ModsMissingLabel.Text = "Some Mods Missing"
        Me.ModsMissingLabel.Visible = False
        '
        'TrayIcon
        '
        Me.TrayIcon.ContextMenuStrip = Me.TrayContextMenu
        Me.TrayIcon.Icon = CType(resources.GetObject("TrayIcon.Icon"), System.Drawing.Icon)
        Me.TrayIcon.Text = "ArmA II Launcher"
        Me.TrayIcon.Visible = True
        '
        'TrayContextMenu
        '
        Me.TrayContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowHideArmAIILauncherToolStripMenuItem, Me.ToolStripSeparator3, Me.StartArmAIIToolStripMenuItem, Me.ProfileManagerToolStripMenuItem})
        Me.TrayContextMenu.Name = "TrayContextMenu"
        Me.TrayContextMenu.Size = New System.Drawing.Size(229, 76)
        '
        'ShowHideArmAIILauncherToolStripMenuItem
        '
        Me.ShowHideArmAIILauncherToolStripMenuItem.Name = "ShowHideArmAIILauncherToolStripMenuItem"
        Me.ShowHideArmAIILauncherToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.ShowHideArmAIILauncherToolStripMenuItem.Text = "Show/Hide ArmA II Launcher"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(225, 6)
        '
        'StartArmAIIToolStripMenuItem
        '
        Me.StartArmAIIToolStripMenuItem.Name = "StartArmAIIToolStripMenuItem"
        Me.StartArmAIIToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.StartArmAIIToolStripMenuItem.Text = "Start ArmA II"
        '
        'ProfileManagerToolStripMenuItem
        '
        Me.ProfileManagerToolStripMenuItem.Name = "ProfileManagerToolStripMenuItem"
        Me.ProfileManagerToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.ProfileManagerToolStripMenuItem.Text = "Profile Manager"
        '
        'FavoritesContextMenu
        '
        Me.FavoritesContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GetPlayerListToolStripMenuItem, Me.ToolStripSeparator5, Me.AddFavoriteServerToolStripMenuItem, Me.EditSelectedToolStripMenuItem, Me.RemoveSelectedToolStripMenuItem})
        Me.FavoritesContextMenu.Name = "FavoritesContextMenu"
        Me.FavoritesContextMenu.Size = New System.Drawing.Size(177, 98)
        '
        'GetPlayerListToolStripMenuItem
        '
        Me.GetPlayerListToolStripMenuItem.Name = "GetPlayerListToolStripMenuItem"
        Me.GetPlayerListToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.GetPlayerListToolStripMenuItem.Text = "Get Player List"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(173, 6)
        '
        'AddFavoriteServerToolStripMenuItem
        '
        Me.AddFavoriteServerToolStripMenuItem.Name = "AddFavoriteServerToolStripMenuItem"
        Me.AddFavoriteServerToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.AddFavoriteServerToolStripMenuItem.Text = "Add Favorite Server"
        '
        'EditSelectedToolStripMenuItem
        '
        Me.EditSelectedToolStripMenuItem.Name = "EditSelectedToolStripMenuItem"
        Me.EditSelectedToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.EditSelectedToolStripMenuItem.Text = "Edit Selected"
        '
        'RemoveSelectedToolStripMenuItem
        '
        Me.RemoveSelectedToolStripMenuItem.Name = "RemoveSelectedToolStripMenuItem"
        Me.RemoveSelectedToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.RemoveSelectedToolStripMenuItem.Text = "Remove Selected"
        '
        'HostGameCheck
        '
        Me.HostGameCheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HostGameCheck.AutoSize = True
        Me.HostGameCheck.Location = New System.Drawing.Point(288, 504)
        Me.HostGameCheck.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.HostGameCheck.Name = "HostGameCheck"
        Me.HostGameCheck.Size = New System.Drawing.Size(79, 17)
        Me.HostGameCheck.TabIndex = 4
        Me.HostGameCheck.Text = "Host Game"
        Me.HostGameCheck.UseVisualStyleBackColor = True
        '
        'OnlineCheck
        '
        Me.OnlineCheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OnlineCheck.AutoSize = True
        Me.OnlineCheck.Location = New System.Drawing.Point(288, 488)
        Me.OnlineCheck.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.OnlineCheck.Name = "OnlineCheck"
        Me.OnlineCheck.Size = New System.Drawing.Size(79, 17)
        Me.OnlineCheck.TabIndex = 3
        Me.OnlineCheck.Text = "Play Online"
        Me.OnlineCheck.UseVisualStyleBackColor = True
        '
        'AddAppDialog
        '
        Me.AddAppDialog.Filter = "Executable|*.exe"
        '
        'ExtApps
        '
        Me.ExtApps.Controls.Add(Me.TabControl2)
        Me.ExtApps.Location = New System.Drawing.Point(4, 22)
        Me.ExtApps.Name = "ExtApps"
        Me.ExtApps.Padding = New System.Windows.Forms.Padding(3)
        Me.ExtApps.Size = New System.Drawing.Size(456, 390)
        Me.ExtApps.TabIndex = 4
        Me.ExtApps.Text = "External Apps"
        Me.ExtApps.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.VentTab)
        Me.TabControl2.Controls.Add(Me.TSTab)
        Me.TabControl2.Controls.Add(Me.FrapsTab)
        Me.TabControl2.Location = New System.Drawing.Point(8, 8)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(440, 232)
        Me.TabControl2.TabIndex = 2
        '
        'VentTab
        '
        Me.VentTab.Controls.Add(Me.Label22)
        Me.VentTab.Controls.Add(Me.Label21)
        Me.VentTab.Controls.Add(Me.Label7)
        Me.VentTab.Controls.Add(Me.VentChanPassBox)
        Me.VentTab.Controls.Add(Me.VentPathBox)
        Me.VentTab.Controls.Add(Me.VentServerNameBox)
        Me.VentTab.Controls.Add(Me.VentPassBox)
        Me.VentTab.Controls.Add(Me.Label8)
        Me.VentTab.Controls.Add(Me.VentServerBox)
        Me.VentTab.Controls.Add(Me.Label11)
        Me.VentTab.Controls.Add(Me.VentPortBox)
        Me.VentTab.Controls.Add(Me.Label10)
        Me.VentTab.Controls.Add(Me.VentChanBox)
        Me.VentTab.Controls.Add(Me.Label9)
        Me.VentTab.Controls.Add(Me.VentPathButton)
        Me.VentTab.Location = New System.Drawing.Point(4, 22)
        Me.VentTab.Name = "VentTab"
        Me.VentTab.Padding = New System.Windows.Forms.Padding(3)
        Me.VentTab.Size = New System.Drawing.Size(432, 206)
        Me.VentTab.TabIndex = 0
        Me.VentTab.Text = "Ventrilo"
        Me.VentTab.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(8, 72)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(94, 13)
        Me.Label22.TabIndex = 103
        Me.Label22.Text = "Server Description"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(264, 160)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(95, 13)
        Me.Label21.TabIndex = 102
        Me.Label21.Text = "Channel Password"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Executable Location"
        '
        'VentChanPassBox
        '
        Me.VentChanPassBox.Location = New System.Drawing.Point(264, 176)
        Me.VentChanPassBox.Name = "VentChanPassBox"
        Me.VentChanPassBox.Size = New System.Drawing.Size(120, 20)
        Me.VentChanPassBox.TabIndex = 101
        '
        'VentPathBox
        '
        Me.VentPathBox.Location = New System.Drawing.Point(8, 32)
        Me.VentPathBox.Name = "VentPathBox"
        Me.VentPathBox.Size = New System.Drawing.Size(328, 20)
        Me.VentPathBox.TabIndex = 100
        '
        'VentServerNameBox
        '
        Me.VentServerNameBox.Location = New System.Drawing.Point(8, 88)
        Me.VentServerNameBox.Name = "VentServerNameBox"
        Me.VentServerNameBox.Size = New System.Drawing.Size(248, 20)
        Me.VentServerNameBox.TabIndex = 0
        '
        'VentPassBox
        '
        Me.VentPassBox.Location = New System.Drawing.Point(264, 88)
        Me.VentPassBox.Name = "VentPassBox"
        Me.VentPassBox.Size = New System.Drawing.Size(120, 20)
        Me.VentPassBox.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 112)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 13)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Address/IP"
        '
        'VentServerBox
        '
        Me.VentServerBox.Location = New System.Drawing.Point(8, 128)
        Me.VentServerBox.Name = "VentServerBox"
        Me.VentServerBox.Size = New System.Drawing.Size(160, 20)
        Me.VentServerBox.TabIndex = 2
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(8, 160)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(83, 13)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Default Channel"
        '
        'VentPortBox
        '
        Me.VentPortBox.Location = New System.Drawing.Point(176, 128)
        Me.VentPortBox.Name = "VentPortBox"
        Me.VentPortBox.Size = New System.Drawing.Size(80, 20)
        Me.VentPortBox.TabIndex = 3
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(264, 72)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 13)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Password"
        '
        'VentChanBox
        '
        Me.VentChanBox.Location = New System.Drawing.Point(8, 176)
        Me.VentChanBox.Name = "VentChanBox"
        Me.VentChanBox.Size = New System.Drawing.Size(248, 20)
        Me.VentChanBox.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(176, 112)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(26, 13)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Port"
        '
        'VentPathButton
        '
        Me.VentPathButton.Location = New System.Drawing.Point(344, 32)
        Me.VentPathButton.Name = "VentPathButton"
        Me.VentPathButton.Size = New System.Drawing.Size(80, 23)
        Me.VentPathButton.TabIndex = 5
        Me.VentPathButton.Text = "Select Path"
        Me.VentPathButton.UseVisualStyleBackColor = True
        '
        'TSTab
        '
        Me.TSTab.Controls.Add(Me.Label19)
        Me.TSTab.Controls.Add(Me.Label12)
        Me.TSTab.Controls.Add(Me.Label18)
        Me.TSTab.Controls.Add(Me.TSPathBox)
        Me.TSTab.Controls.Add(Me.Label17)
        Me.TSTab.Controls.Add(Me.TSLoginBox)
        Me.TSTab.Controls.Add(Me.Label16)
        Me.TSTab.Controls.Add(Me.TSPassBox)
        Me.TSTab.Controls.Add(Me.Label15)
        Me.TSTab.Controls.Add(Me.TSNickBox)
        Me.TSTab.Controls.Add(Me.Label14)
        Me.TSTab.Controls.Add(Me.TSServerBox)
        Me.TSTab.Controls.Add(Me.Label13)
        Me.TSTab.Controls.Add(Me.TSPortBox)
        Me.TSTab.Controls.Add(Me.TSChanBox)
        Me.TSTab.Controls.Add(Me.TSPathButton)
        Me.TSTab.Controls.Add(Me.TSChanPassBox)
        Me.TSTab.Location = New System.Drawing.Point(4, 22)
        Me.TSTab.Name = "TSTab"
        Me.TSTab.Padding = New System.Windows.Forms.Padding(3)
        Me.TSTab.Size = New System.Drawing.Size(432, 206)
        Me.TSTab.TabIndex = 1
        Me.TSTab.Text = "TeamSpeak"
        Me.TSTab.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(288, 160)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(95, 13)
        Me.Label19.TabIndex = 19
        Me.Label19.Text = "Channel Password"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(8, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(104, 13)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "Executable Location"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(8, 160)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(83, 13)
        Me.Label18.TabIndex = 18
        Me.Label18.Text = "Default Channel"
        '
        'TSPathBox
        '
        Me.TSPathBox.Location = New System.Drawing.Point(8, 32)
        Me.TSPathBox.Name = "TSPathBox"
        Me.TSPathBox.Size = New System.Drawing.Size(328, 20)
        Me.TSPathBox.TabIndex = 5
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(160, 112)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(26, 13)
        Me.Label17.TabIndex = 17
        Me.Label17.Text = "Port"
        '
        'TSLoginBox
        '
        Me.TSLoginBox.Location = New System.Drawing.Point(8, 88)
        Me.TSLoginBox.Name = "TSLoginBox"
        Me.TSLoginBox.Size = New System.Drawing.Size(144, 20)
        Me.TSLoginBox.TabIndex = 6
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(8, 112)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(60, 13)
        Me.Label16.TabIndex = 16
        Me.Label16.Text = "Address/IP"
        '
        'TSPassBox
        '
        Me.TSPassBox.Location = New System.Drawing.Point(160, 88)
        Me.TSPassBox.Name = "TSPassBox"
        Me.TSPassBox.Size = New System.Drawing.Size(120, 20)
        Me.TSPassBox.TabIndex = 7
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(288, 72)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(55, 13)
        Me.Label15.TabIndex = 15
        Me.Label15.Text = "Nickname"
        '
        'TSNickBox
        '
        Me.TSNickBox.Location = New System.Drawing.Point(288, 88)
        Me.TSNickBox.Name = "TSNickBox"
        Me.TSNickBox.Size = New System.Drawing.Size(128, 20)
        Me.TSNickBox.TabIndex = 8
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(160, 72)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(53, 13)
        Me.Label14.TabIndex = 15
        Me.Label14.Text = "Password"
        '
        'TSServerBox
        '
        Me.TSServerBox.Location = New System.Drawing.Point(8, 128)
        Me.TSServerBox.Name = "TSServerBox"
        Me.TSServerBox.Size = New System.Drawing.Size(144, 20)
        Me.TSServerBox.TabIndex = 9
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 72)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(64, 13)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "Login Name"
        '
        'TSPortBox
        '
        Me.TSPortBox.Location = New System.Drawing.Point(160, 128)
        Me.TSPortBox.Name = "TSPortBox"
        Me.TSPortBox.Size = New System.Drawing.Size(56, 20)
        Me.TSPortBox.TabIndex = 10
        '
        'TSChanBox
        '
        Me.TSChanBox.Location = New System.Drawing.Point(8, 176)
        Me.TSChanBox.Name = "TSChanBox"
        Me.TSChanBox.Size = New System.Drawing.Size(272, 20)
        Me.TSChanBox.TabIndex = 11
        '
        'TSPathButton
        '
        Me.TSPathButton.Location = New System.Drawing.Point(344, 32)
        Me.TSPathButton.Name = "TSPathButton"
        Me.TSPathButton.Size = New System.Drawing.Size(80, 23)
        Me.TSPathButton.TabIndex = 13
        Me.TSPathButton.Text = "Select Path"
        Me.TSPathButton.UseVisualStyleBackColor = True
        '
        'TSChanPassBox
        '
        Me.TSChanPassBox.Location = New System.Drawing.Point(288, 176)
        Me.TSChanPassBox.Name = "TSChanPassBox"
        Me.TSChanPassBox.Size = New System.Drawing.Size(128, 20)
        Me.TSChanPassBox.TabIndex = 12
        '
        'FrapsTab
        '
        Me.FrapsTab.Controls.Add(Me.Label23)
        Me.FrapsTab.Controls.Add(Me.FrapsPathBox)
        Me.FrapsTab.Controls.Add(Me.FrapsSelPath)
        Me.FrapsTab.Location = New System.Drawing.Point(4, 22)
        Me.FrapsTab.Name = "FrapsTab"
        Me.FrapsTab.Size = New System.Drawing.Size(432, 206)
        Me.FrapsTab.TabIndex = 2
        Me.FrapsTab.Text = "FRAPS"
        Me.FrapsTab.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(8, 16)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(104, 13)
        Me.Label23.TabIndex = 15
        Me.Label23.Text = "Executable Location"
        '
        'FrapsPathBox
        '
        Me.FrapsPathBox.Location = New System.Drawing.Point(8, 32)
        Me.FrapsPathBox.Name = "FrapsPathBox"
        Me.FrapsPathBox.Size = New System.Drawing.Size(328, 20)
        Me.FrapsPathBox.TabIndex = 14
        '
        'FrapsSelPath
        '
        Me.FrapsSelPath.Location = New System.Drawing.Point(344, 32)
        Me.FrapsSelPath.Name = "FrapsSelPath"
        Me.FrapsSelPath.Size = New System.Drawing.Size(80, 23)
        Me.FrapsSelPath.TabIndex = 16
        Me.FrapsSelPath.Text = "Select Path"
        Me.FrapsSelPath.UseVisualStyleBackColor = True
        '
        'Favorites
        '
        Me.Favorites.Controls.Add(Me.ServerInfoGroup)
        Me.Favorites.Controls.Add(Me.GroupBox9)
        Me.Favorites.Controls.Add(Me.ServerBrowserButton)
        Me.Favorites.Location = New System.Drawing.Point(4, 22)
        Me.Favorites.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Favorites.Name = "Favorites"
        Me.Favorites.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Favorites.Size = New System.Drawing.Size(456, 390)
        Me.Favorites.TabIndex = 3
        Me.Favorites.Text = "Online"
        Me.Favorites.UseVisualStyleBackColor = True
        '
        'ServerInfoGroup
        '
        Me.ServerInfoGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ServerInfoGroup.Controls.Add(Me.Label6)
        Me.ServerInfoGroup.Controls.Add(Me.Label5)
        Me.ServerInfoGroup.Controls.Add(Me.Label4)
        Me.ServerInfoGroup.Controls.Add(Me.PasswordBox)
        Me.ServerInfoGroup.Controls.Add(Me.PortBox)
        Me.ServerInfoGroup.Controls.Add(Me.IPBox)
        Me.ServerInfoGroup.Location = New System.Drawing.Point(8, 319)
        Me.ServerInfoGroup.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.ServerInfoGroup.Name = "ServerInfoGroup"
        Me.ServerInfoGroup.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.ServerInfoGroup.Size = New System.Drawing.Size(320, 64)
        Me.ServerInfoGroup.TabIndex = 2
        Me.ServerInfoGroup.TabStop = False
        Me.ServerInfoGroup.Text = "Server Info"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(208, 16)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Password"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(136, 16)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(26, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Port"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 16)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "IP Address"
        '
        'PasswordBox
        '
        Me.PasswordBox.Location = New System.Drawing.Point(208, 32)
        Me.PasswordBox.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.PasswordBox.Name = "PasswordBox"
        Me.PasswordBox.Size = New System.Drawing.Size(100, 20)
        Me.PasswordBox.TabIndex = 2
        '
        'PortBox
        '
        Me.PortBox.Location = New System.Drawing.Point(136, 32)
        Me.PortBox.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.PortBox.Name = "PortBox"
        Me.PortBox.Size = New System.Drawing.Size(64, 20)
        Me.PortBox.TabIndex = 1
        '
        'IPBox
        '
        Me.IPBox.Location = New System.Drawing.Point(8, 32)
        Me.IPBox.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.IPBox.Name = "IPBox"
        Me.IPBox.Size = New System.Drawing.Size(120, 20)
        Me.IPBox.TabIndex = 0
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.Controls.Add(Me.btnPlayerList)
        Me.GroupBox9.Controls.Add(Me.FavoritesList)
        Me.GroupBox9.Controls.Add(Me.RemoveFavButton)
        Me.GroupBox9.Controls.Add(Me.EditFavButton)
        Me.GroupBox9.Controls.Add(Me.AddFavButton)
        Me.GroupBox9.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox9.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox9.Size = New System.Drawing.Size(440, 304)
        Me.GroupBox9.TabIndex = 0
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Favorite Servers"
        '
        'FavoritesList
        '
        Me.FavoritesList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FavoritesList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.FavoritesList.ContextMenuStrip = Me.FavoritesContextMenu
        Me.FavoritesList.FullRowSelect = True
        Me.FavoritesList.HideSelection = False
        Me.FavoritesList.Location = New System.Drawing.Point(8, 40)
        Me.FavoritesList.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.FavoritesList.MultiSelect = False
        Me.FavoritesList.Name = "FavoritesList"
        Me.FavoritesList.Size = New System.Drawing.Size(424, 256)
        Me.FavoritesList.TabIndex = 0
        Me.FavoritesList.UseCompatibleStateImageBehavior = False
        Me.FavoritesList.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Description"
        Me.ColumnHeader1.Width = 180
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "IP Address"
        Me.ColumnHeader2.Width = 104
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Port"
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Password"
        Me.ColumnHeader4.Width = 72
        '
        'ServerBrowserButton
        '
        Me.ServerBrowserButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ServerBrowserButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ServerBrowserButton.Image = CType(resources.GetObject("ServerBrowserButton.Image"), System.Drawing.Image)
        Me.ServerBrowserButton.Location = New System.Drawing.Point(336, 336)
        Me.ServerBrowserButton.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.ServerBrowserButton.Name = "ServerBrowserButton"
        Me.ServerBrowserButton.Size = New System.Drawing.Size(112, 40)
        Me.ServerBrowserButton.TabIndex = 1
        Me.ServerBrowserButton.Text = "Server Browser"
        Me.ServerBrowserButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ServerBrowserButton.UseVisualStyleBackColor = True
        '
        'LaunchOptions
        '
        Me.LaunchOptions.Controls.Add(Me.TableLayoutPanel3)
        Me.LaunchOptions.Controls.Add(Me.BetaGroupBox)
        Me.LaunchOptions.Controls.Add(Me.ExeGroupBox)
        Me.LaunchOptions.Location = New System.Drawing.Point(4, 22)
        Me.LaunchOptions.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.LaunchOptions.Name = "LaunchOptions"
        Me.LaunchOptions.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.LaunchOptions.Size = New System.Drawing.Size(456, 390)
        Me.LaunchOptions.TabIndex = 1
        Me.LaunchOptions.Text = "Launch Options"
        Me.LaunchOptions.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.GroupBox5, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.GroupBox12, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.GroupBox1, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.GroupBox3, 0, 2)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(8, 8)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 3
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(440, 272)
        Me.TableLayoutPanel3.TabIndex = 13
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.Label25)
        Me.GroupBox5.Controls.Add(Me.DelayBox)
        Me.GroupBox5.Controls.Add(Me.Label24)
        Me.GroupBox5.Controls.Add(Me.GameStartCombo)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Location = New System.Drawing.Point(2, 3)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox5.Size = New System.Drawing.Size(216, 75)
        Me.GroupBox5.TabIndex = 9
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Launcher Options"
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(160, 40)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(48, 24)
        Me.Label25.TabIndex = 4
        Me.Label25.Text = "seconds"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DelayBox
        '
        Me.DelayBox.Location = New System.Drawing.Point(96, 40)
        Me.DelayBox.Maximum = New Decimal(New Integer() {21600, 0, 0, 0})
        Me.DelayBox.Name = "DelayBox"
        Me.DelayBox.Size = New System.Drawing.Size(64, 20)
        Me.DelayBox.TabIndex = 3
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(24, 40)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(64, 24)
        Me.Label24.TabIndex = 2
        Me.Label24.Text = "Delay Start:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GameStartCombo
        '
        Me.GameStartCombo.FormattingEnabled = True
        Me.GameStartCombo.Items.AddRange(New Object() {"Do Nothing", "Minimize", "Hide", "Close"})
        Me.GameStartCombo.Location = New System.Drawing.Point(96, 16)
        Me.GameStartCombo.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GameStartCombo.Name = "GameStartCombo"
        Me.GameStartCombo.Size = New System.Drawing.Size(112, 21)
        Me.GameStartCombo.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 16)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 20)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "On Game Start:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox12
        '
        Me.GroupBox12.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox12.Controls.Add(Me.FrapsCheck)
        Me.GroupBox12.Controls.Add(Me.CommsComboBox)
        Me.GroupBox12.Controls.Add(Me.Label20)
        Me.GroupBox12.Location = New System.Drawing.Point(3, 84)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(214, 75)
        Me.GroupBox12.TabIndex = 12
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Other Applications"
        '
        'FrapsCheck
        '
        Me.FrapsCheck.AutoSize = True
        Me.FrapsCheck.Location = New System.Drawing.Point(8, 48)
        Me.FrapsCheck.Name = "FrapsCheck"
        Me.FrapsCheck.Size = New System.Drawing.Size(61, 17)
        Me.FrapsCheck.TabIndex = 3
        Me.FrapsCheck.Text = "FRAPS"
        Me.FrapsCheck.UseVisualStyleBackColor = True
        '
        'CommsComboBox
        '
        Me.CommsComboBox.FormattingEnabled = True
        Me.CommsComboBox.Items.AddRange(New Object() {"None", "Ventrilo", "Teamspeak"})
        Me.CommsComboBox.Location = New System.Drawing.Point(96, 16)
        Me.CommsComboBox.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.CommsComboBox.Name = "CommsComboBox"
        Me.CommsComboBox.Size = New System.Drawing.Size(112, 21)
        Me.CommsComboBox.TabIndex = 2
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(8, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(88, 24)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Communications:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.ProfileCombo)
        Me.GroupBox1.Controls.Add(Me.BetaCheck)
        Me.GroupBox1.Controls.Add(Me.ProfileCheck)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.AddParametersBox)
        Me.GroupBox1.Controls.Add(Me.ScriptErrorsCheck)
        Me.GroupBox1.Controls.Add(Me.WorldCombo)
        Me.GroupBox1.Controls.Add(Me.FilePatchCheck)
        Me.GroupBox1.Controls.Add(Me.WorldCheck)
        Me.GroupBox1.Controls.Add(Me.PauseCheck)
        Me.GroupBox1.Controls.Add(Me.WindowCheck)
        Me.GroupBox1.Controls.Add(Me.SplashCheck)
        Me.GroupBox1.Location = New System.Drawing.Point(222, 3)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TableLayoutPanel3.SetRowSpan(Me.GroupBox1, 3)
        Me.GroupBox1.Size = New System.Drawing.Size(216, 266)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Other Options"
        '
        'ProfileCombo
        '
        Me.ProfileCombo.FormattingEnabled = True
        Me.ProfileCombo.Location = New System.Drawing.Point(72, 24)
        Me.ProfileCombo.Name = "ProfileCombo"
        Me.ProfileCombo.Size = New System.Drawing.Size(136, 21)
        Me.ProfileCombo.TabIndex = 21
        '
        'BetaCheck
        '
        Me.BetaCheck.AutoSize = True
        Me.BetaCheck.Location = New System.Drawing.Point(8, 48)
        Me.BetaCheck.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.BetaCheck.Name = "BetaCheck"
        Me.BetaCheck.Size = New System.Drawing.Size(71, 17)
        Me.BetaCheck.TabIndex = 19
        Me.BetaCheck.Text = "Run Beta"
        Me.BetaCheck.UseVisualStyleBackColor = True
        '
        'ProfileCheck
        '
        Me.ProfileCheck.AutoSize = True
        Me.ProfileCheck.Location = New System.Drawing.Point(8, 24)
        Me.ProfileCheck.Name = "ProfileCheck"
        Me.ProfileCheck.Size = New System.Drawing.Size(58, 17)
        Me.ProfileCheck.TabIndex = 20
        Me.ProfileCheck.Text = "Profile:"
        Me.ProfileCheck.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 215)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(109, 13)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Additional Parameters"
        '
        'AddParametersBox
        '
        Me.AddParametersBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AddParametersBox.Location = New System.Drawing.Point(8, 232)
        Me.AddParametersBox.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.AddParametersBox.Name = "AddParametersBox"
        Me.AddParametersBox.Size = New System.Drawing.Size(200, 20)
        Me.AddParametersBox.TabIndex = 17
        '
        'WorldCombo
        '
        Me.WorldCombo.Enabled = False
        Me.WorldCombo.FormattingEnabled = True
        Me.WorldCombo.Items.AddRange(New Object() {"empty", "Chernarus", "Utes"})
        Me.WorldCombo.Location = New System.Drawing.Point(112, 168)
        Me.WorldCombo.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.WorldCombo.Name = "WorldCombo"
        Me.WorldCombo.Size = New System.Drawing.Size(96, 21)
        Me.WorldCombo.TabIndex = 15
        Me.WorldCombo.Text = "(Select)"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.XPCheck)
        Me.GroupBox3.Controls.Add(Me.MemCheck)
        Me.GroupBox3.Controls.Add(Me.CPUCheck)
        Me.GroupBox3.Controls.Add(Me.CPUCombo)
        Me.GroupBox3.Controls.Add(Me.MemCombo)
        Me.GroupBox3.Location = New System.Drawing.Point(2, 165)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox3.Size = New System.Drawing.Size(216, 104)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Performance"
        '
        'CPUCombo
        '
        Me.CPUCombo.Enabled = False
        Me.CPUCombo.FormattingEnabled = True
        Me.CPUCombo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8"})
        Me.CPUCombo.Location = New System.Drawing.Point(112, 71)
        Me.CPUCombo.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.CPUCombo.Name = "CPUCombo"
        Me.CPUCombo.Size = New System.Drawing.Size(96, 21)
        Me.CPUCombo.TabIndex = 10
        Me.CPUCombo.Text = "(Select)"
        '
        'MemCombo
        '
        Me.MemCombo.Enabled = False
        Me.MemCombo.FormattingEnabled = True
        Me.MemCombo.Items.AddRange(New Object() {"768", "1024", "2047"})
        Me.MemCombo.Location = New System.Drawing.Point(112, 47)
        Me.MemCombo.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.MemCombo.Name = "MemCombo"
        Me.MemCombo.Size = New System.Drawing.Size(96, 21)
        Me.MemCombo.TabIndex = 9
        Me.MemCombo.Text = "(Select)"
        '
        'BetaGroupBox
        '
        Me.BetaGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BetaGroupBox.Controls.Add(Me.SelBetaPathButton)
        Me.BetaGroupBox.Controls.Add(Me.BetaPathBox)
        Me.BetaGroupBox.Enabled = False
        Me.BetaGroupBox.Location = New System.Drawing.Point(8, 336)
        Me.BetaGroupBox.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.BetaGroupBox.Name = "BetaGroupBox"
        Me.BetaGroupBox.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.BetaGroupBox.Size = New System.Drawing.Size(440, 47)
        Me.BetaGroupBox.TabIndex = 11
        Me.BetaGroupBox.TabStop = False
        Me.BetaGroupBox.Text = "Beta Executable Location"
        '
        'SelBetaPathButton
        '
        Me.SelBetaPathButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SelBetaPathButton.Location = New System.Drawing.Point(328, 16)
        Me.SelBetaPathButton.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.SelBetaPathButton.Name = "SelBetaPathButton"
        Me.SelBetaPathButton.Size = New System.Drawing.Size(104, 22)
        Me.SelBetaPathButton.TabIndex = 8
        Me.SelBetaPathButton.Text = "Select Beta Path"
        Me.SelBetaPathButton.UseVisualStyleBackColor = True
        '
        'BetaPathBox
        '
        Me.BetaPathBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BetaPathBox.Location = New System.Drawing.Point(8, 16)
        Me.BetaPathBox.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.BetaPathBox.Name = "BetaPathBox"
        Me.BetaPathBox.ReadOnly = True
        Me.BetaPathBox.Size = New System.Drawing.Size(312, 20)
        Me.BetaPathBox.TabIndex = 7
        '
        'ExeGroupBox
        '
        Me.ExeGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExeGroupBox.Controls.Add(Me.GamePathBox)
        Me.ExeGroupBox.Controls.Add(Me.SelGamePathButton)
        Me.ExeGroupBox.Location = New System.Drawing.Point(8, 288)
        Me.ExeGroupBox.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.ExeGroupBox.Name = "ExeGroupBox"
        Me.ExeGroupBox.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.ExeGroupBox.Size = New System.Drawing.Size(440, 47)
        Me.ExeGroupBox.TabIndex = 10
        Me.ExeGroupBox.TabStop = False
        Me.ExeGroupBox.Text = "Arma2 Executable Location"
        '
        'GamePathBox
        '
        Me.GamePathBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GamePathBox.Location = New System.Drawing.Point(8, 16)
        Me.GamePathBox.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GamePathBox.Name = "GamePathBox"
        Me.GamePathBox.ReadOnly = True
        Me.GamePathBox.Size = New System.Drawing.Size(312, 20)
        Me.GamePathBox.TabIndex = 6
        '
        'SelGamePathButton
        '
        Me.SelGamePathButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SelGamePathButton.Location = New System.Drawing.Point(328, 16)
        Me.SelGamePathButton.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.SelGamePathButton.Name = "SelGamePathButton"
        Me.SelGamePathButton.Size = New System.Drawing.Size(104, 22)
        Me.SelGamePathButton.TabIndex = 7
        Me.SelGamePathButton.Text = "Select Game Path"
        Me.SelGamePathButton.UseVisualStyleBackColor = True
        '
        'AddonOptions
        '
        Me.AddonOptions.Controls.Add(Me.TableLayoutPanel2)
        Me.AddonOptions.Location = New System.Drawing.Point(4, 22)
        Me.AddonOptions.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.AddonOptions.Name = "AddonOptions"
        Me.AddonOptions.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.AddonOptions.Size = New System.Drawing.Size(456, 390)
        Me.AddonOptions.TabIndex = 2
        Me.AddonOptions.Text = "Addon Options"
        Me.AddonOptions.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox8, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox7, 0, 1)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(8, 8)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 27.65957!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 72.34042!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(440, 376)
        Me.TableLayoutPanel2.TabIndex = 5
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.RemoveModDirButton)
        Me.GroupBox8.Controls.Add(Me.AddModDirButton)
        Me.GroupBox8.Controls.Add(Me.AddonDirList)
        Me.GroupBox8.Location = New System.Drawing.Point(2, 3)
        Me.GroupBox8.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox8.Size = New System.Drawing.Size(436, 97)
        Me.GroupBox8.TabIndex = 4
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Additional Addon Search Directories"
        '
        'AddonDirList
        '
        Me.AddonDirList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AddonDirList.FormattingEnabled = True
        Me.AddonDirList.Location = New System.Drawing.Point(8, 16)
        Me.AddonDirList.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.AddonDirList.Name = "AddonDirList"
        Me.AddonDirList.Size = New System.Drawing.Size(400, 56)
        Me.AddonDirList.TabIndex = 1
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.AddonOrderList)
        Me.GroupBox7.Controls.Add(Me.OrderDown)
        Me.GroupBox7.Controls.Add(Me.OrderUp)
        Me.GroupBox7.Location = New System.Drawing.Point(2, 106)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox7.Size = New System.Drawing.Size(436, 267)
        Me.GroupBox7.TabIndex = 3
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Addon Order"
        '
        'AddonOrderList
        '
        Me.AddonOrderList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AddonOrderList.FormattingEnabled = True
        Me.AddonOrderList.Location = New System.Drawing.Point(8, 16)
        Me.AddonOrderList.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.AddonOrderList.Name = "AddonOrderList"
        Me.AddonOrderList.Size = New System.Drawing.Size(400, 238)
        Me.AddonOrderList.TabIndex = 0
        '
        'AddonsAdv
        '
        Me.AddonsAdv.Controls.Add(Me.TableLayoutPanel1)
        Me.AddonsAdv.Controls.Add(Me.CommentsGroup)
        Me.AddonsAdv.Location = New System.Drawing.Point(4, 22)
        Me.AddonsAdv.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.AddonsAdv.Name = "AddonsAdv"
        Me.AddonsAdv.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.AddonsAdv.Size = New System.Drawing.Size(456, 390)
        Me.AddonsAdv.TabIndex = 0
        Me.AddonsAdv.Text = "Addons"
        Me.AddonsAdv.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox4, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(8, 7)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 289.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(440, 289)
        Me.TableLayoutPanel1.TabIndex = 20
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.AddonsList)
        Me.GroupBox2.Location = New System.Drawing.Point(2, 3)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox2.Size = New System.Drawing.Size(216, 283)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Available Addons"
        '
        'AddonsList
        '
        Me.AddonsList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AddonsList.FormattingEnabled = True
        Me.AddonsList.Location = New System.Drawing.Point(8, 16)
        Me.AddonsList.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.AddonsList.Name = "AddonsList"
        Me.AddonsList.Size = New System.Drawing.Size(200, 264)
        Me.AddonsList.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.AddonGroupTree)
        Me.GroupBox4.Location = New System.Drawing.Point(222, 3)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox4.Size = New System.Drawing.Size(216, 283)
        Me.GroupBox4.TabIndex = 18
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Addon Groups"
        '
        'AddonGroupTree
        '
        Me.AddonGroupTree.AllowDrop = True
        Me.AddonGroupTree.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AddonGroupTree.CheckBoxes = True
        Me.AddonGroupTree.ContextMenuStrip = Me.TreeViewContextMenu
        Me.AddonGroupTree.HideSelection = False
        Me.AddonGroupTree.ImageIndex = 0
        Me.AddonGroupTree.ImageList = Me.ImageList1
        Me.AddonGroupTree.LabelEdit = True
        Me.AddonGroupTree.Location = New System.Drawing.Point(8, 16)
        Me.AddonGroupTree.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.AddonGroupTree.Name = "AddonGroupTree"
        TreeNode2.Name = "Node0"
        TreeNode2.Text = "Group 1"
        Me.AddonGroupTree.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode2})
        Me.AddonGroupTree.SelectedImageIndex = 0
        Me.AddonGroupTree.Size = New System.Drawing.Size(200, 264)
        Me.AddonGroupTree.TabIndex = 17
        '
        'CommentsGroup
        '
        Me.CommentsGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CommentsGroup.Controls.Add(Me.CommentsBox)
        Me.CommentsGroup.Location = New System.Drawing.Point(8, 295)
        Me.CommentsGroup.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.CommentsGroup.Name = "CommentsGroup"
        Me.CommentsGroup.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.CommentsGroup.Size = New System.Drawing.Size(440, 87)
        Me.CommentsGroup.TabIndex = 19
        Me.CommentsGroup.TabStop = False
        Me.CommentsGroup.Text = "Description / Comments"
        '
        'CommentsBox
        '
        Me.CommentsBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CommentsBox.Location = New System.Drawing.Point(8, 16)
        Me.CommentsBox.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.CommentsBox.Multiline = True
        Me.CommentsBox.Name = "CommentsBox"
        Me.CommentsBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.CommentsBox.Size = New System.Drawing.Size(424, 63)
        Me.CommentsBox.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.AddonsAdv)
        Me.TabControl1.Controls.Add(Me.AddonOptions)
        Me.TabControl1.Controls.Add(Me.LaunchOptions)
        Me.TabControl1.Controls.Add(Me.Favorites)
        Me.TabControl1.Controls.Add(Me.ExtApps)
        Me.TabControl1.Location = New System.Drawing.Point(8, 32)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(464, 416)
        Me.TabControl1.TabIndex = 17
        '
        'AddonWatcher
        '
        Me.AddonWatcher.EnableRaisingEvents = True
        Me.AddonWatcher.IncludeSubdirectories = True
        Me.AddonWatcher.SynchronizingObject = Me
        '
        'Form1
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(478, 552)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.HostGameCheck)
        Me.Controls.Add(Me.AddonsCheck)
        Me.Controls.Add(Me.OnlineCheck)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.StartButton)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Name = "Form1"
        Me.Text = "ArmA II Launcher"
        Me.TreeViewContextMenu.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TrayContextMenu.ResumeLayout(False)
        Me.FavoritesContextMenu.ResumeLayout(False)
        Me.ExtApps.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.VentTab.ResumeLayout(False)
        Me.VentTab.PerformLayout()
        Me.TSTab.ResumeLayout(False)
        Me.TSTab.PerformLayout()
        Me.FrapsTab.ResumeLayout(False)
        Me.FrapsTab.PerformLayout()
        Me.Favorites.ResumeLayout(False)
        Me.ServerInfoGroup.ResumeLayout(False)
        Me.ServerInfoGroup.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.LaunchOptions.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.DelayBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.BetaGroupBox.ResumeLayout(False)
        Me.BetaGroupBox.PerformLayout()
        Me.ExeGroupBox.ResumeLayout(False)
        Me.ExeGroupBox.PerformLayout()
        Me.AddonOptions.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.AddonsAdv.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.CommentsGroup.ResumeLayout(False)
        Me.CommentsGroup.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        CType(Me.AddonWatcher, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
