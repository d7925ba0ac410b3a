Partial Class Main_Form
    Inherits System.Windows.Forms.Form

    Friend WithEvents UpdateToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents CreateShortcutToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents DelayBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FavServerInfo As System.Windows.Forms.ListView
    Friend WithEvents FavMissionCol As System.Windows.Forms.ColumnHeader
    Friend WithEvents FavMapCol As System.Windows.Forms.ColumnHeader
    Friend WithEvents FavModsCol As System.Windows.Forms.ColumnHeader
    Friend WithEvents FavPlayersCol As System.Windows.Forms.ColumnHeader
    Friend WithEvents FavPingCol As System.Windows.Forms.ColumnHeader
    Friend WithEvents ServerInfoWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ProfileToolBarButton As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents AddonListImg As System.Windows.Forms.ImageList
    Friend WithEvents VisibleAddons_lv As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents AddonCountStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents OldDataCleanupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddonsList As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents BetaLink As System.Windows.Forms.LinkLabel
    Friend WithEvents DeleteAddonsButton As System.Windows.Forms.Button
    Friend WithEvents CheckAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UncheckAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckAllThisGroupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UncheckAllThisGroupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddonDirList As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VersionSelect_combo As System.Windows.Forms.ComboBox
    Friend WithEvents OAPath_tb As System.Windows.Forms.TextBox
    Friend WithEvents SelectOAPath_btn As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OAExe_GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents HiddenAddons_lv As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents tmrlvscroll As System.Windows.Forms.Timer
    Friend WithEvents SelectOABetaPath_btn As System.Windows.Forms.Button
    Friend WithEvents OABetaPath_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label

End Class
