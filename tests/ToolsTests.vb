Imports ARMA2_Launcher

Public Class ToolsTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Each test may change the site's version file and the start-up check. They are reset here
        ' so later tests start from a newer site version with the check off.
        File.WriteAllText(CurrentVersionFile, "1.4.0.0")
        ARMA2_Launcher.My.Settings.startup_updatecheck = False
        CloseMain()
    End Sub

    ''' <summary>The version file of the update site that the web stand-in serves to the tests.</summary>
    Private Shared ReadOnly CurrentVersionFile As String = Path.Combine(Environment.GetEnvironmentVariable("A2L_SITE"), "software", "arma2launcher", "currentversion.cvf")

    ''' <summary>The shortcut holds the chosen executable, the parameters and the game's folder; its folder is remembered; a missing path writes nothing.</summary>
    <Fact>
    Public Sub CreateShortcutWritesTheGameCommandAndRemembersTheFolder()
        Dim game = NewFolder(), links = NewFolder()
        ' Only the second game's path is set, and index 1 picks that game, so its beta path is the
        ' one the shortcut targets.
        Dim form = OpenMain("", GameExe(game, "arma2oa.exe"))
        form.VersionSelect_combo.SelectedIndex = 1
        ' The beta exe sits in Expansion\beta under the game folder, but the shortcut's working
        ' directory is the game folder itself.
        form.OABetaPath_tb.Text = GameExe(game, "Expansion\beta\arma2oa.exe")
        form.BetaCheck.Checked = True
        form.WindowCheck.Checked = True
        ' The shortcut dialog is filled and confirmed. The second dialog, answered OK, comes after
        ' the shortcut is written.
        Using answers As New Dialogs(Sub(f)
                                         Dim d = CType(f, Shortcut_Dialog)
                                         d.ShortcutNameBox.Text = "Play"
                                         d.ShortCutLocBox.Text = links
                                         d.SetShortCutLocation.PerformClick()
                                         d.OK_Button.PerformClick()
                                     End Sub, Sub(f) f.DialogResult = DialogResult.OK)
            form.CreateShortcutToolStripButton.PerformClick()
            Assert.Equal(2, answers.Seen.Count)
        End Using
        ' The written .lnk file is read as text lines. Its first five hold target, arguments,
        ' window style, a description naming the profile, and the working folder.
        Assert.Equal({"TargetPath=" & form.OABetaPath_tb.Text, "Arguments=" & form.TextBox1.Text, "WindowStyle=1",
                      "Description=Launch ArmA 2 using launcher profile: Default", "WorkingDirectory=" & game},
                     File.ReadAllLines(Path.Combine(links, "Play.lnk")).Take(5))
        Assert.Contains("-window", form.TextBox1.Text)

        Dim remembered As String = Nothing
        ' Cancelling the second opening still shows its location box, prefilled with the folder
        ' used last time.
        Using New Dialogs(Sub(f)
                              remembered = CType(f, Shortcut_Dialog).ShortCutLocBox.Text
                              f.DialogResult = DialogResult.Cancel
                          End Sub)
            form.CreateShortcutToolStripButton.PerformClick()
        End Using
        Assert.Equal(links, remembered)

        ' Without a beta path there is nothing to target. One message appears in place of the
        ' shortcut dialog, and no second file is written.
        form.OABetaPath_tb.Text = ""
        Using answers As New Dialogs(DialogResult.OK)
            form.CreateShortcutToolStripButton.PerformClick()
            Assert.Single(answers.Seen)
            Assert.IsNotType(Of Shortcut_Dialog)(answers.Seen(0))
        End Using
        Assert.Single(Directory.GetFiles(links))
    End Sub

    ''' <summary>A newer version on the site offers the update, whose button downloads the installer with the progress dialog; the same version offers nothing.</summary>
    <Fact>
    Public Sub NewerVersionOffersTheUpdateAndItsButtonDownloadsTheInstaller()
        File.WriteAllText(CurrentVersionFile, "1.3.0.0")
        Dim form = OpenMain()
        form.CheckForUpdatesToolStripMenuItem.PerformClick()
        Assert.False(form.UpdateToolStripButton.Visible)
        ' Versions compare part by part: 1.2.10 is older than 1.3.
        File.WriteAllText(CurrentVersionFile, "1.2.10.0")
        form.CheckForUpdatesToolStripMenuItem.PerformClick()
        Assert.False(form.UpdateToolStripButton.Visible)

        ' Only a newer version makes the update button visible.
        File.WriteAllText(CurrentVersionFile, "1.4.0.0")
        form.CheckForUpdatesToolStripMenuItem.PerformClick()
        Assert.True(form.UpdateToolStripButton.Visible)
        ' The progress dialog is the default instance, taken before the download so its bar and
        ' disposal can be checked afterwards.
        Dim progress = ARMA2_Launcher.My.MyProject.Forms.DownloadStatus_Dialog
        Dim seenAtQuestion As Integer = -1
        ' The single question is answered No. The bar's value at that moment shows how far the
        ' download had come before it was asked.
        Using answers As New Dialogs(Sub(f)
                                         seenAtQuestion = progress.StatusProgBar.Value
                                         f.DialogResult = DialogResult.No
                                     End Sub)
            form.UpdateToolStripButton.PerformClick()
            Assert.Single(answers.Seen)
        End Using
        Dim installer = Path.Combine(Environment.GetEnvironmentVariable("A2L_SITE"), "software", "arma2launcher", "versions", "1_4_0_0.msi")
        ' The installer is saved to Updates, two levels above the profile folder, under the
        ' version-based name it has on the site.
        Dim downloaded = Path.Combine(form.savepath, "..", "..", "Updates", "1_4_0_0.msi")
        Assert.Equal(File.ReadAllBytes(installer), File.ReadAllBytes(downloaded))
        ' The bar reached the installer's full length in bytes before the question appeared.
        Assert.Equal(CInt(New FileInfo(installer).Length), seenAtQuestion)
        Assert.True(progress.IsDisposed)
    End Sub

    ''' <summary>WebFileDownloader reports a failed download and no completion.</summary>
    <Fact>
    Public Sub DownloaderReportsAFailedDownload()
        Dim downloader As New WebFileDownloader
        Dim failure As Exception = Nothing, completed = False
        AddHandler downloader.FileDownloadFailed, Sub(ex) failure = ex
        AddHandler downloader.FileDownloadComplete, Sub() completed = True
        Dim target = Path.Combine(NewFolder(), "missing.msi")
        ' A file the site does not have makes the call return False. It raises FileDownloadFailed
        ' with the WebException and never raises FileDownloadComplete.
        Assert.False(downloader.DownloadFileWithProgress("http://download.example/software/arma2launcher/versions/missing.msi", target))
        Assert.IsType(Of Net.WebException)(failure)
        Assert.False(completed)
    End Sub

    ''' <summary>Allow Duplicate Addons and Check for Updates on Startup toggle their settings, which the next start shows and uses.</summary>
    <Fact>
    Public Sub OptionsToggleTheirSettingsAndTheStartUpCheckRuns()
        Dim form = OpenMain()
        Dim duplicates = ARMA2_Launcher.My.Settings.treeviewduplicates
        ' Each click flips the setting, so two clicks restore the value held at the start.
        form.AllowDuplicatesInTreeviewToolStripMenuItem.PerformClick()
        Assert.Equal(Not duplicates, ARMA2_Launcher.My.Settings.treeviewduplicates)
        form.AllowDuplicatesInTreeviewToolStripMenuItem.PerformClick()
        Assert.Equal(duplicates, ARMA2_Launcher.My.Settings.treeviewduplicates)
        form.CheckForUpdatesOnStartupToolStripMenuItem.PerformClick()
        Assert.True(ARMA2_Launcher.My.Settings.startup_updatecheck)

        ' On the next start the menu shows the saved setting. The update button shows that the
        ' start-up check ran and found a newer version.
        form = Reopen()
        Assert.True(form.CheckForUpdatesOnStartupToolStripMenuItem.Checked)
        Assert.True(form.UpdateToolStripButton.Visible)
        ' Turning the check off again means the following start does not check, and the button
        ' stays hidden.
        form.CheckForUpdatesOnStartupToolStripMenuItem.PerformClick()
        form = Reopen()
        Assert.False(form.UpdateToolStripButton.Visible)
    End Sub

    ''' <summary>Saved Data Cleanup lists the version folders, marks the current one and deletes only the checked ones after its warning; About shows the assembly's information.</summary>
    <Fact>
    Public Sub CleanupDeletesTheCheckedVersionFoldersAndAboutShowsTheProgram()
        Dim form = OpenMain()
        ' Under the test runner the data folder is not named after the program's version, so that
        ' version's folder is made beside it, as it stands in a real run.
        Dim versions = Directory.GetParent(ARMA2_Launcher.My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData).FullName
        For Each v In {"1.2.1.0", "1.2.5.0", "1.3.0.0"}
            Directory.CreateDirectory(Path.Combine(versions, v))
        Next
        Dim listed As String() = Nothing
        Using answers As New Dialogs(Sub(f)
                                         Dim d = CType(f, DataCleanup_Dialog)
                                         listed = d.VersionList.Items.Cast(Of String).OrderBy(Function(s) s).ToArray()
                                         d.VersionList.SetItemChecked(d.VersionList.Items.IndexOf("1.2.1.0"), True)
                                         d.OK_Button.PerformClick()
                                     End Sub, Sub(f) f.DialogResult = DialogResult.Yes)
            form.OldDataCleanupToolStripMenuItem.PerformClick()
            Assert.Equal(2, answers.Seen.Count)
        End Using
        Assert.Contains("1.3.0.0 - Current", listed)
        Assert.Contains("1.2.1.0", listed)
        Assert.False(Directory.Exists(Path.Combine(versions, "1.2.1.0")))
        Assert.True(Directory.Exists(Path.Combine(versions, "1.2.5.0")))

        ' The About box is a default instance, read through My.Forms, and closed here so it does
        ' not stay open into the next test.
        form.AboutToolStripMenuItem.PerformClick()
        Dim about = ARMA2_Launcher.My.MyProject.Forms.AboutBox_Dialog
        Assert.Equal({"ArmA II Launcher", "Version 1.3.0.0", "Example Studio"}, {about.LabelProductName.Text, about.LabelVersion.Text, about.LabelCompanyName.Text})
        about.Close()
    End Sub
End Class
