''' <summary>
''' Declares an empty public class with no members, fields or behavior yet.
''' </summary>
Public Class ArmA2Launcher

End Class
