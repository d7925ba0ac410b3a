''' <summary>
''' Collects a shortcut name and a target folder in a modal dialog. OK and Cancel each set
''' DialogResult before closing, so the caller can tell the outcome and then read the boxes.
''' </summary>
Public Class ShortcutDialog

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub SetShortCutLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetShortCutLocation.Click
        Dim shortcutFolderBrowser As DialogResult = FolderBrowserDialog1.ShowDialog
        ' A cancelled folder browser leaves any earlier path in the box unchanged.
        If shortcutFolderBrowser = System.Windows.Forms.DialogResult.OK Then
            ShortCutLocBox.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub ShortcutDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Clearing both boxes on each load stops a reopened dialog from showing the previous
        ' entries.
        ShortcutNameBox.Clear()
        ShortCutLocBox.Clear()
    End Sub
End Class
