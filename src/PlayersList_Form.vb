''' <summary>
''' Form class that declares no members or handlers of its own.
''' </summary>
Public Class PlayersList_Form

End Class
