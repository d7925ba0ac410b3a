<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartupTests
    ''' <summary>The first run asks its two questions and creates the Default profile; the next run asks nothing.</summary>
    <Fact>
    Public Sub FirstRunCreatesDefaultProfileAndLaterRunsAskNothing()
        CloseMain()
        Dim data = Scratch.FreshUserData()
        Dim form = ARMA2_Launcher.My.MyProject.Forms.Main_Form
        Using answers As New Dialogs(DialogResult.No, DialogResult.No)
            form.Show()
            Application.DoEvents()
            Assert.Equal(2, answers.Seen.Count)
        End Using
        Assert.True(File.Exists(Path.Combine(data, "Profiles", "Default", "LaunchOptions.xml")))
        Assert.EndsWith(" - v1.3.0.0", form.Text)
        Assert.Equal("Default", form.ProfileLabel.Text)

        ' The settings go through their file, as they do when the program ends and starts again.
        CloseMain()
        ARMA2_Launcher.My.Settings.Save()
        ARMA2_Launcher.My.Settings.Reload()
        Using answers As New Dialogs(New DialogResult() {})
            Dim again = Reopen()
            Assert.NotSame(form, again)
            Assert.Empty(answers.Seen)
            Assert.Equal("Default", again.ProfileLabel.Text)
        End Using
        CloseMain()
    End Sub
End Class
