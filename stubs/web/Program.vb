' Stand-in for the server-query web service and the launcher's update site, which this machine
' cannot reach. It listens on 127.0.0.1 at the given port and answers any host, so the launcher
' reaches it through http_proxy with its own URLs unchanged:
'   /xml/serverquery/ARMA2/<address:port>  the server's rules and players from servers.txt
'                                          (an unknown server gets 404)
'   any other path                         the file of that path under the site folder
' Run: mono web.exe PORT [SITE-FOLDER]; the site folder defaults to "site" beside web.exe.
Imports System.Net.Sockets

Module Program
    Private site As String

    Sub Main(ByVal args() As String)
        Dim here = IO.Path.GetDirectoryName(Reflection.Assembly.GetEntryAssembly().Location)
        site = If(args.Length > 1, args(1), IO.Path.Combine(here, "site"))
        Dim listener As New TcpListener(Net.IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Do
            Using client = listener.AcceptTcpClient(), stream = client.GetStream()
                Dim reader As New IO.StreamReader(stream)
                Dim request = reader.ReadLine()
                Do While reader.ReadLine() <> ""
                Loop
                Dim target = request.Split(" "c)(1)
                Dim body = Answer(Uri.UnescapeDataString(If(target.StartsWith("http://"), New Uri(target).AbsolutePath, target)))
                Dim status = If(body Is Nothing, "404 Not Found", "200 OK")
                If body Is Nothing Then body = Text.Encoding.ASCII.GetBytes("not found")
                Dim head = Text.Encoding.ASCII.GetBytes("HTTP/1.0 " & status & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                stream.Write(head, 0, head.Length)
                stream.Write(body, 0, body.Length)
            End Using
        Loop
    End Sub

    Private Function Answer(ByVal path As String) As Byte()
        Const query As String = "/xml/serverquery/ARMA2/"
        If path.StartsWith(query) Then
            Dim server = Servers.Load().FirstOrDefault(Function(s) s.Address = path.Substring(query.Length))
            If server Is Nothing Then Return Nothing
            Dim players = server.Players.Select(Function(p) New XElement("player",
                p.Zip(If(p.Length = 4, {"name", "clan", "deaths", "score"}, {"name", "deaths", "score"}), Function(value, name) New XElement(name, value))))
            Dim status As New XElement("hlsw", New XElement("serverstatus",
                New XElement("rules", server.Fields.Select(Function(f) New XElement("rule", New XAttribute("key", f.Key), f.Value))),
                New XElement("players", players)))
            Return Text.Encoding.UTF8.GetBytes(status.ToString())
        End If
        Dim file = IO.Path.Combine(site, path.TrimStart("/"c))
        Return If(IO.File.Exists(file), IO.File.ReadAllBytes(file), Nothing)
    End Function
End Module
