Imports ARMA2_Launcher

''' <summary>
''' Tests of the parameter string, starting the game and external apps, the external app list, and
''' the window's tray behaviour and placement, each on a form opened by OpenMain.
''' </summary>
Public Class LaunchTests
    Implements IDisposable

    ''' <summary>
    ''' Closes the main form after each test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseMain()
    End Sub

    ''' <summary>
    ''' Answers the app dialog by filling its fields and pressing OK inside the modal loop; the
    ''' parameters are always "-" plus the description. The timer is stopped before returning, and
    ''' the returned object lets a caller count the dialogs seen.
    ''' </summary>
    Private Shared Function AddApp(form As Main_Form, description As String, exe As String, mode As String) As Dialogs
        Dim answers As New Dialogs(Sub(f)
                                       Dim d = CType(f, ExtApp_dialog)
                                       d.Description_tb.Text = description
                                       d.Path_tb.Text = exe
                                       d.Parameters_tb.Text = "-" & description
                                       d.Startup_combo.SelectedItem = mode
                                       d.OK_Button.PerformClick()
                                   End Sub)
        form.ExtAppAdd_btn.PerformClick()
        answers.Dispose()
        Return answers
    End Function

    ''' <summary>The options build the Parameters string, are saved with the profile and come back at the next start.</summary>
    <Fact>
    Public Sub OptionsBuildTheParameterStringAndComeBackAtTheNextStart()
        ' A profile folder named Bob is created under HOME first, so that Bob can be chosen in
        ' ProfileCombo.
        Directory.CreateDirectory(Path.Combine(Environment.GetEnvironmentVariable("HOME"), "ArmA 2 Other Profiles", "Bob"))
        Dim game = NewFolder()
        Dim form = OpenMain(GameExe(game, "arma2.exe"), GameExe(game, "arma2oa.exe"))
        form.ProfileCheck.Checked = True
        form.ProfileCombo.SelectedItem = "Bob"
        form.SplashCheck.Checked = True
        form.WindowCheck.Checked = True
        form.XPCheck.Checked = True
        form.PauseCheck.Checked = True
        form.WorldCheck.Checked = True
        form.WorldCombo.SelectedItem = "Utes"
        form.FilePatchCheck.Checked = True
        form.ScriptErrorsCheck.Checked = True
        form.MemCheck.Checked = True
        form.MemCombo.SelectedItem = "1024"
        form.CPUCheck.Checked = True
        ' CPU index 0 gives -cpuCount=1.
        form.CPUCombo.SelectedIndex = 0
        form.AddParametersBox.Text = "-extra"
        form.IPBox.Text = "127.0.0.2"
        form.PortBox.Text = "2302"
        form.PasswordBox.Text = "pw"
        form.OnlineCheck.Checked = True
        ' The expected string fixes the order: quoted name, then the switches, then connect or
        ' host, then the additional text last. FilePatchCheck yields -noFilePatching.
        Dim options = " ""-name=Bob"" -nosplash -window -winxp -noPause -world=Utes -noFilePatching -showScriptErrors -maxMem=1024 -cpuCount=1"
        Assert.Equal(options & " -connect=127.0.0.2 -port=2302 -password=pw -extra", form.TextBox1.Text)
        ' While online play is checked, Host is disabled.
        Assert.False(form.HostGameCheck.Enabled)

        form.OnlineCheck.Checked = False
        form.HostGameCheck.Checked = True
        Assert.Equal(options & " -host -extra", form.TextBox1.Text)
        form.HostGameCheck.Checked = False
        form.VersionSelect_combo.SelectedIndex = 1
        ' Version index 1 puts a quoted -mod=Expansion directly before the options, with no space
        ' between.
        Assert.Equal("""-mod=Expansion""" & options & " -extra", form.TextBox1.Text)
        form.RefreshToolbarButton.PerformClick()

        ' The version, options, address and password are expected back after the restart.
        form = Reopen()
        Assert.Equal("""-mod=Expansion""" & options & " -extra", form.TextBox1.Text)
        Assert.Equal("127.0.0.2", form.IPBox.Text)
        Assert.Equal("pw", form.PasswordBox.Text)
    End Sub

    ''' <summary>The -mod prefix for each game version, with beta on and off.</summary>
    <Fact>
    Public Sub ModPrefixFollowsTheGameVersionAndBeta()
        Dim a2 = NewFolder(), oa = NewFolder()
        Dim form = OpenMain(GameExe(a2, "arma2.exe"), GameExe(oa, "arma2oa.exe"))
        ' With no option set the string is a single space.
        Assert.Equal(" ", form.TextBox1.Text)
        form.A2BetaPath_tb.Text = GameExe(a2, "beta\arma2.exe")
        form.OABetaPath_tb.Text = GameExe(oa, "Expansion\beta\arma2oa.exe")
        form.BetaCheck.Checked = True
        Assert.Equal("""-mod=beta"" ", form.TextBox1.Text)
        form.VersionSelect_combo.SelectedIndex = 1
        ' With beta on, index 1 gives the two Expansion\beta entries. Index 2 puts the full A2
        ' folder, Expansion and ca ahead of them, and turning beta off drops only the beta
        ' entries.
        Assert.Equal("""-mod=Expansion\beta;Expansion\beta\Expansion"" ", form.TextBox1.Text)
        form.VersionSelect_combo.SelectedIndex = 2
        Assert.Equal("""-mod=" & a2 & ";Expansion;ca;Expansion\beta;Expansion\beta\Expansion"" ", form.TextBox1.Text)
        form.BetaCheck.Checked = False
        Assert.Equal("""-mod=" & a2 & ";Expansion;ca"" ", form.TextBox1.Text)
    End Sub

    ''' <summary>-connect and -port only as a pair, the password only with them.</summary>
    <Fact>
    Public Sub ConnectNeedsAddressAndPortAndPasswordNeedsBoth()
        Dim form = OpenMain(GameExe(NewFolder(), "arma2.exe"))
        form.OnlineCheck.Checked = True
        form.IPBox.Text = "127.0.0.2"
        form.PasswordBox.Text = "pw"
        ' Address and password without a port give nothing. Once the port is set all three appear,
        ' and clearing the password drops only the password.
        Assert.Equal(" ", form.TextBox1.Text)
        form.PortBox.Text = "2302"
        Assert.Equal(" -connect=127.0.0.2 -port=2302 -password=pw ", form.TextBox1.Text)
        form.PasswordBox.Text = ""
        Assert.Equal(" -connect=127.0.0.2 -port=2302 ", form.TextBox1.Text)
    End Sub

    ''' <summary>Start Game starts the fitting external apps, then the game in its folder with the parameters, then hides; the tray's Start waits out the delay; a path chosen after the version is started with its parameters.</summary>
    <Fact>
    Public Sub StartGameStartsAppsAndTheGameThenAppliesOnGameStart()
        Dim game = NewFolder(), apps = NewFolder()
        Dim form = OpenMain(GameExe(game, "arma2.exe"))
        ' One app is set to Enable and one to Multiplayer Only. The play is offline, so only
        ' always.exe is expected to start.
        AddApp(form, "always", GameExe(apps, "always.exe"), "Enable")
        AddApp(form, "online", GameExe(apps, "online.exe"), "Multiplayer Only")
        form.SplashCheck.Checked = True
        ' Index 2 of GameStartCombo is the choice under which the form hides after starting.
        form.GameStartCombo.SelectedIndex = 2
        form.StartButton.PerformClick()

        Dim started = Launches(game, 1)
        ' A launch record holds the executable name, the folder it ran in, then its arguments. The
        ' app's record is compared without its second entry.
        Assert.Equal({"arma2.exe", game, "-nosplash"}, started.Single())
        Assert.Equal({"always.exe", "-always"}, Launches(apps, 1).Single().Where(Function(f, i) i <> 1))
        Assert.False(form.Visible)

        form.DelayBox.Value = 1
        ' With a 1-second delay, the tray's Start shows a Delay_Dialog. The action only checks its
        ' type and leaves it open; the game still starts a second time.
        Using counting As New Dialogs(Sub(f) Assert.IsType(Of Delay_Dialog)(f))
            form.StartArmAIIToolStripMenuItem.PerformClick()
            Assert.Single(counting.Seen)
        End Using
        Assert.Equal(2, Launches(game, 2).Count)

        ' A version chosen before its path: the path then chosen with Browse rebuilds the parameters.
        form.Show()
        form.TabControl1.SelectedTab = form.LaunchOptions
        Using answers As New Dialogs(DialogResult.OK)
            ' Choosing version 1 shows one message, answered OK; the OA path is then picked
            ' through the file dialog.
            form.VersionSelect_combo.SelectedIndex = 1
            Assert.Single(answers.Seen)
        End Using
        Dim oagame = NewFolder()
        form.GamePathDialog.FileName = GameExe(oagame, "arma2oa.exe")
        Using New Dialogs(Dialogs.Open)
            form.SelectOAPath_btn.PerformClick()
        End Using
        form.DelayBox.Value = 0
        form.StartButton.PerformClick()
        ' The OA game runs in its own folder, with -mod=Expansion ahead of the options.
        Assert.Equal({"arma2oa.exe", oagame, "-mod=Expansion", "-nosplash"}, Launches(oagame, 1).Single())
    End Sub

    ''' <summary>A cancelled delay starts no game, and a missing executable path gives its message and starts nothing.</summary>
    <Fact>
    Public Sub CancelledDelayOrMissingPathStartsNothing()
        Dim game = NewFolder()
        Dim form = OpenMain(GameExe(game, "arma2.exe"))
        form.DelayBox.Value = 5
        ' A 5-second delay is cancelled at its dialog. After that, an empty A2 path with no delay
        ' shows a single message.
        Using answers As New Dialogs(DialogResult.Cancel)
            form.StartButton.PerformClick()
            Assert.Single(answers.Seen)
        End Using
        form.A2Path_tb.Text = ""
        form.DelayBox.Value = 0
        Using answers As New Dialogs(DialogResult.OK)
            form.StartButton.PerformClick()
            Assert.Single(answers.Seen)
        End Using
        ' The pause gives any started game time to leave game.log in its folder; none may appear.
        Threading.Thread.Sleep(1500)
        Assert.False(File.Exists(Path.Combine(game, "game.log")))
    End Sub

    ''' <summary>Which external apps start in each mode.</summary>
    <Fact>
    Public Sub ExternalAppsStartByModeAndPlayOnline()
        Dim game = NewFolder(), apps = NewFolder()
        Dim form = OpenMain(GameExe(game, "arma2.exe"))
        AddApp(form, "enabled", GameExe(apps, "enabled.exe"), "Enable")
        AddApp(form, "single", GameExe(apps, "single.exe"), "Singleplayer Only")
        AddApp(form, "multi", GameExe(apps, "multi.exe"), "Multiplayer Only")
        AddApp(form, "disabled", GameExe(apps, "disabled.exe"), "Disable")
        ' An offline start launches enabled and single, and an online start launches enabled and
        ' multi; disabled never starts. That makes four launches, sorted by name for the
        ' comparison.
        form.StartButton.PerformClick()
        Launches(game, 1)
        form.IPBox.Text = "127.0.0.2"
        form.PortBox.Text = "2302"
        form.OnlineCheck.Checked = True
        form.StartButton.PerformClick()
        Launches(game, 2)
        Dim started = Launches(apps, 4).Select(Function(l) l(0)).OrderBy(Function(n) n)
        Threading.Thread.Sleep(500)
        Assert.Equal({"enabled.exe", "enabled.exe", "multi.exe", "single.exe"}, started)
    End Sub

    ''' <summary>External apps are added (description and path required), edited, set to each mode with its icon, deleted, and kept in LaunchOptions.xml.</summary>
    <Fact>
    Public Sub ExternalAppsAreAddedEditedSetAndDeletedAndKept()
        Dim form = OpenMain(GameExe(NewFolder(), "arma2.exe"))
        form.TabControl1.SelectedTab = form.ExtApps
        ' An empty description is refused: two dialogs are seen and no row is added.
        Dim missing = AddApp(form, "", "/bin/true", "Enable")
        Assert.Equal(2, missing.Seen.Count)
        Assert.Empty(form.ExtApps_lv.Items)

        AddApp(form, "one", "/opt/one.exe", "Singleplayer Only")
        AddApp(form, "two", "/opt/two.exe", "Enable")
        ' Each mode has its own icon; Singleplayer Only shows singleplayer.png.
        Assert.Equal("singleplayer.png", form.ExtApps_lv.Items(0).ImageKey)
        form.ExtApps_lv.Items(1).Selected = True
        Using New Dialogs(Sub(f)
                              Dim d = CType(f, ExtApp_dialog)
                              d.Description_tb.Text = "second"
                              d.Path_tb.Text = "/opt/second.exe"
                              d.OK_Button.PerformClick()
                          End Sub)
            form.ExtAppEdit_btn.PerformClick()
        End Using
        Assert.Equal({"second", "/opt/second.exe", ""}, form.ExtApps_lv.Items(1).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))
        ' The mode buttons act on the selected row, setting its Tag and icon together.
        form.ExtAppMulti_btn.PerformClick()
        Assert.Equal({"multiplayer", "multiplayer.png"}, {form.ExtApps_lv.Items(1).Tag, form.ExtApps_lv.Items(1).ImageKey})
        form.ExtAppDisable_btn.PerformClick()
        form.ExtApps_lv.Items(1).Selected = False
        form.ExtApps_lv.Items(0).Selected = True
        form.ExtAppEnable_btn.PerformClick()
        form.ExtApps_lv.Items(0).Selected = False

        form = Reopen()
        form.TabControl1.SelectedTab = form.ExtApps
        ' After a restart, each app's mode and icon are read back from the saved options.
        Assert.Equal({"one|enabled|enable.png", "second|disabled|disable.png"}, form.ExtApps_lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & "|" & i.Tag & "|" & i.ImageKey))
        form.ExtApps_lv.Items(0).Selected = True
        form.ExtAppDelete_btn.PerformClick()
        ' The deletion persists, so only the edited app returns.
        form = Reopen()
        Assert.Equal("second", form.ExtApps_lv.Items.Cast(Of ListViewItem).Single().Text)
    End Sub

    ''' <summary>The tray toggles the window, Reset Window Position centres it, the size keeps its minimum, and size and position come back.</summary>
    <Fact>
    Public Sub TrayTogglesTheWindowAndSizeAndPositionAreKept()
        Dim form = OpenMain()
        ' A double click on the tray icon hides the visible form, and a second one shows it again;
        ' the menu item toggles it the same way.
        Raise(form.TrayIcon, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
        Assert.False(form.Visible)
        form.ShowHideArmAIILauncherToolStripMenuItem.PerformClick()
        Assert.True(form.Visible)
        form.ShowHideArmAIILauncherToolStripMenuItem.PerformClick()
        Assert.False(form.Visible)
        Raise(form.TrayIcon, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
        Assert.True(form.Visible)

        ' On resize end a width of 300 is raised to the 494 minimum, while the height of 700 is
        ' kept.
        form.Size = New Size(300, 700)
        Raise(form, "OnResizeEnd", EventArgs.Empty)
        Assert.Equal(New Size(494, 700), form.Size)
        form.ResetWindowPositionToolStripMenuItem.PerformClick()
        Dim area = Screen.PrimaryScreen.WorkingArea
        ' Centring is checked within one pixel either way, which allows for integer division.
        Assert.InRange(form.Left - (area.Width - form.Width) \ 2, -1, 1)
        form.Location = New Point(40, 50)

        ' The moved position and the adjusted size are both expected back at the next start.
        form = Reopen()
        Assert.Equal(New Point(40, 50), form.Location)
        Assert.Equal(New Size(494, 700), form.Size)
    End Sub
End Class
