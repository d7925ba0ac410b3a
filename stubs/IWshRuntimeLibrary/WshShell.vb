' Stand-in for Windows Script Host's shortcut object (COM), which this machine cannot have. It holds
' only the members the launcher calls; Save writes the shortcut's fields to its file as Name=Value
' lines, so that a run can read them back.
Namespace IWshRuntimeLibrary

    Public Interface IWshShortcut
        Property TargetPath As String
        Property Arguments As String
        Property WindowStyle As Integer
        Property Description As String
        Property WorkingDirectory As String
        Property IconLocation As String
        Sub Save()
    End Interface

    Public Class WshShell
        Public Function CreateShortcut(ByVal PathLink As String) As IWshShortcut
            Return New WshShortcut(PathLink)
        End Function
    End Class

    Public Class WshShortcut
        Implements IWshShortcut

        Private ReadOnly FullName As String

        Public Sub New(ByVal PathLink As String)
            FullName = PathLink
        End Sub

        Public Property TargetPath As String Implements IWshShortcut.TargetPath
        Public Property Arguments As String Implements IWshShortcut.Arguments
        Public Property WindowStyle As Integer Implements IWshShortcut.WindowStyle
        Public Property Description As String Implements IWshShortcut.Description
        Public Property WorkingDirectory As String Implements IWshShortcut.WorkingDirectory
        Public Property IconLocation As String Implements IWshShortcut.IconLocation

        Public Sub Save() Implements IWshShortcut.Save
            System.IO.File.WriteAllLines(FullName, {
                "TargetPath=" & TargetPath,
                "Arguments=" & Arguments,
                "WindowStyle=" & WindowStyle,
                "Description=" & Description,
                "WorkingDirectory=" & WorkingDirectory,
                "IconLocation=" & IconLocation})
        End Sub
    End Class

End Namespace
