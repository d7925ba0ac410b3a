Public Class ProfileName_Dialog
    Public ReadOnly Property NameProp() As String
        Get
            Return NameBox.Text
        End Get
    End Property

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Path is the per-user application data folder, then Profiles, then the item selected in
        ' Profile_Dialog's list.
        Main_Form.savepath = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles\" & Profile_Dialog.ProfilesBox.SelectedItem
        Main_Form.Save_Options()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
