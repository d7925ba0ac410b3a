' Part of the server stand-ins (gslist and web): reads servers.txt, the one file that describes the
' game servers for both.
Public Class Server
    Public Address As String
    Public ReadOnly Fields As New Dictionary(Of String, String)
    Public ReadOnly Players As New List(Of String())

    Public Function Field(ByVal name As String) As String
        Dim value As String = Nothing
        Fields.TryGetValue(name, value)
        Return value
    End Function
End Class

Public Module Servers
    ''' <summary>The servers in servers.txt beside the running stand-in.</summary>
    Public Function Load() As List(Of Server)
        Dim file = IO.Path.Combine(IO.Path.GetDirectoryName(Reflection.Assembly.GetEntryAssembly().Location), "servers.txt")
        Dim list As New List(Of Server)
        For Each raw In IO.File.ReadAllLines(file)
            Dim line = raw.Trim()
            If line.StartsWith("[") Then
                list.Add(New Server With {.Address = line.Trim("["c, "]"c)})
            ElseIf line.StartsWith("player=") Then
                list.Last().Players.Add(line.Substring(7).Split("|"c))
            ElseIf line.Contains("=") AndAlso Not line.StartsWith("#") Then
                list.Last().Fields(line.Substring(0, line.IndexOf("="c))) = line.Substring(line.IndexOf("="c) + 1)
            End If
        Next
        Return list
    End Function
End Module
