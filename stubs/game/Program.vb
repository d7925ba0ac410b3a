' Stand-in for the game executables and the helper programs the launcher starts, which this machine
' cannot have. Copy or name it as the game's executable (arma2.exe, arma2oa.exe, beta\arma2.exe ...).
' Each start appends one line to game.log beside the executable: the executable's name, the working
' folder and each argument, separated by tabs, so that a launch can be read back.
Module Program
    Sub Main(ByVal args() As String)
        Dim exe As String = Reflection.Assembly.GetEntryAssembly().Location
        Dim fields As New List(Of String) From {IO.Path.GetFileName(exe), Environment.CurrentDirectory}
        fields.AddRange(args)
        Dim log As String = IO.Path.Combine(IO.Path.GetDirectoryName(exe), "game.log")
        ' Helpers and the game start together; a lock file, made only where none is, keeps each
        ' line whole (Mono shares no file locks between processes).
        Dim lock As IO.FileStream = Nothing
        For i = 1 To 500
            Try
                lock = New IO.FileStream(log & ".lock", IO.FileMode.CreateNew, IO.FileAccess.Write, IO.FileShare.None, 1, IO.FileOptions.DeleteOnClose)
                Exit For
            Catch ex As IO.IOException
                Threading.Thread.Sleep(10)
            End Try
        Next
        IO.File.AppendAllText(log, String.Join(vbTab, fields) & Environment.NewLine)
        If lock IsNot Nothing Then lock.Dispose()
    End Sub
End Module
