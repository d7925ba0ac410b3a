''' <summary>
''' A name-entry dialog whose NameProp reads NameBox's text; OK calls Main_Form.Save_Options, then
''' closes with an OK result, while Cancel closes with a Cancel result and saves nothing.
''' </summary>
Public Class ProfileName_Dialog
    Public ReadOnly Property NameProp() As String
        Get
            Return NameBox.Text
        End Get
    End Property

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Options are saved before DialogResult is set, so saving runs before the caller sees OK.
        Main_Form.Save_Options()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
