' Stand-in for the server-list tool the browser runs, which this machine cannot have. It answers
' "-n game -X \field\field... -o file" from servers.txt: one line a server of that game, its
' address:port, then \field\value for each asked field in the asked order.
' Mono starts a program with its argument string parsed as a POSIX shell would, which drops the
' backslashes of the -X list; the field names then arrive run together and are told apart again by
' the field names servers.txt holds, longest first.
Module Program
    Sub Main(ByVal args() As String)
        Dim game As String = "", fields As String = "", output As String = ""
        For i = 0 To args.Length - 2
            Select Case args(i)
                Case "-n" : game = args(i + 1)
                Case "-X" : fields = args(i + 1)
                Case "-o" : output = args(i + 1)
            End Select
        Next
        Dim all = Servers.Load()
        Dim known = all.SelectMany(Function(s) s.Fields.Keys).Distinct().OrderByDescending(Function(k) k.Length).ToList()
        Dim asked As New List(Of String)
        If fields.Contains("\") Then
            asked.AddRange(fields.Split({"\"c}, StringSplitOptions.RemoveEmptyEntries))
        Else
            Dim rest = fields
            Dim name = known.FirstOrDefault(Function(k) rest.StartsWith(k))
            Do While name IsNot Nothing
                asked.Add(name)
                rest = rest.Substring(name.Length)
                name = known.FirstOrDefault(Function(k) rest.StartsWith(k))
            Loop
        End If
        Dim lines As New List(Of String)
        For Each server In all.Where(Function(s) s.Field("game") = game)
            lines.Add(server.Address & String.Concat(asked.Select(Function(f) "\" & f & "\" & server.Field(f))))
        Next
        IO.File.WriteAllLines(output, lines)
    End Sub
End Module
