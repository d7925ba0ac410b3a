''' <summary>
''' Dialog that collects a shortcut name and folder: loading clears the name and prefills the folder
''' from the saved setting, browsing updates both box and setting, and OK or Cancel closes with the
''' matching result.
''' </summary>
Public Class Shortcut_Dialog
    'OK
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub SetShortCutLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetShortCutLocation.Click
        ' In VB, comparing a string with Nothing also matches an empty string, so an empty box
        ' keeps the browser's default path.
        If ShortCutLocBox.Text <> Nothing Then FolderBrowserDialog1.SelectedPath = ShortCutLocBox.Text
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ShortCutLocBox.Text = FolderBrowserDialog1.SelectedPath
            ' Saved at once, so Cancel does not undo it.
            My.Settings.shortcutlocation = ShortCutLocBox.Text
        End If
    End Sub

    Private Sub ShortcutDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ShortcutNameBox.Clear()
        ShortCutLocBox.Text = My.Settings.shortcutlocation
    End Sub
End Class
