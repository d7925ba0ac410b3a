Imports ARMA2_Launcher

''' <summary>Fresh folders, game stand-ins and a started main form for each test.</summary>
Public Module Scratch
    ''' <summary>
    ''' Points ApplicationData at a new folder and returns the program's data folder in it. In the
    ''' runner's test domain there is no entry assembly, so the Visual Basic runtime names that
    ''' folder after the framework; the launcher's own folder (ApplicationData\company\product),
    ''' which a real run creates, is made here so that the start-up finds it as it would.
    ''' </summary>
    Public Function FreshUserData() As String
        ' Background workers report back on the window's thread, as under Application.Run.
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Dim root = NewFolder()
        Directory.CreateDirectory(Path.Combine(root, "Example Studio", "ArmA II Launcher"))
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", root)
        Return My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData
    End Function

    Public Function NewFolder() As String
        Dim folder = Path.Combine(Path.GetTempPath(), "a2l-tests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>Puts the game stand-in into the folder under the given name and returns its path.</summary>
    Public Function GameExe(folder As String, name As String) As String
        Dim exe = Path.Combine(folder, name)
        Directory.CreateDirectory(Path.GetDirectoryName(exe))
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "game.exe"), exe)
        Return exe
    End Function

    ''' <summary>The stand-in's record of its starts in that folder (name, working folder, arguments), after waiting for the count.</summary>
    Public Function Launches(folder As String, count As Integer) As List(Of String())
        Dim log = Path.Combine(folder, "game.log")
        Dim lines As New List(Of String())
        For i = 1 To 100
            If File.Exists(log) Then lines = File.ReadAllLines(log).Select(Function(l) l.Split(ControlChars.Tab)).ToList()
            If lines.Count >= count Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Return lines
    End Function

    ''' <summary>Opens the program's main form on a new data folder (first run, both questions answered No), then sets the game paths and refreshes.</summary>
    Public Function OpenMain(Optional a2exe As String = "", Optional oaexe As String = "") As Main_Form
        CloseMain()
        FreshUserData()
        Dim form = ARMA2_Launcher.My.MyProject.Forms.Main_Form
        Using New Dialogs(DialogResult.No, DialogResult.No)
            form.Show()
            Application.DoEvents()
        End Using
        form.a2exepath = a2exe
        form.A2Path_tb.Text = a2exe
        form.oaexepath = oaexe
        form.OAPath_tb.Text = oaexe
        form.RefreshToolbarButton.PerformClick()
        Return form
    End Function

    ''' <summary>Opens the main form again on the current data folder, as a later start does.</summary>
    Public Function Reopen() As Main_Form
        CloseMain()
        Dim form = ARMA2_Launcher.My.MyProject.Forms.Main_Form
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>Closes the main form and every other window a test left open.</summary>
    Public Sub CloseMain()
        For Each open In Application.OpenForms.Cast(Of Form).Reverse().ToList()
            open.Close()
        Next
        Dim main = ARMA2_Launcher.My.MyProject.Forms.m_Main_Form
        If main IsNot Nothing AndAlso Not main.IsDisposed Then main.Close()
        ' Dialogs shown modally stay undisposed; left to the finalizer, Mono's Windows Forms fail on
        ' them while the test domain unloads, so they are disposed here and the rest finalized now.
        For Each field In GetType(ARMA2_Launcher.My.MyProject.MyForms).GetFields().Where(Function(f) f.Name.StartsWith("m_"))
            TryCast(field.GetValue(ARMA2_Launcher.My.MyProject.Forms), Form)?.Dispose()
        Next
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub
End Module

''' <summary>Raises an event of a control as Windows Forms does, through its On... method.</summary>
Public Module Events
    Public Sub Raise(target As Object, onMethod As String, args As EventArgs)
        target.GetType().GetMethod(onMethod, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).Invoke(target, {args})
    End Sub
End Module

Public Module Waiting
    ''' <summary>Lets the window's messages and background workers run until the condition holds (at most ten seconds).</summary>
    Public Sub Pump(condition As Func(Of Boolean))
        For i = 1 To 200
            Application.DoEvents()
            If condition() Then Return
            Threading.Thread.Sleep(50)
        Next
    End Sub
End Module
