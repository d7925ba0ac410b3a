Partial Class Main_Form
    Inherits System.Windows.Forms.Form

    Friend WithEvents FavoritesList As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents RemoveFavButton As System.Windows.Forms.Button
    Friend WithEvents EditFavButton As System.Windows.Forms.Button
    Friend WithEvents AddFavButton As System.Windows.Forms.Button
    Friend WithEvents ServerBrowserButton As System.Windows.Forms.Button
    Friend WithEvents LaunchOptions As System.Windows.Forms.TabPage
    Friend WithEvents SelectA2BetaPath_btn As System.Windows.Forms.Button
    Friend WithEvents A2BetaPath_tb As System.Windows.Forms.TextBox
    Friend WithEvents A2Exe_GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents A2Path_tb As System.Windows.Forms.TextBox
    Friend WithEvents SelectA2Path_btn As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ProfileCombo As System.Windows.Forms.ComboBox
    Friend WithEvents ProfileCheck As System.Windows.Forms.CheckBox
    Friend WithEvents BetaCheck As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents AddParametersBox As System.Windows.Forms.TextBox
    Friend WithEvents ScriptErrorsCheck As System.Windows.Forms.CheckBox
    Friend WithEvents WorldCombo As System.Windows.Forms.ComboBox
    Friend WithEvents FilePatchCheck As System.Windows.Forms.CheckBox
    Friend WithEvents WorldCheck As System.Windows.Forms.CheckBox
    Friend WithEvents PauseCheck As System.Windows.Forms.CheckBox
    Friend WithEvents WindowCheck As System.Windows.Forms.CheckBox
    Friend WithEvents SplashCheck As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GameStartCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents XPCheck As System.Windows.Forms.CheckBox
    Friend WithEvents MemCheck As System.Windows.Forms.CheckBox
    Friend WithEvents CPUCheck As System.Windows.Forms.CheckBox
    Friend WithEvents CPUCombo As System.Windows.Forms.ComboBox
    Friend WithEvents MemCombo As System.Windows.Forms.ComboBox
    Friend WithEvents AddonOptions As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents RemoveModDirButton As System.Windows.Forms.Button
    Friend WithEvents AddModDirButton As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents OrderDown As System.Windows.Forms.Button
    Friend WithEvents OrderUp As System.Windows.Forms.Button
    Friend WithEvents AddonsAdv As System.Windows.Forms.TabPage
    Friend WithEvents CommentsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents CommentsBox As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents AddonGroupTree As System.Windows.Forms.TreeView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl

End Class
