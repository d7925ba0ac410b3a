''' <summary>Gives each test a fresh per-user data folder of its own.</summary>
Public Module Scratch
    ''' <summary>
    ''' Points ApplicationData at a new folder and returns the program's data folder in it. In the
    ''' runner's test domain there is no entry assembly, so the Visual Basic runtime names that
    ''' folder after the framework; the launcher's own folder (ApplicationData\company\product),
    ''' which a real run creates, is made here so that the start-up finds it as it would.
    ''' </summary>
    Public Function FreshUserData() As String
        Dim root = Path.Combine(Path.GetTempPath(), "a2l-tests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(root, "Example Studio", "ArmA II Launcher"))
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", root)
        Return My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData
    End Function
End Module
