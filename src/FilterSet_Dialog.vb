''' <summary>
''' Modal form that asks for a filter set name and returns it through FiltersetName. OK and Cancel
''' set the matching DialogResult and close the form.
''' </summary>
Public Class FilterSet_Dialog

    Public ReadOnly Property FiltersetName() As String
        Get
            Return NameBox.Text
        End Get
    End Property

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub FilterSetDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The name box starts empty on load. OK does not check it, so OK without typing returns an
        ' empty name.
        NameBox.Clear()
    End Sub
End Class
