Imports ARMA2_Launcher

''' <summary>
''' Each test opens its own data folder. Dispose closes every window, so profile switches from one
''' test do not reach the next.
''' </summary>
Public Class ProfileTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseMain()
    End Sub

    ''' <summary>
    ''' The handler fills a ProfileName_Dialog, which is used for New, Rename and Duplicate, and
    ''' confirms it.
    ''' </summary>
    Private Shared Function Named(name As String) As Action(Of Form)
        Return Sub(f)
                   CType(f, ProfileName_Dialog).NameBox.Text = name
                   CType(f, ProfileName_Dialog).OK_Button.PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' Single throws if no drop-down item, or more than one, has the profile's name, so a missing
    ''' profile fails here. Raising OnDropDownItemClicked switches profile as a click would.
    ''' </summary>
    Private Shared Sub SwitchTo(form As Main_Form, profile As String)
        Dim item = form.ProfileToolBarButton.DropDownItems.Cast(Of ToolStripItem).Single(Function(i) i.Text = profile)
        Raise(form.ProfileToolBarButton, "OnDropDownItemClicked", New ToolStripItemClickedEventArgs(item))
    End Sub

    ''' <summary>Profile_Dialog makes, renames, duplicates and removes profiles, OK switches to the selected one, the drop-down switches directly, and each profile keeps its own options.</summary>
    <Fact>
    Public Sub ProfilesAreManagedAndEachKeepsItsOwnOptions()
        Dim game = NewFolder()
        Dim form = OpenMain(GameExe(game, "arma2.exe"))
        form.XPCheck.Checked = True
        ' XP and beta are set in Default only. They are checked later to show that each profile
        ' keeps its own.
        form.BetaCheck.Checked = True
        Dim betaexe = GameExe(Path.Combine(game, "beta"), "arma2.exe")
        ' The path is preset on the form's file dialog, which Dialogs.Open then accepts, so the
        ' beta path is chosen as a user would choose it.
        form.GamePathDialog.FileName = betaexe
        form.TabControl1.SelectedTab = form.LaunchOptions
        Using New Dialogs(Dialogs.Open)
            form.SelectA2BetaPath_btn.PerformClick()
        End Using
        ' "default" names the Default profile's folder, so New and Duplicate add nothing.
        Dim listed As String() = Nothing
        ' Six dialogs are answered in order: the profile dialog, three name prompts for Second,
        ' "default" and "DEFAULT", and two questions answered No.
        Using answers As New Dialogs(Sub(f)
                                         Dim d = CType(f, Profile_Dialog)
                                         d.NewButton.PerformClick()
                                         d.NewButton.PerformClick()
                                         d.DuplicateButton.PerformClick()
                                         listed = d.ProfilesBox.Items.Cast(Of String).OrderBy(Function(n) n).ToArray()
                                         d.ProfilesBox.SelectedItem = "Second"
                                         d.OK_Button.PerformClick()
                                     End Sub, Named("Second"), Named("default"), Named("DEFAULT"), Sub(f) f.DialogResult = DialogResult.No, Sub(f) f.DialogResult = DialogResult.No)
            form.ProfileToolBarButton.PerformButtonClick()
            Assert.Equal(6, answers.Seen.Count)
        End Using
        ' "DEFAULT" collides with Default as well as "default" does, so only one profile was
        ' added.
        Assert.Equal({"Default", "Second"}, listed)
        Assert.Equal("Second", form.ProfileLabel.Text)
        ' Second starts without Default's XP choice.
        Assert.False(form.XPCheck.Checked)
        form.WindowCheck.Checked = True

        ' Switching away saves Second's options into its own folder. The file read next lies
        ' beside Default's folder.
        SwitchTo(form, "Default")
        ' The new profile's options hold no beta path of the profile before it.
        Assert.DoesNotContain(betaexe, File.ReadAllText(Path.Combine(form.savepath, "..", "Second", "LaunchOptions.xml")))
        ' Default kept XP and beta and never received Second's window option.
        Assert.Equal({True, True, False}, {form.XPCheck.Checked, form.BetaCheck.Checked, form.WindowCheck.Checked})
        SwitchTo(form, "Second")
        Assert.Equal("Second", form.ProfileLabel.Text)
        ' A later start opens the profile that was current when the form closed.
        form = Reopen()
        Assert.Equal("Second", form.ProfileLabel.Text)
        Assert.Equal({False, True}, {form.XPCheck.Checked, form.WindowCheck.Checked})

        ' Every profile folder sits under the parent of the current profile's folder.
        Dim profiles = Path.Combine(form.savepath, "..")
        ' The answers cover: Rename turns the current Second into Third; Duplicate copies Default
        ' as Copy; Remove deletes Copy after a Yes; OK switches to Default.
        Using answers As New Dialogs(Sub(f)
                                         Dim d = CType(f, Profile_Dialog)
                                         d.RenameButton.PerformClick()
                                         d.ProfilesBox.SelectedItem = "Default"
                                         d.DuplicateButton.PerformClick()
                                         d.ProfilesBox.SelectedItem = "Copy"
                                         d.RemoveButton.PerformClick()
                                         d.ProfilesBox.SelectedItem = "Default"
                                         d.OK_Button.PerformClick()
                                     End Sub, Named("Third"), Named("Copy"), Sub(f) f.DialogResult = DialogResult.Yes)
            form.ProfileToolBarButton.PerformButtonClick()
        End Using
        ' Rename moved the folder rather than copying it, and Copy's folder is gone.
        Assert.Equal({"Default", "Third"}, Directory.GetDirectories(profiles).Select(Function(d) Path.GetFileName(d)).OrderBy(Function(n) n))
        Assert.Equal("Default", form.ProfileLabel.Text)
        Assert.True(form.XPCheck.Checked)
        SwitchTo(form, "Third")
        ' Third carries the options saved under Second, so renaming kept them.
        Assert.Equal({False, True}, {form.XPCheck.Checked, form.WindowCheck.Checked})
    End Sub

    ''' <summary>Refresh saves the options, then reloads the profile and rescans the addons.</summary>
    <Fact>
    Public Sub RefreshSavesThenReloads()
        Dim game = NewFolder()
        Dim form = OpenMain(GameExe(game, "arma2.exe"))
        ' The check is changed without saving, so only Refresh can write it.
        form.PauseCheck.Checked = True
        ' The addon appears after the form has scanned, so only a rescan can list it.
        Directory.CreateDirectory(Path.Combine(game, "@later", "addons"))
        form.RefreshToolbarButton.PerformClick()
        Assert.Contains("<NoPause>true</NoPause>", File.ReadAllText(Path.Combine(form.savepath, "LaunchOptions.xml")))
        ' The check is still set after the reload, because the value was saved before being read
        ' back.
        Assert.True(form.PauseCheck.Checked)
        Assert.Contains("@later", form.AddonsList.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
    End Sub

    ''' <summary>With a previous version's profiles beside the program's folder and no profiles yet, the start offers to migrate them (Yes copies them), and No creates Default.</summary>
    <Fact>
    Public Sub FirstStartOffersToMigrateThePreviousVersionsProfiles()
        Dim game = NewFolder()
        ' A profile made by a normal first start, with a game path, serves as the previous
        ' version's data.
        Dim old = OpenMain(GameExe(game, "arma2.exe")).savepath
        CloseMain()

        Dim data = FreshUserData()
        Dim launcher = Path.Combine(Environment.GetEnvironmentVariable("XDG_CONFIG_HOME"), "Example Studio", "ArmA II Launcher")
        ' Of two profiles, the first by name becomes current.
        For Each name In {"Veteran", "Zulu"}
            ARMA2_Launcher.My.MyProject.Computer.FileSystem.CopyDirectory(old, Path.Combine(launcher, "1.2.5.0", "Profiles", name))
        Next
        Directory.CreateDirectory(Path.Combine(launcher, "1.3.0.0"))
        ' With no profiles yet and older ones present, the one question is the migration offer,
        ' and Yes copies them.
        Using answers As New Dialogs(DialogResult.Yes)
            Dim form = Reopen()
            Assert.Single(answers.Seen)
            Assert.Equal("Veteran", form.ProfileLabel.Text)
            Assert.Equal(Path.Combine(game, "arma2.exe"), form.A2Path_tb.Text)
        End Using
        ' The copied profile lands in the new data folder's Profiles, with its launch options.
        Assert.True(File.Exists(Path.Combine(data, "Profiles", "Veteran", "LaunchOptions.xml")))

        data = FreshUserData()
        launcher = Path.Combine(Environment.GetEnvironmentVariable("XDG_CONFIG_HOME"), "Example Studio", "ArmA II Launcher")
        ARMA2_Launcher.My.MyProject.Computer.FileSystem.CopyDirectory(old, Path.Combine(launcher, "1.2.5.0", "Profiles", "Veteran"))
        Directory.CreateDirectory(Path.Combine(launcher, "1.3.0.0"))
        ' Refusing the migration leads on to the two first-run questions, three No answers in all,
        ' and Default is made from scratch.
        Using answers As New Dialogs(DialogResult.No, DialogResult.No, DialogResult.No)
            Dim form = Reopen()
            Assert.Equal(3, answers.Seen.Count)
            Assert.Equal("Default", form.ProfileLabel.Text)
        End Using
        ' Veteran was not copied: Default is the only profile folder.
        Assert.Equal({"Default"}, Directory.GetDirectories(Path.Combine(data, "Profiles")).Select(Function(d) Path.GetFileName(d)))
    End Sub
End Class
