''' <summary>
''' Empty class with no members of its own in this code.
''' </summary>
Public Class PlayersListForm

End Class
