''' <summary>
''' Dialog for choosing an external application: the browse button fills Path_tb from a single-file
''' picker, and OK or Cancel closes the form with the matching DialogResult for the caller to read.
''' </summary>
Public Class ExtApp_dialog

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub PathBrowse_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PathBrowse_btn.Click
        Dim Fdialog As New OpenFileDialog
        With Fdialog
            .Title = "Select Application"
            .Multiselect = False
            ' Cancelling the picker leaves Path_tb unchanged.
            If Fdialog.ShowDialog = DialogResult.OK Then
                Path_tb.Text = Fdialog.FileName
            End If
        End With
    End Sub
End Class
