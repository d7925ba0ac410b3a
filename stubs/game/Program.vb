' Stand-in for the game executables and the helper programs the launcher starts, which this machine
' cannot have. Copy or name it as the game's executable (arma2.exe, arma2oa.exe, beta\arma2.exe ...).
' Each start appends one line to game.log beside the executable: the executable's name, the working
' folder and each argument, separated by tabs, so that a launch can be read back.
Module Program
    Sub Main(ByVal args() As String)
        Dim exe As String = Reflection.Assembly.GetEntryAssembly().Location
        Dim fields As New List(Of String) From {IO.Path.GetFileName(exe), Environment.CurrentDirectory}
        fields.AddRange(args)
        IO.File.AppendAllText(IO.Path.Combine(IO.Path.GetDirectoryName(exe), "game.log"), String.Join(vbTab, fields) & Environment.NewLine)
    End Sub
End Module
