' Launches the game and its companion programs from the main window, and restores and saves that
' window's layout and profile state. A start click saves the form data, starts each listed
' external tool whose tag suits the online setting, optionally waits through a countdown dialog,
' then starts the normal or beta executable with the mod argument string. Loading restores size
' and position, runs the first-run profile migration, settles the active profile folder, fills the
' CPU list, and only then calls loaddata. Closing saves the position and tree layout, while
' resizing clamps and saves the size.
Imports System.Collections.ObjectModel
Imports System.IO

Partial Public Class Main_Form
    Inherits System.Windows.Forms.Form

    Private WithEvents downloader As WebFileDownloader

    ''' <summary>
    ''' Data is saved before anything is launched. External tools start before the delay dialog, so
    ''' cancelling the countdown stops only the game, not tools already running.
    ''' </summary>
    Public Sub StartButton_Click() Handles StartButton.Click
        Savedata()
        For Each LI As ListViewItem In ExtApps_lv.Items
            Dim externalprogram As Process = New Process
            ' Each list row holds the executable path in column 1 and its arguments in column 2.
            externalprogram.StartInfo.FileName = LI.SubItems(1).Text
            externalprogram.StartInfo.Arguments = LI.SubItems(2).Text
            ' The tag sets when a tool runs: "enabled" always, "singleplayer" only when offline,
            ' "multiplayer" only when online, and "disabled" never.
            Select Case LI.Tag
                Case "enabled"
                    externalprogram.Start()
                Case "singleplayer"
                    If OnlineCheck.Checked = False Then
                        externalprogram.Start()
                    End If
                Case "multiplayer"
                    If OnlineCheck.Checked Then
                        externalprogram.Start()
                    End If
                Case "disabled"
                    'OK
            End Select
        Next
        ' A zero delay skips the dialog. Any result other than OK ends the launch here.
        If DelayBox.Value > 0 Then
            Dim starttimer As New Delay_Dialog(DelayBox.Value)
            If starttimer.ShowDialog = Windows.Forms.DialogResult.OK Then
            Else
                Exit Sub
            End If
        End If
        Dim gamestart As Process = New Process

        ' The beta build runs from the regular executable's folder, so both paths must be set.
        ' Indexes 1 and 2 both use the Operation Arrowhead paths. Any other index, such as -1 with
        ' nothing selected, leaves FileName empty, so the check below exits without a message.
        If BetaCheck.Checked Then
            Select Case VersionSelect_combo.SelectedIndex
                Case 0  'Arma 2
                    If A2Path_tb.Text = String.Empty Then
                        MsgBox("ArmA II Executable Not Specified")
                    Else
                        If A2BetaPath_tb.Text = String.Empty Then
                            MsgBox("ArmA II Beta Executable Not Specified")
                        Else
                            gamestart.StartInfo.FileName = A2BetaPath_tb.Text
                            gamestart.StartInfo.WorkingDirectory = Path.GetDirectoryName(A2Path_tb.Text)
                        End If
                    End If
                Case 1, 2  'OA
                    If OAPath_tb.Text = String.Empty Then
                        MsgBox("Operation Arrowhead Executable Not Specified")
                    Else
                        If OABetaPath_tb.Text = String.Empty Then
                            MsgBox("Operation Arrowhead Beta Executable Not Specified")
                        Else
                            gamestart.StartInfo.FileName = OABetaPath_tb.Text
                            gamestart.StartInfo.WorkingDirectory = Path.GetDirectoryName(OAPath_tb.Text)
                        End If
                    End If
            End Select
            gamestart.StartInfo.Arguments = modstring
        Else
            Select Case VersionSelect_combo.SelectedIndex
                Case 0  'Arma 2
                    If A2Path_tb.Text = String.Empty Then
                        MsgBox("ArmA II Executable Not Specified")
                    Else
                        gamestart.StartInfo.FileName = A2Path_tb.Text
                        gamestart.StartInfo.WorkingDirectory = Path.GetDirectoryName(A2Path_tb.Text)
                    End If
                Case 1, 2  'OA
                    If OAPath_tb.Text = String.Empty Then
                        MsgBox("Operation Arrowhead Executable Not Specified")
                    Else
                        gamestart.StartInfo.FileName = OAPath_tb.Text
                        gamestart.StartInfo.WorkingDirectory = Path.GetDirectoryName(OAPath_tb.Text)
                    End If
            End Select
            gamestart.StartInfo.Arguments = modstring
        End If
        ' A missing executable path has been reported above; there is nothing to start.
        If gamestart.StartInfo.FileName = String.Empty Then Exit Sub
        gamestart.Start()
        ' Index 1 minimizes the launcher, 2 hides it, and 3 closes it. Index 0 or any other value
        ' leaves the window as it is.
        If GameStartCombo.SelectedIndex = 1 Then
            Me.WindowState = FormWindowState.Minimized
        ElseIf GameStartCombo.SelectedIndex = 2 Then
            Me.Hide()
        ElseIf GameStartCombo.SelectedIndex = 3 Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The order matters: the profile folder is fixed before loaddata runs, and the CPU list is
    ''' filled before loaddata too.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Width = My.Settings.winwidth
        Height = My.Settings.winheight
        Location = New Point(My.Settings.winposx, My.Settings.winposy)
        hiddenstyle.BackColor = Color.Yellow

        If My.Settings.startup_updatecheck = True Then
            UpdateAutoCheck()
        End If
        Text &= " - v" & Application.ProductVersion
        ' Migration runs only when the current version has no Profiles folder yet, which happens
        ' on its first run.
        If My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles") = False Then ' If no Profiles yet.
            Dim yesno As MsgBoxResult
            ' Each subfolder is taken to be one launcher version. At least two are needed, and the
            ' one before last in name order is treated as the previous version.
            Dim versiondirs As New ReadOnlyCollection(Of String)(My.Computer.FileSystem.GetDirectories(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Example Studio\ArmA II Launcher", FileIO.SearchOption.SearchTopLevelOnly).OrderBy(Function(d) d).ToList())
            ' With fewer than two version folders there is nothing to migrate, so an empty Default
            ' profile is created.
            If versiondirs.Count > 1 Then
                Dim latestversion As String = versiondirs(versiondirs.Count - 2).Remove(0, versiondirs(versiondirs.Count - 2).LastIndexOf(IO.Path.DirectorySeparatorChar) + 1)
                If CInt(latestversion.Replace(".", "")) >= 1210 Then
                    yesno = MsgBox("Migrate profiles from previous version? (v" & latestversion & ")", MsgBoxStyle.YesNo)
                    If yesno = MsgBoxResult.Yes Then
                        ' Copies the previous version's whole Profiles tree into the current
                        ' version's application data folder.
                        My.Computer.FileSystem.CopyDirectory(versiondirs(versiondirs.Count - 2) & "\Profiles", My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles")
                        Dim profiledirs As New ReadOnlyCollection(Of String)(My.Computer.FileSystem.GetDirectories(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles", FileIO.SearchOption.SearchTopLevelOnly).OrderBy(Function(d) d).ToList())
                        ' The first copied profile folder in name order becomes the active one, for example
                        ' "...\Profiles\Main" gives "Main".
                        Dim parts As String() = profiledirs(0).Split(IO.Path.DirectorySeparatorChar)
                        My.Settings.profilename = parts(parts.Length - 1)
                    Else
                        ' Declining starts fresh with only an empty Default profile.
                        My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles")
                        My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles\Default")
                    End If

                End If
            Else
                My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles")
                My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles\Default")
            End If
        End If
        ' A saved profile name that is empty or whose folder is gone falls back to Default.
        ' CreateDirectory also creates the Profiles parent if needed.
        If My.Settings.profilename = String.Empty OrElse My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles\" & My.Settings.profilename) = False Then ' If profile folder doesn't exist.
            My.Settings.profilename = "Default"
            If My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles\" & My.Settings.profilename) = False Then
                My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles\" & My.Settings.profilename)
            End If
        End If
        ' Clearing first keeps repeated loads from adding duplicates. With 4 processors, for
        ' example, the list holds 1, 2, 3 and 4.
        CPUCombo.Items.Clear()
        For i = 1 To Environment.ProcessorCount
            CPUCombo.Items.Add(i)

        Next


        loaddata()
        Save_Options()
    End Sub

    ''' <summary>
    ''' Only the position is saved here. The size is stored by the ResizeEnd handler.
    ''' </summary>
    Private Sub MainForm_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' A minimized window sits off screen, so its normal position is kept instead.
        Dim winbounds As Rectangle = If(WindowState = FormWindowState.Minimized, RestoreBounds, Bounds)
        My.Settings.winposx = winbounds.X
        My.Settings.winposy = winbounds.Y

        ' The addon tree is written to the savepath folder each time the form is disposed.
        SaveTreeViewToXMLFile(savepath & "\Addon_Structure.xml")
    End Sub

    ''' <summary>
    ''' The minimum size is applied once the user finishes dragging, not during the drag. A window
    ''' dragged to 400 wide snaps back to 494, and that clamped size is what gets saved.
    ''' </summary>
    Private Sub MainForm_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        If Width < 494 Then
            Width = 494
        End If
        If Height < 590 Then
            Height = 590
        End If
        My.Settings.winwidth = Width
        My.Settings.winheight = Height
    End Sub
End Class
