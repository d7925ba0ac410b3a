''' <summary>
''' Modal form that collects a favorite's description, IP address, port and password and exposes
''' them as read-only properties that the caller reads after the dialog returns OK. Cancel closes it
''' without any checks.
''' </summary>
Public Class Favorites_Dialog

    Public ReadOnly Property Description() As String
        Get
            Return DescriptionBox.Text
        End Get
    End Property

    Public ReadOnly Property IPAddress() As String
        Get
            Return IPBox.Text
        End Get
    End Property

    Public ReadOnly Property Port() As String
        Get
            ' In VB a string compared with Nothing equals the empty string, so an empty port box
            ' gives the default port 2302.
            If PortBox.Text <> Nothing Then
                Return PortBox.Text
            Else
                Return "2302"
            End If
        End Get
    End Property

    Public ReadOnly Property Password() As String
        Get
            Return PasswordBox.Text
        End Get
    End Property

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Only the description and IP address are required. Port and password may be blank, and
        ' the dialog stays open with a message until both required boxes are filled.
        If DescriptionBox.Text <> Nothing And IPBox.Text <> Nothing Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            MsgBox("Please fill in all required fields.")
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
