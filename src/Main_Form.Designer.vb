Partial Class Main_Form
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main_Form))
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Group 1")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Addons / Mods", New System.Windows.Forms.TreeNode() {TreeNode1})
        Me.StartButton = New System.Windows.Forms.Button
        Me.AddonTreeImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TreeViewContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddGroupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RenameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.MoveUpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MoveDownToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.CheckAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UncheckAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CheckAllThisGroupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UncheckAllThisGroupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ExpandAllGroupsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CollapseAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GamePathDialog = New System.Windows.Forms.OpenFileDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CPUCheck = New System.Windows.Forms.CheckBox
        Me.MemCheck = New System.Windows.Forms.CheckBox
        Me.XPCheck = New System.Windows.Forms.CheckBox
        Me.SplashCheck = New System.Windows.Forms.CheckBox
        Me.WindowCheck = New System.Windows.Forms.CheckBox
        Me.PauseCheck = New System.Windows.Forms.CheckBox
        Me.WorldCheck = New System.Windows.Forms.CheckBox
        Me.FilePatchCheck = New System.Windows.Forms.CheckBox
        Me.ScriptErrorsCheck = New System.Windows.Forms.CheckBox
        Me.RemoveModDirButton = New System.Windows.Forms.Button
        Me.AddModDirButton = New System.Windows.Forms.Button
        Me.DeleteAddonsButton = New System.Windows.Forms.Button
        Me.btnPlayerList = New System.Windows.Forms.Button
        Me.RemoveFavButton = New System.Windows.Forms.Button
        Me.EditFavButton = New System.Windows.Forms.Button
        Me.AddFavButton = New System.Windows.Forms.Button
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ProfileToolBarButton = New System.Windows.Forms.ToolStripSplitButton
        Me.RefreshToolbarButton = New System.Windows.Forms.ToolStripButton
        Me.UpdateToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.CreateShortcutToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.OptionsToolStripSplitButton = New System.Windows.Forms.ToolStripSplitButton
        Me.AllowDuplicatesInTreeviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CheckForUpdatesOnStartupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.CheckForUpdatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolbarButton = New System.Windows.Forms.ToolStripSplitButton
        Me.OldDataCleanupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.DonateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.AddonCountStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ProfileLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.ServerModsClearButton = New System.Windows.Forms.ToolStripStatusLabel
        Me.ModsMissingLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.TrayIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.TrayContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.StartArmAIIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ShowHideArmAIILauncherToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ResetWindowPositionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddonDirDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.FavoritesContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GetPlayerListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.AddFavoriteServerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditSelectedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RemoveSelectedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HostGameCheck = New System.Windows.Forms.CheckBox
        Me.OnlineCheck = New System.Windows.Forms.CheckBox
        Me.AddAppDialog = New System.Windows.Forms.OpenFileDialog
        Me.ExtApps = New System.Windows.Forms.TabPage
        Me.ExtApps_lv = New System.Windows.Forms.ListView
        Me.AppDesc = New System.Windows.Forms.ColumnHeader
        Me.AppPath = New System.Windows.Forms.ColumnHeader
        Me.AppParams = New System.Windows.Forms.ColumnHeader
        Me.ExtAppImagelist = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.ExtAppAdd_btn = New System.Windows.Forms.ToolStripButton
        Me.ExtAppEdit_btn = New System.Windows.Forms.ToolStripButton
        Me.ExtAppDelete_btn = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton
        Me.ExtAppEnable_btn = New System.Windows.Forms.ToolStripMenuItem
        Me.ExtAppSingle_btn = New System.Windows.Forms.ToolStripMenuItem
        Me.ExtAppMulti_btn = New System.Windows.Forms.ToolStripMenuItem
        Me.ExtAppDisable_btn = New System.Windows.Forms.ToolStripMenuItem
        Me.Favorites = New System.Windows.Forms.TabPage
        Me.ServerInfoGroup = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.PasswordBox = New System.Windows.Forms.TextBox
        Me.PortBox = New System.Windows.Forms.TextBox
        Me.IPBox = New System.Windows.Forms.TextBox
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.FavServerInfo = New System.Windows.Forms.ListView
        Me.FavMissionCol = New System.Windows.Forms.ColumnHeader
        Me.FavMapCol = New System.Windows.Forms.ColumnHeader
        Me.FavModsCol = New System.Windows.Forms.ColumnHeader
        Me.FavPlayersCol = New System.Windows.Forms.ColumnHeader
        Me.FavPingCol = New System.Windows.Forms.ColumnHeader
        Me.FavoritesList = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ServerBrowserButton = New System.Windows.Forms.Button
        Me.LaunchOptions = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.OAExe_GroupBox = New System.Windows.Forms.GroupBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.SelectOABetaPath_btn = New System.Windows.Forms.Button
        Me.OABetaPath_tb = New System.Windows.Forms.TextBox
        Me.OAPath_tb = New System.Windows.Forms.TextBox
        Me.SelectOAPath_btn = New System.Windows.Forms.Button
        Me.A2Exe_GroupBox = New System.Windows.Forms.GroupBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.SelectA2BetaPath_btn = New System.Windows.Forms.Button
        Me.A2Path_tb = New System.Windows.Forms.TextBox
        Me.A2BetaPath_tb = New System.Windows.Forms.TextBox
        Me.SelectA2Path_btn = New System.Windows.Forms.Button
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.DelayBox = New System.Windows.Forms.NumericUpDown
        Me.Label24 = New System.Windows.Forms.Label
        Me.GameStartCombo = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.BetaLink = New System.Windows.Forms.LinkLabel
        Me.ProfileCombo = New System.Windows.Forms.ComboBox
        Me.BetaCheck = New System.Windows.Forms.CheckBox
        Me.ProfileCheck = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.AddParametersBox = New System.Windows.Forms.TextBox
        Me.WorldCombo = New System.Windows.Forms.ComboBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.CPUCombo = New System.Windows.Forms.ComboBox
        Me.MemCombo = New System.Windows.Forms.ComboBox
        Me.AddonOptions = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.AddonDirList = New System.Windows.Forms.ListView
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.VisibleAddons_lv = New System.Windows.Forms.ListView
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.OrderUp = New System.Windows.Forms.Button
        Me.OrderDown = New System.Windows.Forms.Button
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.HiddenAddons_lv = New System.Windows.Forms.ListView
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.AddonListImg = New System.Windows.Forms.ImageList(Me.components)
        Me.AddonsAdv = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.AddonsList = New System.Windows.Forms.ListView
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.AddonGroupTree = New System.Windows.Forms.TreeView
        Me.CommentsGroup = New System.Windows.Forms.GroupBox
        Me.CommentsBox = New System.Windows.Forms.TextBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.ServerInfoWorker = New System.ComponentModel.BackgroundWorker
        Me.VersionSelect_combo = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.tmrlvscroll = New System.Windows.Forms.Timer(Me.components)
        Me.TreeViewContextMenu.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.TrayContextMenu.SuspendLayout()
        Me.FavoritesContextMenu.SuspendLayout()
        Me.ExtApps.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.Favorites.SuspendLayout()
        Me.ServerInfoGroup.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.LaunchOptions.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.OAExe_GroupBox.SuspendLayout()
        Me.A2Exe_GroupBox.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.DelayBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.AddonOptions.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.AddonsAdv.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.CommentsGroup.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StartButton
        '
        Me.StartButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StartButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartButton.Location = New System.Drawing.Point(376, 496)
        Me.StartButton.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.StartButton.Name = "StartButton"
        Me.StartButton.Size = New System.Drawing.Size(88, 24)
        Me.StartButton.TabIndex = 0
        Me.StartButton.Text = "Start Game"
        Me.StartButton.UseVisualStyleBackColor = True
        '
        'AddonTreeImageList
        '
        Me.AddonTreeImageList.ImageStream = CType(resources.GetObject("AddonTreeImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.AddonTreeImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.AddonTreeImageList.Images.SetKeyName(0, "folder.png")
        Me.AddonTreeImageList.Images.SetKeyName(1, "bricks.png")
        Me.AddonTreeImageList.Images.SetKeyName(2, "brick.png")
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
        Me.TextBox1.Size = New System.Drawing.Size(264, 48)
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
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Parameters"
        '
        'TreeViewContextMenu
        '
        Me.TreeViewContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddGroupToolStripMenuItem, Me.RenameToolStripMenuItem, Me.DeleteToolStripMenuItem, Me.ToolStripSeparator1, Me.MoveUpToolStripMenuItem, Me.MoveDownToolStripMenuItem, Me.ToolStripSeparator4, Me.CheckAllToolStripMenuItem, Me.UncheckAllToolStripMenuItem, Me.CheckAllThisGroupToolStripMenuItem, Me.UncheckAllThisGroupToolStripMenuItem, Me.ToolStripSeparator2, Me.ExpandAllGroupsToolStripMenuItem, Me.CollapseAllToolStripMenuItem})
        Me.TreeViewContextMenu.Name = "ContextMenuStrip1"
        Me.TreeViewContextMenu.Size = New System.Drawing.Size(199, 264)
        '
        'AddGroupToolStripMenuItem
        '
        Me.AddGroupToolStripMenuItem.Name = "AddGroupToolStripMenuItem"
        Me.AddGroupToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.AddGroupToolStripMenuItem.Text = "Add Group"
        '
        'RenameToolStripMenuItem
        '
        Me.RenameToolStripMenuItem.Name = "RenameToolStripMenuItem"
        Me.RenameToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.RenameToolStripMenuItem.Text = "Rename"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.DeleteToolStripMenuItem.Text = "Remove"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(195, 6)
        '
        'MoveUpToolStripMenuItem
        '
        Me.MoveUpToolStripMenuItem.Name = "MoveUpToolStripMenuItem"
        Me.MoveUpToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.MoveUpToolStripMenuItem.Text = "Move Up"
        '
        'MoveDownToolStripMenuItem
        '
        Me.MoveDownToolStripMenuItem.Name = "MoveDownToolStripMenuItem"
        Me.MoveDownToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.MoveDownToolStripMenuItem.Text = "Move Down"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(195, 6)
        '
        'CheckAllToolStripMenuItem
        '
        Me.CheckAllToolStripMenuItem.Name = "CheckAllToolStripMenuItem"
        Me.CheckAllToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.CheckAllToolStripMenuItem.Text = "Check All"
        '
        'UncheckAllToolStripMenuItem
        '
        Me.UncheckAllToolStripMenuItem.Name = "UncheckAllToolStripMenuItem"
        Me.UncheckAllToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.UncheckAllToolStripMenuItem.Text = "Uncheck All"
        '
        'CheckAllThisGroupToolStripMenuItem
        '
        Me.CheckAllThisGroupToolStripMenuItem.Name = "CheckAllThisGroupToolStripMenuItem"
        Me.CheckAllThisGroupToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.CheckAllThisGroupToolStripMenuItem.Text = "Check All This Group"
        '
        'UncheckAllThisGroupToolStripMenuItem
        '
        Me.UncheckAllThisGroupToolStripMenuItem.Name = "UncheckAllThisGroupToolStripMenuItem"
        Me.UncheckAllThisGroupToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.UncheckAllThisGroupToolStripMenuItem.Text = "Uncheck All This Group"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(195, 6)
        '
        'ExpandAllGroupsToolStripMenuItem
        '
        Me.ExpandAllGroupsToolStripMenuItem.Name = "ExpandAllGroupsToolStripMenuItem"
        Me.ExpandAllGroupsToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.ExpandAllGroupsToolStripMenuItem.Text = "Expand All"
        '
        'CollapseAllToolStripMenuItem
        '
        Me.CollapseAllToolStripMenuItem.Name = "CollapseAllToolStripMenuItem"
        Me.CollapseAllToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.CollapseAllToolStripMenuItem.Text = "Collapse All"
        '
        'GamePathDialog
        '
        Me.GamePathDialog.FileName = "arma2.exe"
        Me.GamePathDialog.Filter = "Executable|*.exe"
        Me.GamePathDialog.Title = "Select Game Path"
        '
        'CPUCheck
        '
        Me.CPUCheck.AutoSize = True
        Me.CPUCheck.Location = New System.Drawing.Point(8, 64)
        Me.CPUCheck.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.CPUCheck.Name = "CPUCheck"
        Me.CPUCheck.Size = New System.Drawing.Size(93, 17)
        Me.CPUCheck.TabIndex = 8
        Me.CPUCheck.Text = "CPU Count ="
        Me.ToolTip1.SetToolTip(Me.CPUCheck, "Limit number of CPUs/cores available")
        Me.CPUCheck.UseVisualStyleBackColor = True
        '
        'MemCheck
        '
        Me.MemCheck.AutoSize = True
        Me.MemCheck.Location = New System.Drawing.Point(8, 40)
        Me.MemCheck.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.MemCheck.Name = "MemCheck"
        Me.MemCheck.Size = New System.Drawing.Size(102, 17)
        Me.MemCheck.TabIndex = 7
        Me.MemCheck.Text = "Max Memory ="
        Me.ToolTip1.SetToolTip(Me.MemCheck, "Limit memory allocation (in MB)")
        Me.MemCheck.UseVisualStyleBackColor = True
        '
        'XPCheck
        '
        Me.XPCheck.AutoSize = True
        Me.XPCheck.Location = New System.Drawing.Point(8, 16)
        Me.XPCheck.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.XPCheck.Name = "XPCheck"
        Me.XPCheck.Size = New System.Drawing.Size(142, 17)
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
        Me.SplashCheck.Size = New System.Drawing.Size(115, 17)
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
        Me.WindowCheck.Size = New System.Drawing.Size(103, 17)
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
        Me.PauseCheck.Size = New System.Drawing.Size(74, 17)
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
        Me.WorldCheck.Size = New System.Drawing.Size(102, 17)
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
        Me.FilePatchCheck.Size = New System.Drawing.Size(110, 17)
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
        Me.ScriptErrorsCheck.Size = New System.Drawing.Size(120, 17)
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
        'DeleteAddonsButton
        '
        Me.DeleteAddonsButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DeleteAddonsButton.BackgroundImage = CType(resources.GetObject("DeleteAddonsButton.BackgroundImage"), System.Drawing.Image)
        Me.DeleteAddonsButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.DeleteAddonsButton.Location = New System.Drawing.Point(189, 80)
        Me.DeleteAddonsButton.Name = "DeleteAddonsButton"
        Me.DeleteAddonsButton.Size = New System.Drawing.Size(24, 32)
        Me.DeleteAddonsButton.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.DeleteAddonsButton, "Move Addon(s) to Recycle Bin")
        Me.DeleteAddonsButton.UseVisualStyleBackColor = True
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
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProfileToolBarButton, Me.RefreshToolbarButton, Me.UpdateToolStripButton, Me.CreateShortcutToolStripButton, Me.OptionsToolStripSplitButton, Me.HelpToolbarButton})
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
        Me.ProfileToolBarButton.Size = New System.Drawing.Size(78, 22)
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
        Me.UpdateToolStripButton.ForeColor = System.Drawing.Color.Red
        Me.UpdateToolStripButton.Image = CType(resources.GetObject("UpdateToolStripButton.Image"), System.Drawing.Image)
        Me.UpdateToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.UpdateToolStripButton.Name = "UpdateToolStripButton"
        Me.UpdateToolStripButton.Size = New System.Drawing.Size(116, 22)
        Me.UpdateToolStripButton.Text = "Update Available"
        Me.UpdateToolStripButton.Visible = False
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
        'OptionsToolStripSplitButton
        '
        Me.OptionsToolStripSplitButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AllowDuplicatesInTreeviewToolStripMenuItem, Me.CheckForUpdatesOnStartupToolStripMenuItem, Me.ToolStripSeparator7, Me.CheckForUpdatesToolStripMenuItem})
        Me.OptionsToolStripSplitButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionsToolStripSplitButton.Image = CType(resources.GetObject("OptionsToolStripSplitButton.Image"), System.Drawing.Image)
        Me.OptionsToolStripSplitButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OptionsToolStripSplitButton.Name = "OptionsToolStripSplitButton"
        Me.OptionsToolStripSplitButton.Size = New System.Drawing.Size(80, 22)
        Me.OptionsToolStripSplitButton.Tag = ""
        Me.OptionsToolStripSplitButton.Text = "Options"
        '
        'AllowDuplicatesInTreeviewToolStripMenuItem
        '
        Me.AllowDuplicatesInTreeviewToolStripMenuItem.Name = "AllowDuplicatesInTreeviewToolStripMenuItem"
        Me.AllowDuplicatesInTreeviewToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.AllowDuplicatesInTreeviewToolStripMenuItem.Text = "Allow Duplicate Addons"
        '
        'CheckForUpdatesOnStartupToolStripMenuItem
        '
        Me.CheckForUpdatesOnStartupToolStripMenuItem.Name = "CheckForUpdatesOnStartupToolStripMenuItem"
        Me.CheckForUpdatesOnStartupToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.CheckForUpdatesOnStartupToolStripMenuItem.Text = "Check for Updates on Startup"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(224, 6)
        '
        'CheckForUpdatesToolStripMenuItem
        '
        Me.CheckForUpdatesToolStripMenuItem.Image = My.Resources.Resources.computer
        Me.CheckForUpdatesToolStripMenuItem.Name = "CheckForUpdatesToolStripMenuItem"
        Me.CheckForUpdatesToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.CheckForUpdatesToolStripMenuItem.Text = "Check for Updates"
        '
        'HelpToolbarButton
        '
        Me.HelpToolbarButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OldDataCleanupToolStripMenuItem, Me.ToolStripSeparator6, Me.DonateToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.HelpToolbarButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpToolbarButton.Image = CType(resources.GetObject("HelpToolbarButton.Image"), System.Drawing.Image)
        Me.HelpToolbarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolbarButton.Name = "HelpToolbarButton"
        Me.HelpToolbarButton.Size = New System.Drawing.Size(63, 22)
        Me.HelpToolbarButton.Text = "Help"
        '
        'OldDataCleanupToolStripMenuItem
        '
        Me.OldDataCleanupToolStripMenuItem.Name = "OldDataCleanupToolStripMenuItem"
        Me.OldDataCleanupToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.OldDataCleanupToolStripMenuItem.Text = "Saved Data Cleanup"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(175, 6)
        '
        'DonateToolStripMenuItem
        '
        Me.DonateToolStripMenuItem.Name = "DonateToolStripMenuItem"
        Me.DonateToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.DonateToolStripMenuItem.Text = "Donate"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddonCountStatusLabel, Me.ToolStripStatusLabel1, Me.ProfileLabel, Me.ServerModsClearButton, Me.ModsMissingLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 530)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(478, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 19
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'AddonCountStatusLabel
        '
        Me.AddonCountStatusLabel.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddonCountStatusLabel.Name = "AddonCountStatusLabel"
        Me.AddonCountStatusLabel.Size = New System.Drawing.Size(59, 17)
        Me.AddonCountStatusLabel.Text = "Addons: -"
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
        Me.TrayContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StartArmAIIToolStripMenuItem, Me.ToolStripSeparator3, Me.ShowHideArmAIILauncherToolStripMenuItem, Me.ResetWindowPositionToolStripMenuItem})
        Me.TrayContextMenu.Name = "TrayContextMenu"
        Me.TrayContextMenu.Size = New System.Drawing.Size(196, 76)
        '
        'StartArmAIIToolStripMenuItem
        '
        Me.StartArmAIIToolStripMenuItem.Name = "StartArmAIIToolStripMenuItem"
        Me.StartArmAIIToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.StartArmAIIToolStripMenuItem.Text = "Start ArmA II"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(192, 6)
        '
        'ShowHideArmAIILauncherToolStripMenuItem
        '
        Me.ShowHideArmAIILauncherToolStripMenuItem.Name = "ShowHideArmAIILauncherToolStripMenuItem"
        Me.ShowHideArmAIILauncherToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.ShowHideArmAIILauncherToolStripMenuItem.Text = "Show/Hide Launcher"
        '
        'ResetWindowPositionToolStripMenuItem
        '
        Me.ResetWindowPositionToolStripMenuItem.Name = "ResetWindowPositionToolStripMenuItem"
        Me.ResetWindowPositionToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.ResetWindowPositionToolStripMenuItem.Text = "Reset Window Position"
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
        Me.HostGameCheck.Location = New System.Drawing.Point(280, 488)
        Me.HostGameCheck.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.HostGameCheck.Name = "HostGameCheck"
        Me.HostGameCheck.Size = New System.Drawing.Size(82, 17)
        Me.HostGameCheck.TabIndex = 4
        Me.HostGameCheck.Text = "Host Game"
        Me.HostGameCheck.UseVisualStyleBackColor = True
        '
        'OnlineCheck
        '
        Me.OnlineCheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OnlineCheck.AutoSize = True
        Me.OnlineCheck.Location = New System.Drawing.Point(280, 472)
        Me.OnlineCheck.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.OnlineCheck.Name = "OnlineCheck"
        Me.OnlineCheck.Size = New System.Drawing.Size(84, 17)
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
        Me.ExtApps.Controls.Add(Me.ExtApps_lv)
        Me.ExtApps.Controls.Add(Me.ToolStrip2)
        Me.ExtApps.Location = New System.Drawing.Point(4, 22)
        Me.ExtApps.Name = "ExtApps"
        Me.ExtApps.Padding = New System.Windows.Forms.Padding(3)
        Me.ExtApps.Size = New System.Drawing.Size(456, 390)
        Me.ExtApps.TabIndex = 4
        Me.ExtApps.Text = "External Apps"
        Me.ExtApps.UseVisualStyleBackColor = True
        '
        'ExtApps_lv
        '
        Me.ExtApps_lv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.AppDesc, Me.AppPath, Me.AppParams})
        Me.ExtApps_lv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ExtApps_lv.Location = New System.Drawing.Point(3, 28)
        Me.ExtApps_lv.Name = "ExtApps_lv"
        Me.ExtApps_lv.Size = New System.Drawing.Size(450, 359)
        Me.ExtApps_lv.SmallImageList = Me.ExtAppImagelist
        Me.ExtApps_lv.TabIndex = 6
        Me.ExtApps_lv.UseCompatibleStateImageBehavior = False
        Me.ExtApps_lv.View = System.Windows.Forms.View.Details
        '
        'AppDesc
        '
        Me.AppDesc.Text = "Description"
        Me.AppDesc.Width = 120
        '
        'AppPath
        '
        Me.AppPath.Text = "Executable Path"
        Me.AppPath.Width = 180
        '
        'AppParams
        '
        Me.AppParams.Text = "Parameters"
        Me.AppParams.Width = 120
        '
        'ExtAppImagelist
        '
        Me.ExtAppImagelist.ImageStream = CType(resources.GetObject("ExtAppImagelist.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ExtAppImagelist.TransparentColor = System.Drawing.Color.Transparent
        Me.ExtAppImagelist.Images.SetKeyName(0, "enable.png")
        Me.ExtAppImagelist.Images.SetKeyName(1, "disable.png")
        Me.ExtAppImagelist.Images.SetKeyName(2, "singleplayer.png")
        Me.ExtAppImagelist.Images.SetKeyName(3, "multiplayer.png")
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExtAppAdd_btn, Me.ExtAppEdit_btn, Me.ExtAppDelete_btn, Me.ToolStripSeparator8, Me.ToolStripSplitButton1})
        Me.ToolStrip2.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(450, 25)
        Me.ToolStrip2.TabIndex = 5
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ExtAppAdd_btn
        '
        Me.ExtAppAdd_btn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExtAppAdd_btn.Image = CType(resources.GetObject("ExtAppAdd_btn.Image"), System.Drawing.Image)
        Me.ExtAppAdd_btn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExtAppAdd_btn.Name = "ExtAppAdd_btn"
        Me.ExtAppAdd_btn.Size = New System.Drawing.Size(23, 22)
        Me.ExtAppAdd_btn.Text = "ToolStripButton1"
        '
        'ExtAppEdit_btn
        '
        Me.ExtAppEdit_btn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExtAppEdit_btn.Image = CType(resources.GetObject("ExtAppEdit_btn.Image"), System.Drawing.Image)
        Me.ExtAppEdit_btn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExtAppEdit_btn.Name = "ExtAppEdit_btn"
        Me.ExtAppEdit_btn.Size = New System.Drawing.Size(23, 22)
        Me.ExtAppEdit_btn.Text = "ToolStripButton2"
        '
        'ExtAppDelete_btn
        '
        Me.ExtAppDelete_btn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExtAppDelete_btn.Image = CType(resources.GetObject("ExtAppDelete_btn.Image"), System.Drawing.Image)
        Me.ExtAppDelete_btn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExtAppDelete_btn.Name = "ExtAppDelete_btn"
        Me.ExtAppDelete_btn.Size = New System.Drawing.Size(23, 22)
        Me.ExtAppDelete_btn.Text = "ToolStripButton3"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExtAppEnable_btn, Me.ExtAppSingle_btn, Me.ExtAppMulti_btn, Me.ExtAppDisable_btn})
        Me.ToolStripSplitButton1.Image = CType(resources.GetObject("ToolStripSplitButton1.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(117, 22)
        Me.ToolStripSplitButton1.Text = "Enable/Disable"
        '
        'ExtAppEnable_btn
        '
        Me.ExtAppEnable_btn.Image = CType(resources.GetObject("ExtAppEnable_btn.Image"), System.Drawing.Image)
        Me.ExtAppEnable_btn.Name = "ExtAppEnable_btn"
        Me.ExtAppEnable_btn.Size = New System.Drawing.Size(166, 22)
        Me.ExtAppEnable_btn.Text = "Enable"
        '
        'ExtAppSingle_btn
        '
        Me.ExtAppSingle_btn.Image = CType(resources.GetObject("ExtAppSingle_btn.Image"), System.Drawing.Image)
        Me.ExtAppSingle_btn.Name = "ExtAppSingle_btn"
        Me.ExtAppSingle_btn.Size = New System.Drawing.Size(166, 22)
        Me.ExtAppSingle_btn.Text = "Singleplayer Only"
        '
        'ExtAppMulti_btn
        '
        Me.ExtAppMulti_btn.Image = CType(resources.GetObject("ExtAppMulti_btn.Image"), System.Drawing.Image)
        Me.ExtAppMulti_btn.Name = "ExtAppMulti_btn"
        Me.ExtAppMulti_btn.Size = New System.Drawing.Size(166, 22)
        Me.ExtAppMulti_btn.Text = "Multiplayer Only"
        '
        'ExtAppDisable_btn
        '
        Me.ExtAppDisable_btn.Image = CType(resources.GetObject("ExtAppDisable_btn.Image"), System.Drawing.Image)
        Me.ExtAppDisable_btn.Name = "ExtAppDisable_btn"
        Me.ExtAppDisable_btn.Size = New System.Drawing.Size(166, 22)
        Me.ExtAppDisable_btn.Text = "Disable"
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
        Me.ServerInfoGroup.Location = New System.Drawing.Point(8, 320)
        Me.ServerInfoGroup.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.ServerInfoGroup.Name = "ServerInfoGroup"
        Me.ServerInfoGroup.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.ServerInfoGroup.Size = New System.Drawing.Size(320, 64)
        Me.ServerInfoGroup.TabIndex = 2
        Me.ServerInfoGroup.TabStop = False
        Me.ServerInfoGroup.Text = "Server Information"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(208, 16)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Password"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(136, 16)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(28, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Port"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 16)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "IP Address"
        '
        'PasswordBox
        '
        Me.PasswordBox.Location = New System.Drawing.Point(208, 32)
        Me.PasswordBox.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.PasswordBox.Name = "PasswordBox"
        Me.PasswordBox.Size = New System.Drawing.Size(100, 22)
        Me.PasswordBox.TabIndex = 2
        '
        'PortBox
        '
        Me.PortBox.Location = New System.Drawing.Point(136, 32)
        Me.PortBox.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.PortBox.Name = "PortBox"
        Me.PortBox.Size = New System.Drawing.Size(64, 22)
        Me.PortBox.TabIndex = 1
        '
        'IPBox
        '
        Me.IPBox.Location = New System.Drawing.Point(8, 32)
        Me.IPBox.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.IPBox.Name = "IPBox"
        Me.IPBox.Size = New System.Drawing.Size(120, 22)
        Me.IPBox.TabIndex = 0
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.Controls.Add(Me.Label26)
        Me.GroupBox9.Controls.Add(Me.FavServerInfo)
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
        'Label26
        '
        Me.Label26.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(8, 224)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(110, 13)
        Me.Label26.TabIndex = 9
        Me.Label26.Text = "Favorite Server Stats"
        '
        'FavServerInfo
        '
        Me.FavServerInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FavServerInfo.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.FavMissionCol, Me.FavMapCol, Me.FavModsCol, Me.FavPlayersCol, Me.FavPingCol})
        Me.FavServerInfo.FullRowSelect = True
        Me.FavServerInfo.HideSelection = False
        Me.FavServerInfo.Location = New System.Drawing.Point(8, 240)
        Me.FavServerInfo.Name = "FavServerInfo"
        Me.FavServerInfo.Size = New System.Drawing.Size(424, 57)
        Me.FavServerInfo.TabIndex = 8
        Me.FavServerInfo.UseCompatibleStateImageBehavior = False
        Me.FavServerInfo.View = System.Windows.Forms.View.Details
        '
        'FavMissionCol
        '
        Me.FavMissionCol.Text = "Mission"
        Me.FavMissionCol.Width = 96
        '
        'FavMapCol
        '
        Me.FavMapCol.Text = "Map"
        Me.FavMapCol.Width = 88
        '
        'FavModsCol
        '
        Me.FavModsCol.Text = "Mods"
        Me.FavModsCol.Width = 128
        '
        'FavPlayersCol
        '
        Me.FavPlayersCol.Text = "Players"
        '
        'FavPingCol
        '
        Me.FavPingCol.Text = "Ping"
        Me.FavPingCol.Width = 48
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
        Me.FavoritesList.LabelEdit = True
        Me.FavoritesList.Location = New System.Drawing.Point(8, 40)
        Me.FavoritesList.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.FavoritesList.MultiSelect = False
        Me.FavoritesList.Name = "FavoritesList"
        Me.FavoritesList.Size = New System.Drawing.Size(424, 176)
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
        Me.LaunchOptions.Controls.Add(Me.TableLayoutPanel4)
        Me.LaunchOptions.Controls.Add(Me.TableLayoutPanel3)
        Me.LaunchOptions.Location = New System.Drawing.Point(4, 22)
        Me.LaunchOptions.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.LaunchOptions.Name = "LaunchOptions"
        Me.LaunchOptions.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.LaunchOptions.Size = New System.Drawing.Size(456, 390)
        Me.LaunchOptions.TabIndex = 1
        Me.LaunchOptions.Text = "Launch Options"
        Me.LaunchOptions.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.OAExe_GroupBox, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.A2Exe_GroupBox, 0, 0)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(8, 280)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(440, 104)
        Me.TableLayoutPanel4.TabIndex = 14
        '
        'OAExe_GroupBox
        '
        Me.OAExe_GroupBox.Controls.Add(Me.Label28)
        Me.OAExe_GroupBox.Controls.Add(Me.SelectOABetaPath_btn)
        Me.OAExe_GroupBox.Controls.Add(Me.OABetaPath_tb)
        Me.OAExe_GroupBox.Controls.Add(Me.OAPath_tb)
        Me.OAExe_GroupBox.Controls.Add(Me.SelectOAPath_btn)
        Me.OAExe_GroupBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OAExe_GroupBox.Location = New System.Drawing.Point(223, 3)
        Me.OAExe_GroupBox.Name = "OAExe_GroupBox"
        Me.OAExe_GroupBox.Size = New System.Drawing.Size(214, 98)
        Me.OAExe_GroupBox.TabIndex = 0
        Me.OAExe_GroupBox.TabStop = False
        Me.OAExe_GroupBox.Text = "ArmA II - OA Executable Location"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(8, 48)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(95, 13)
        Me.Label28.TabIndex = 12
        Me.Label28.Text = "ArmA II - OA Beta"
        '
        'SelectOABetaPath_btn
        '
        Me.SelectOABetaPath_btn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SelectOABetaPath_btn.Location = New System.Drawing.Point(144, 64)
        Me.SelectOABetaPath_btn.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.SelectOABetaPath_btn.Name = "SelectOABetaPath_btn"
        Me.SelectOABetaPath_btn.Size = New System.Drawing.Size(64, 22)
        Me.SelectOABetaPath_btn.TabIndex = 11
        Me.SelectOABetaPath_btn.Text = "Browse..."
        Me.SelectOABetaPath_btn.UseVisualStyleBackColor = True
        '
        'OABetaPath_tb
        '
        Me.OABetaPath_tb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OABetaPath_tb.Location = New System.Drawing.Point(8, 64)
        Me.OABetaPath_tb.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.OABetaPath_tb.Name = "OABetaPath_tb"
        Me.OABetaPath_tb.ReadOnly = True
        Me.OABetaPath_tb.Size = New System.Drawing.Size(136, 22)
        Me.OABetaPath_tb.TabIndex = 10
        '
        'OAPath_tb
        '
        Me.OAPath_tb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OAPath_tb.Location = New System.Drawing.Point(8, 16)
        Me.OAPath_tb.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.OAPath_tb.Name = "OAPath_tb"
        Me.OAPath_tb.ReadOnly = True
        Me.OAPath_tb.Size = New System.Drawing.Size(136, 22)
        Me.OAPath_tb.TabIndex = 8
        '
        'SelectOAPath_btn
        '
        Me.SelectOAPath_btn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SelectOAPath_btn.Location = New System.Drawing.Point(144, 16)
        Me.SelectOAPath_btn.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.SelectOAPath_btn.Name = "SelectOAPath_btn"
        Me.SelectOAPath_btn.Size = New System.Drawing.Size(64, 22)
        Me.SelectOAPath_btn.TabIndex = 9
        Me.SelectOAPath_btn.Text = "Browse..."
        Me.SelectOAPath_btn.UseVisualStyleBackColor = True
        '
        'A2Exe_GroupBox
        '
        Me.A2Exe_GroupBox.Controls.Add(Me.Label27)
        Me.A2Exe_GroupBox.Controls.Add(Me.SelectA2BetaPath_btn)
        Me.A2Exe_GroupBox.Controls.Add(Me.A2Path_tb)
        Me.A2Exe_GroupBox.Controls.Add(Me.A2BetaPath_tb)
        Me.A2Exe_GroupBox.Controls.Add(Me.SelectA2Path_btn)
        Me.A2Exe_GroupBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.A2Exe_GroupBox.Location = New System.Drawing.Point(2, 3)
        Me.A2Exe_GroupBox.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.A2Exe_GroupBox.Name = "A2Exe_GroupBox"
        Me.A2Exe_GroupBox.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.A2Exe_GroupBox.Size = New System.Drawing.Size(216, 98)
        Me.A2Exe_GroupBox.TabIndex = 10
        Me.A2Exe_GroupBox.TabStop = False
        Me.A2Exe_GroupBox.Text = "ArmA II Executable Location"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(8, 48)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(69, 13)
        Me.Label27.TabIndex = 9
        Me.Label27.Text = "ArmA II Beta"
        '
        'SelectA2BetaPath_btn
        '
        Me.SelectA2BetaPath_btn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SelectA2BetaPath_btn.Location = New System.Drawing.Point(144, 64)
        Me.SelectA2BetaPath_btn.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.SelectA2BetaPath_btn.Name = "SelectA2BetaPath_btn"
        Me.SelectA2BetaPath_btn.Size = New System.Drawing.Size(64, 22)
        Me.SelectA2BetaPath_btn.TabIndex = 8
        Me.SelectA2BetaPath_btn.Text = "Browse"
        Me.SelectA2BetaPath_btn.UseVisualStyleBackColor = True
        '
        'A2Path_tb
        '
        Me.A2Path_tb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A2Path_tb.Location = New System.Drawing.Point(8, 16)
        Me.A2Path_tb.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.A2Path_tb.Name = "A2Path_tb"
        Me.A2Path_tb.ReadOnly = True
        Me.A2Path_tb.Size = New System.Drawing.Size(136, 22)
        Me.A2Path_tb.TabIndex = 6
        '
        'A2BetaPath_tb
        '
        Me.A2BetaPath_tb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A2BetaPath_tb.Location = New System.Drawing.Point(8, 64)
        Me.A2BetaPath_tb.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.A2BetaPath_tb.Name = "A2BetaPath_tb"
        Me.A2BetaPath_tb.ReadOnly = True
        Me.A2BetaPath_tb.Size = New System.Drawing.Size(136, 22)
        Me.A2BetaPath_tb.TabIndex = 7
        '
        'SelectA2Path_btn
        '
        Me.SelectA2Path_btn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SelectA2Path_btn.Location = New System.Drawing.Point(144, 16)
        Me.SelectA2Path_btn.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.SelectA2Path_btn.Name = "SelectA2Path_btn"
        Me.SelectA2Path_btn.Size = New System.Drawing.Size(64, 22)
        Me.SelectA2Path_btn.TabIndex = 7
        Me.SelectA2Path_btn.Text = "Browse..."
        Me.SelectA2Path_btn.UseVisualStyleBackColor = True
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
        Me.TableLayoutPanel3.Controls.Add(Me.GroupBox1, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.GroupBox3, 0, 1)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(8, 8)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 57.8557!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 42.1443!))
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
        Me.GroupBox5.Size = New System.Drawing.Size(216, 151)
        Me.GroupBox5.TabIndex = 9
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Launcher Options"
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(160, 40)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(56, 24)
        Me.Label25.TabIndex = 4
        Me.Label25.Text = "seconds"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DelayBox
        '
        Me.DelayBox.Location = New System.Drawing.Point(96, 40)
        Me.DelayBox.Maximum = New Decimal(New Integer() {21600, 0, 0, 0})
        Me.DelayBox.Name = "DelayBox"
        Me.DelayBox.Size = New System.Drawing.Size(64, 22)
        Me.DelayBox.TabIndex = 3
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(24, 40)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(72, 24)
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
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.BetaLink)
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
        Me.TableLayoutPanel3.SetRowSpan(Me.GroupBox1, 2)
        Me.GroupBox1.Size = New System.Drawing.Size(216, 266)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Other Options"
        '
        'BetaLink
        '
        Me.BetaLink.ActiveLinkColor = System.Drawing.Color.OliveDrab
        Me.BetaLink.AutoSize = True
        Me.BetaLink.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BetaLink.LinkColor = System.Drawing.Color.OliveDrab
        Me.BetaLink.Location = New System.Drawing.Point(80, 48)
        Me.BetaLink.Name = "BetaLink"
        Me.BetaLink.Size = New System.Drawing.Size(87, 13)
        Me.BetaLink.TabIndex = 22
        Me.BetaLink.TabStop = True
        Me.BetaLink.Text = "Download Beta"
        Me.BetaLink.VisitedLinkColor = System.Drawing.Color.OliveDrab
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
        Me.BetaCheck.Size = New System.Drawing.Size(73, 17)
        Me.BetaCheck.TabIndex = 19
        Me.BetaCheck.Text = "Run Beta"
        Me.BetaCheck.UseVisualStyleBackColor = True
        '
        'ProfileCheck
        '
        Me.ProfileCheck.AutoSize = True
        Me.ProfileCheck.Location = New System.Drawing.Point(8, 24)
        Me.ProfileCheck.Name = "ProfileCheck"
        Me.ProfileCheck.Size = New System.Drawing.Size(62, 17)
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
        Me.Label3.Size = New System.Drawing.Size(120, 13)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Additional Parameters"
        '
        'AddParametersBox
        '
        Me.AddParametersBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AddParametersBox.Location = New System.Drawing.Point(8, 232)
        Me.AddParametersBox.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.AddParametersBox.Multiline = True
        Me.AddParametersBox.Name = "AddParametersBox"
        Me.AddParametersBox.Size = New System.Drawing.Size(200, 22)
        Me.AddParametersBox.TabIndex = 17
        '
        'WorldCombo
        '
        Me.WorldCombo.Enabled = False
        Me.WorldCombo.FormattingEnabled = True
        Me.WorldCombo.Items.AddRange(New Object() {"empty", "Chernarus", "Utes", "Takistan", "Zargabad", "Desert_E"})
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
        Me.GroupBox3.Location = New System.Drawing.Point(2, 160)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox3.Size = New System.Drawing.Size(216, 109)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Performance"
        '
        'CPUCombo
        '
        Me.CPUCombo.Enabled = False
        Me.CPUCombo.FormattingEnabled = True
        Me.CPUCombo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8"})
        Me.CPUCombo.Location = New System.Drawing.Point(112, 64)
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
        Me.MemCombo.Location = New System.Drawing.Point(112, 40)
        Me.MemCombo.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.MemCombo.Name = "MemCombo"
        Me.MemCombo.Size = New System.Drawing.Size(96, 21)
        Me.MemCombo.TabIndex = 9
        Me.MemCombo.Text = "(Select)"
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
        Me.GroupBox8.Controls.Add(Me.AddonDirList)
        Me.GroupBox8.Controls.Add(Me.RemoveModDirButton)
        Me.GroupBox8.Controls.Add(Me.AddModDirButton)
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
        Me.AddonDirList.AllowDrop = True
        Me.AddonDirList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AddonDirList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7})
        Me.AddonDirList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.AddonDirList.HideSelection = False
        Me.AddonDirList.Location = New System.Drawing.Point(8, 16)
        Me.AddonDirList.MultiSelect = False
        Me.AddonDirList.Name = "AddonDirList"
        Me.AddonDirList.Size = New System.Drawing.Size(400, 72)
        Me.AddonDirList.TabIndex = 5
        Me.AddonDirList.UseCompatibleStateImageBehavior = False
        Me.AddonDirList.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Width = 376
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.SplitContainer1)
        Me.GroupBox7.Location = New System.Drawing.Point(2, 106)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox7.Size = New System.Drawing.Size(436, 267)
        Me.GroupBox7.TabIndex = 3
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Addon Order / Visibility"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(2, 18)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox11)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox13)
        Me.SplitContainer1.Size = New System.Drawing.Size(432, 246)
        Me.SplitContainer1.SplitterDistance = 216
        Me.SplitContainer1.TabIndex = 7
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.VisibleAddons_lv)
        Me.GroupBox11.Controls.Add(Me.DeleteAddonsButton)
        Me.GroupBox11.Controls.Add(Me.OrderUp)
        Me.GroupBox11.Controls.Add(Me.OrderDown)
        Me.GroupBox11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox11.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(216, 246)
        Me.GroupBox11.TabIndex = 0
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Visible"
        '
        'VisibleAddons_lv
        '
        Me.VisibleAddons_lv.AllowDrop = True
        Me.VisibleAddons_lv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VisibleAddons_lv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader9})
        Me.VisibleAddons_lv.FullRowSelect = True
        Me.VisibleAddons_lv.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.VisibleAddons_lv.HideSelection = False
        Me.VisibleAddons_lv.Location = New System.Drawing.Point(8, 16)
        Me.VisibleAddons_lv.Name = "VisibleAddons_lv"
        Me.VisibleAddons_lv.ShowItemToolTips = True
        Me.VisibleAddons_lv.Size = New System.Drawing.Size(181, 222)
        Me.VisibleAddons_lv.TabIndex = 4
        Me.VisibleAddons_lv.UseCompatibleStateImageBehavior = False
        Me.VisibleAddons_lv.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Name"
        Me.ColumnHeader5.Width = 120
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Location"
        '
        'OrderUp
        '
        Me.OrderUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OrderUp.BackgroundImage = CType(resources.GetObject("OrderUp.BackgroundImage"), System.Drawing.Image)
        Me.OrderUp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.OrderUp.Location = New System.Drawing.Point(189, 16)
        Me.OrderUp.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.OrderUp.Name = "OrderUp"
        Me.OrderUp.Size = New System.Drawing.Size(24, 32)
        Me.OrderUp.TabIndex = 1
        Me.OrderUp.UseVisualStyleBackColor = True
        '
        'OrderDown
        '
        Me.OrderDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OrderDown.BackgroundImage = CType(resources.GetObject("OrderDown.BackgroundImage"), System.Drawing.Image)
        Me.OrderDown.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.OrderDown.Location = New System.Drawing.Point(189, 48)
        Me.OrderDown.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.OrderDown.Name = "OrderDown"
        Me.OrderDown.Size = New System.Drawing.Size(24, 32)
        Me.OrderDown.TabIndex = 2
        Me.OrderDown.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.HiddenAddons_lv)
        Me.GroupBox13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox13.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(212, 246)
        Me.GroupBox13.TabIndex = 0
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Hidden"
        '
        'HiddenAddons_lv
        '
        Me.HiddenAddons_lv.AllowDrop = True
        Me.HiddenAddons_lv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HiddenAddons_lv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader8, Me.ColumnHeader10})
        Me.HiddenAddons_lv.FullRowSelect = True
        Me.HiddenAddons_lv.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.HiddenAddons_lv.HideSelection = False
        Me.HiddenAddons_lv.Location = New System.Drawing.Point(8, 16)
        Me.HiddenAddons_lv.Name = "HiddenAddons_lv"
        Me.HiddenAddons_lv.ShowItemToolTips = True
        Me.HiddenAddons_lv.Size = New System.Drawing.Size(195, 222)
        Me.HiddenAddons_lv.TabIndex = 5
        Me.HiddenAddons_lv.UseCompatibleStateImageBehavior = False
        Me.HiddenAddons_lv.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Name"
        Me.ColumnHeader8.Width = 120
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Location"
        '
        'AddonListImg
        '
        Me.AddonListImg.ImageStream = CType(resources.GetObject("AddonListImg.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.AddonListImg.TransparentColor = System.Drawing.Color.Transparent
        Me.AddonListImg.Images.SetKeyName(0, "eye_closed.png")
        Me.AddonListImg.Images.SetKeyName(1, "eye.png")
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
        Me.AddonsList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6})
        Me.AddonsList.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddonsList.FullRowSelect = True
        Me.AddonsList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.AddonsList.HideSelection = False
        Me.AddonsList.Location = New System.Drawing.Point(8, 16)
        Me.AddonsList.Name = "AddonsList"
        Me.AddonsList.ShowItemToolTips = True
        Me.AddonsList.Size = New System.Drawing.Size(200, 264)
        Me.AddonsList.TabIndex = 1
        Me.AddonsList.UseCompatibleStateImageBehavior = False
        Me.AddonsList.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Addon Name"
        Me.ColumnHeader6.Width = 179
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
        Me.AddonGroupTree.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddonGroupTree.HideSelection = False
        Me.AddonGroupTree.ImageIndex = 0
        Me.AddonGroupTree.ImageList = Me.AddonTreeImageList
        Me.AddonGroupTree.Location = New System.Drawing.Point(8, 16)
        Me.AddonGroupTree.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.AddonGroupTree.Name = "AddonGroupTree"
        TreeNode1.Name = "Group1"
        TreeNode1.Tag = "Group"
        TreeNode1.Text = "Group 1"
        TreeNode2.ImageKey = "bricks.png"
        TreeNode2.Name = "Node0"
        TreeNode2.SelectedImageKey = "bricks.png"
        TreeNode2.Text = "Addons / Mods"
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
        'ServerInfoWorker
        '
        Me.ServerInfoWorker.WorkerReportsProgress = True
        '
        'VersionSelect_combo
        '
        Me.VersionSelect_combo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VersionSelect_combo.FormattingEnabled = True
        Me.VersionSelect_combo.Items.AddRange(New Object() {"ArmA II", "ArmA II - OA", "ArmA II - CO"})
        Me.VersionSelect_combo.Location = New System.Drawing.Point(376, 472)
        Me.VersionSelect_combo.Name = "VersionSelect_combo"
        Me.VersionSelect_combo.Size = New System.Drawing.Size(88, 21)
        Me.VersionSelect_combo.TabIndex = 20
        Me.VersionSelect_combo.Text = "ArmA II"
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(376, 456)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(78, 13)
        Me.Label20.TabIndex = 21
        Me.Label20.Text = "Game Version"
        '
        'Main_Form
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(478, 552)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.VersionSelect_combo)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.StartButton)
        Me.Controls.Add(Me.OnlineCheck)
        Me.Controls.Add(Me.HostGameCheck)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Name = "Main_Form"
        Me.Text = "ArmA II Launcher"
        Me.TreeViewContextMenu.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TrayContextMenu.ResumeLayout(False)
        Me.FavoritesContextMenu.ResumeLayout(False)
        Me.ExtApps.ResumeLayout(False)
        Me.ExtApps.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.Favorites.ResumeLayout(False)
        Me.ServerInfoGroup.ResumeLayout(False)
        Me.ServerInfoGroup.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.LaunchOptions.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.OAExe_GroupBox.ResumeLayout(False)
        Me.OAExe_GroupBox.PerformLayout()
        Me.A2Exe_GroupBox.ResumeLayout(False)
        Me.A2Exe_GroupBox.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.DelayBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.AddonOptions.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.AddonsAdv.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.CommentsGroup.ResumeLayout(False)
        Me.CommentsGroup.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
