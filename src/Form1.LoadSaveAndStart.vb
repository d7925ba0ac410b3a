' Drives the launcher's main window: on load it restores the window, prepares a per-user profile
' folder and calls loaddata, which reads the chosen profile's settings, addon group tree and check
' states and scans the game folder for addon directories. Nearly every control event then calls
' Update_StartString, which rebuilds the shared modstring from the tree, the order list and the
' option checkboxes and shows it in TextBox1. savedata writes the tree back as XML plus a parallel
' file of check states. Starting the game saves first, optionally waits through a progress dialog
' driven by DisplayTimer, then runs the executable with modstring as its arguments. savepath,
' listxmlfile, gamepath and modstring are form-level state set in loaddata and Update_StartString
' and read by the other handlers.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Size and position come from user settings, so the window reopens where Form1_Disposed
        ' last stored it.
        Width = My.Settings.winwidth
        Height = My.Settings.winheight
        Location = New Point(My.Settings.winposx, My.Settings.winposy)

        Text = Text & " - v" & Application.ProductVersion
        ' A missing Profiles folder means first run; the user may copy profiles from another
        ' folder found under the launcher's roaming application data directory, otherwise an empty
        ' Default profile is created.
        If My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles") = False Then
            Dim appdatadirs As System.Collections.ObjectModel.ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetDirectories(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\NorriRa\ArmA II Launcher", FileIO.SearchOption.SearchTopLevelOnly)
            ' Migration is offered only when more than one sibling directory exists; the
            ' second-to-last entry, as returned, is taken as the source and its folder name is
            ' shown as the version.
            If appdatadirs.Count > 1 Then
                Dim diagresult As MsgBoxResult = MsgBox("Migrate profiles from previous version? (v" & appdatadirs.Item(appdatadirs.Count - 2).Remove(0, appdatadirs.Item(appdatadirs.Count - 2).LastIndexOf("\") + 1) & ")", MsgBoxStyle.YesNo)
                If diagresult = MsgBoxResult.Yes Then
                    My.Computer.FileSystem.CopyDirectory(appdatadirs.Item(appdatadirs.Count - 2) & "\Profiles", My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles")
                    Dim altprof As System.Collections.ObjectModel.ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetDirectories(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles", FileIO.SearchOption.SearchTopLevelOnly)
                    ' The first migrated profile folder becomes the active profile, taken as the
                    ' last segment of its path.
                    Dim profilelist() As String = altprof(0).Split("\")
                    Dim profilelistlength As Integer = profilelist.Length
                    My.Settings.profilename = profilelist(profilelistlength - 1)
                Else
                    My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles")
                    My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles\Default")
                End If
            Else
                My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles")
                My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles\Default")
            End If
        End If
        ' A stored profile name with no folder falls back to Default, creating that folder when
        ' needed, so loaddata always has a directory to work in.
        If My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles\" & My.Settings.profilename) = False Then
            My.Settings.profilename = "Default"
            If My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles\" & My.Settings.profilename) = False Then
                My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles\" & My.Settings.profilename)
            End If
        End If

        CPUCombo.Items.Clear()
        ' Offers every count from 1 to the number of logical processors, e.g. 1 through 8 on an
        ' eight-thread machine.
        For i = 1 To Environment.ProcessorCount
            CPUCombo.Items.Add(i)
        Next

        loaddata()

    End Sub
    ''' <summary>
    ''' Loads the active profile into the form: the executable path, the options, the addon tree and
    ''' its check marks, and the list of addon folders found on disk, then rebuilds the command
    ''' line.
    ''' </summary>
    Public Sub loaddata()
        savepath = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles\" & My.Settings.profilename
        ProfileLabel.Text = My.Settings.profilename
        listxmlfile = savepath & "\addonlist.xml"
        ' With no options.opt the profile is new, so the executable must be chosen; cancelling
        ' exits the application and stops the load here.
        If My.Computer.FileSystem.FileExists(savepath & "\options.opt") = False Then
            MsgBox("Please set ArmA 2 executable path." & ControlChars.NewLine & "(Do NOT select the beta executable. It must be selected separately.)")
            If GamePathDialog.ShowDialog() = DialogResult.OK Then
                exepath = GamePathDialog.FileName
                GamePathBox.Text = exepath
            Else
                MsgBox("Cannot use program without selecting ArmA 2 executable.")
                Application.Exit()
                Exit Sub
            End If
        Else
            ' The executable path is read from the thirteenth line of options.opt.
            exepath = IO.File.ReadAllLines(savepath & "\options.opt")(12)
        End If
        gamepath = IO.Path.GetDirectoryName(exepath)
        savepath = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles\" & My.Settings.profilename
        ProfileLabel.Text = My.Settings.profilename
        listxmlfile = savepath & "\addonlist.xml"
        loadoptions()
        ' Without a saved tree the user starts from a single empty group, which is the same
        ' minimum the Delete key handler enforces.
        If My.Computer.FileSystem.FileExists(listxmlfile) = True Then
            LoadTreeViewFromXmlFile(listxmlfile)
        Else
            AddonGroupTree.Nodes.Clear()
            AddonGroupTree.Nodes.Add("Group 1")
        End If

        Dim nodename As String
        ' The check file holds one True or False line per node, in the order savedata writes it:
        ' each group followed by its addons. For groups A with two addons and B with none, the
        ' lines are A, A1, A2, B. The file needs at least as many lines as the loaded tree has
        ' nodes.
        If My.Computer.FileSystem.FileExists(listxmlfile.Replace("xml", "ckd")) Then
            Dim checkedlist() As String = IO.File.ReadAllLines(listxmlfile.Replace("xml", "ckd"))
            Dim checkedindex As Integer = 0
            For index = 0 To AddonGroupTree.Nodes.Count - 1
                AddonGroupTree.Nodes(index).Checked = CType(checkedlist(checkedindex), Boolean)
                checkedindex += 1
                For index2 = 0 To AddonGroupTree.Nodes(index).Nodes.Count - 1
                    AddonGroupTree.Nodes(index).Nodes(index2).Checked = CType(checkedlist(checkedindex), Boolean)
                    checkedindex += 1
                Next
            Next
        End If
        ' Every directory under the game folder, at any depth, is scanned for ones named addons;
        ' each name is lowercased before matching.
        Dim AddonDirCollection As System.Collections.ObjectModel.ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetDirectories(gamepath, FileIO.SearchOption.SearchAllSubDirectories)
        AddonsList.Items.Clear()
        For X = 0 To (AddonDirCollection.Count - 1)
            nodename = AddonDirCollection.Item(X).ToLower
            If nodename.EndsWith("\addons") Then
                ' Strips the game folder and its separator, then the trailing backslash and seven
                ' characters. With gamepath C:\Game, c:\game\@cba\addons becomes @cba\addons and
                ' then @cba; nested folders keep their relative path, such as @mods\@cba.
                nodename = nodename.Remove(0, gamepath.Length + 1)
                ' The game's own top-level addons folder and the beta folder are not offered as
                ' mods.
                If nodename <> "addons" Then
                    nodename = nodename.Remove(nodename.LastIndexOf("\"), 7)
                    If nodename <> Nothing And nodename <> "beta" Then
                        AddonsList.Items.Add(nodename)
                    End If
                End If
            End If
        Next

        ' Each extra directory in AddonDirList is scanned the same way, but these entries keep
        ' their full lowercased path, e.g. d:\dlc\@x\addons becomes d:\dlc\@x.
        For X = 0 To AddonDirList.Items.Count - 1
            Dim tempcollection As String = AddonDirList.Items(X)
            Dim DlcDirCollection As System.Collections.ObjectModel.ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetDirectories(tempcollection, FileIO.SearchOption.SearchAllSubDirectories)
            For Y = 0 To DlcDirCollection.Count - 1
                Dim dlcname As String = DlcDirCollection.Item(Y).ToLower
                If dlcname.EndsWith("\addons") Then
                    dlcname = dlcname.Remove(dlcname.LastIndexOf("\"), 7)
                    AddonsList.Items.Add(dlcname)
                End If
            Next
        Next

        ' Tag Y marks a group node and N an addon node, as LoadTreeViewFromXmlFile assigns them.
        If AddonGroupTree.Nodes.Count > 0 Then
            AddonGroupTree.TopNode.Tag = "Y"
        End If

        CommentsBox.Clear()
        Update_StartString()
        orderlist()
    End Sub

    ''' <summary>
    ''' Rewrites the addon tree XML in the format LoadTreeViewFromXmlFile reads, then the matching
    ''' check-state file, then the options. The first write of each file truncates it and later
    ''' writes append.
    ''' </summary>
    Public Sub savedata()

        My.Computer.FileSystem.WriteAllText(listxmlfile, "<Groups>" & ControlChars.NewLine, False)
        For index1 = 0 To AddonGroupTree.Nodes.Count - 1
            ' Names are escaped so quotes, ampersands or angle brackets in a group or addon name
            ' still yield readable XML attributes.
            My.Computer.FileSystem.WriteAllText(listxmlfile, ControlChars.Tab & "<Group name=" & ControlChars.Quote & System.Security.SecurityElement.Escape(AddonGroupTree.Nodes(index1).Text) & ControlChars.Quote & ">" & ControlChars.NewLine, True)
            My.Computer.FileSystem.WriteAllText(listxmlfile, ControlChars.Tab & ControlChars.Tab & "<Addons>" & ControlChars.NewLine, True)
            For index2 = 0 To AddonGroupTree.Nodes(index1).Nodes.Count - 1
                My.Computer.FileSystem.WriteAllText(listxmlfile, ControlChars.Tab & ControlChars.Tab & ControlChars.Tab & "<Addon name=" & ControlChars.Quote & System.Security.SecurityElement.Escape(AddonGroupTree.Nodes(index1).Nodes(index2).Text) & ControlChars.Quote & "/>" & ControlChars.NewLine, True)
            Next
            My.Computer.FileSystem.WriteAllText(listxmlfile, ControlChars.Tab & ControlChars.Tab & "</Addons>" & ControlChars.NewLine, True)
            My.Computer.FileSystem.WriteAllText(listxmlfile, ControlChars.Tab & "</Group>" & ControlChars.NewLine, True)
        Next
        My.Computer.FileSystem.WriteAllText(listxmlfile, "</Groups>" & ControlChars.NewLine, True)

        ' Writing Nothing without appending empties the check file before the per-node lines are
        ' appended.
        My.Computer.FileSystem.WriteAllText(listxmlfile.Replace("xml", "ckd"), Nothing, False)
        For index1 = 0 To AddonGroupTree.Nodes.Count - 1
            If AddonGroupTree.Nodes(index1).Checked = True Then
                My.Computer.FileSystem.WriteAllText(listxmlfile.Replace("xml", "ckd"), "True" & ControlChars.NewLine, True)
            Else
                My.Computer.FileSystem.WriteAllText(listxmlfile.Replace("xml", "ckd"), "False" & ControlChars.NewLine, True)
            End If
            For index2 = 0 To AddonGroupTree.Nodes(index1).Nodes.Count - 1
                If AddonGroupTree.Nodes(index1).Nodes(index2).Checked = True Then
                    My.Computer.FileSystem.WriteAllText(listxmlfile.Replace("xml", "ckd"), "True" & ControlChars.NewLine, True)
                Else
                    My.Computer.FileSystem.WriteAllText(listxmlfile.Replace("xml", "ckd"), "False" & ControlChars.NewLine, True)
                End If
            Next
        Next
        saveoptions()

    End Sub

    ''' <summary>
    ''' Runs when the form is disposed, including after Me.Close from the start choices, so the
    ''' window position and all profile data are saved on exit.
    ''' </summary>
    Private Sub Form1_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        My.Settings.winposx = Location.X
        My.Settings.winposy = Location.Y
        savedata()
    End Sub

    ''' <summary>
    ''' Builds the full game command line in modstring and displays it; it reads only control state
    ''' and the server mod list, so it can be called after any change.
    ''' </summary>
    Public Sub Update_StartString()
        ' modcount counts entries in the -mod list so a semicolon is placed before every entry
        ' except the first. The beta folder, when chosen, is always the first entry, e.g.
        ' -mod=beta;@a;@b.
        modcount = 0
        If BetaCheck.Checked = True Then
            modstring = "-mod=beta"
            modcount = 1
        Else
            modstring = Nothing
        End If
        If AddonsCheck.Checked = True Then
            If BetaCheck.Checked = False Then
                modstring = "-mod="
            End If
            ' When server mods are in use, their list replaces the tree; ca and beta are skipped,
            ' slashes become backslashes, and only names also found in AddonsList are added.
            If usingservermods = True Then
                For index1 = 0 To servermods.Length - 1
                    If servermods(index1).ToLower <> "ca" And servermods(index1).ToLower <> "beta" Then
                        If AddonsList.Items.Contains(servermods(index1).Replace("/", "\").ToLower) = True Then
                            If modcount > 0 Then
                                modstring = modstring & ";"
                            End If
                            modstring = modstring & servermods(index1).Replace("/", "\").ToLower
                            modcount += 1
                        End If
                    End If
                Next
            Else
                ' The order of mods follows AddonOrderList; an entry is added only if it appears
                ' as a checked addon under a checked group.
                For index1 = 0 To AddonOrderList.Items.Count - 1
                    For index2 = 0 To AddonGroupTree.Nodes.Count - 1
                        For index3 = 0 To AddonGroupTree.Nodes(index2).Nodes.Count - 1
                            If AddonGroupTree.Nodes(index2).Checked = True Then
                                If AddonGroupTree.Nodes(index2).Nodes(index3).Checked = True Then
                                    If AddonGroupTree.Nodes(index2).Nodes(index3).Text = AddonOrderList.Items(index1) Then
                                        If modcount > 0 Then
                                            modstring = modstring & ";"
                                        End If
                                        modstring = modstring + AddonOrderList.Items(index1)
                                        modcount += 1
                                    End If
                                End If
                            End If
                        Next
                    Next
                Next
            End If
            ' With addons enabled but none selected and no beta, the bare -mod= prefix is
            ' discarded.
            If modcount < 1 Then
                modstring = Nothing
            End If
        End If

        ' Addons under unchecked groups, or every node when addons are disabled, are drawn gray to
        ' show they will not be passed.
        If AddonsCheck.Checked = True Then
            For index1 = 0 To AddonGroupTree.Nodes.Count - 1
                AddonGroupTree.Nodes(index1).ForeColor = Color.Black
                For index2 = 0 To AddonGroupTree.Nodes(index1).Nodes.Count - 1
                    If AddonGroupTree.Nodes(index1).Checked = True Then
                        AddonGroupTree.Nodes(index1).Nodes(index2).ForeColor = Color.Black
                    Else
                        AddonGroupTree.Nodes(index1).Nodes(index2).ForeColor = Color.Gray
                    End If
                Next
            Next
        Else
            For index1 = 0 To AddonGroupTree.Nodes.Count - 1
                AddonGroupTree.Nodes(index1).ForeColor = Color.Gray
                For index2 = 0 To AddonGroupTree.Nodes(index1).Nodes.Count - 1
                    AddonGroupTree.Nodes(index1).Nodes(index2).ForeColor = Color.Gray
                Next
            Next
        End If

        If ProfileCheck.Checked = True Then
            modstring = modstring + " " & ControlChars.Quote & "-name=" & ProfileCombo.SelectedItem & ControlChars.Quote
        End If
        If SplashCheck.Checked = True Then
            modstring = modstring & " -nosplash"
        End If
        If WindowCheck.Checked = True Then
            modstring = modstring & " -window"
        End If
        If XPCheck.Checked = True Then
            modstring = modstring & " -winxp"
        End If
        If PauseCheck.Checked = True Then
            modstring = modstring & " -noPause"
        End If
        If WorldCheck.Checked = True Then
            modstring = modstring + " -world=" & WorldCombo.SelectedItem
        End If
        If FilePatchCheck.Checked = True Then
            modstring = modstring & " -noFilePatching"
        End If
        If ScriptErrorsCheck.Checked = True Then
            modstring = modstring & " -showScriptErrors"
        End If
        If MemCheck.Checked = True Then
            modstring = modstring + " -maxMem=" & MemCombo.SelectedItem
        End If
        If CPUCheck.Checked = True Then
            modstring = modstring + " -cpuCount=" & CPUCombo.SelectedItem
        End If
        ' Connecting needs both an address and a port; a password is only added together with
        ' them.
        If OnlineCheck.Checked = True And IPBox.Text <> Nothing And PortBox.Text <> Nothing Then
            modstring = modstring & " -connect=" & IPBox.Text
            modstring = modstring & " -port=" & PortBox.Text
            If PasswordBox.Text <> Nothing Then
                modstring = modstring & " -password=" & PasswordBox.Text
            End If
        End If
        If HostGameCheck.Checked = True Then
            modstring = modstring & " -host"
        End If
        ' Free-form extra parameters are always appended last after a space, even when the box is
        ' empty.
        modstring = modstring & " " & AddParametersBox.Text
        TextBox1.Text = modstring
    End Sub

    Private Sub AddonsCheck_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddonsCheck.CheckedChanged
        Update_StartString()
    End Sub

    ''' <summary>
    ''' Deleting the last group immediately adds a new one named Group 1, tagged and imaged as a
    ''' group, so the tree never stays empty.
    ''' </summary>
    Private Sub AddonGroupTree_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles AddonGroupTree.KeyDown
        If e.KeyCode = Keys.Delete Then
            AddonGroupTree.SelectedNode.Remove()
            If AddonGroupTree.Nodes.Count = 0 Then
                MsgBox("At least one addon group is required.", vbInformation)
                AddonGroupTree.Nodes.Add("Group " & AddonGroupTree.Nodes.Count + 1)
                AddonGroupTree.Nodes(AddonGroupTree.Nodes.Count - 1).Tag = "Y"
                AddonGroupTree.Nodes(AddonGroupTree.Nodes.Count - 1).ImageIndex = 0
            End If
        End If
        Update_StartString()
    End Sub

    Private Sub AddonGroupTree_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles AddonGroupTree.NodeMouseClick
        ' The node under the mouse is selected explicitly before it is read, so the click acts on
        ' that node rather than the previous selection.
        AddonGroupTree.SelectedNode = AddonGroupTree.GetNodeAt(AddonGroupTree.PointToClient(Cursor.Position))
        If AddonsList.Items.Contains(AddonGroupTree.SelectedNode.Text) = True Then
            AddonsList.SelectedItem = AddonGroupTree.SelectedNode.Text
            If My.Computer.FileSystem.FileExists(savepath & "\Comments\" & AddonsList.SelectedItem.ToString.Replace("\", "_") & ".cmt") = True Then
                CommentsBox.Text = My.Computer.FileSystem.ReadAllText(savepath & "\Comments\" & AddonsList.SelectedItem.ToString.Replace("\", "_") & ".cmt")
            Else
                CommentsBox.Text = Nothing
            End If
        End If
        Update_StartString()
    End Sub

    Private Sub SplashCheck_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SplashCheck.CheckedChanged
        Update_StartString()
    End Sub

    Private Sub WindowCheck_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles WindowCheck.CheckedChanged
        Update_StartString()
    End Sub

    Private Sub XPCheck_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles XPCheck.CheckedChanged
        Update_StartString()
    End Sub

    Private Sub PauseCheck_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PauseCheck.CheckedChanged
        Update_StartString()
    End Sub

    Private Sub WorldCheck_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles WorldCheck.CheckedChanged
        ' The value combo is enabled only while its option is checked; the same pattern is used
        ' for memory and CPU count.
        If WorldCheck.Checked = True Then
            WorldCombo.Enabled = True
        Else
            WorldCombo.Enabled = False
        End If
        Update_StartString()
    End Sub

    Private Sub FilePatchCheck_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FilePatchCheck.CheckedChanged
        Update_StartString()
    End Sub

    Private Sub MemCheck_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MemCheck.CheckedChanged
        If MemCheck.Checked = True Then
            MemCombo.Enabled = True
        Else
            MemCombo.Enabled = False
        End If
        Update_StartString()
    End Sub

    Private Sub CPUCheck_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CPUCheck.CheckedChanged
        If CPUCheck.Checked = True Then
            CPUCombo.Enabled = True
        Else
            CPUCombo.Enabled = False
        End If
        Update_StartString()
    End Sub

    ''' <summary>
    ''' Saves everything first, so the launched game and the next session see the same settings,
    ''' then starts the selected voice client and the recorder before the game.
    ''' </summary>
    Public Sub StartButton_Click() Handles StartButton.Click

        savedata()

        ' Index 0 and any other choice start no voice client.
        Select Case CommsComboBox.SelectedIndex
            Case 1
                Vent_Launch()
            Case 2
                TS_Launch()
            Case Else
        End Select

        If FrapsCheck.Checked = True And FrapsPathBox.Text <> Nothing Then
            fraps_launch()
        End If

        ' With a delay, the form is disabled and DisplayTimer finishes the launch; the progress
        ' maximum is the delay times 1000, e.g. 3 gives 3000.
        If DelayBox.Value > 0 Then
            Delay_Dialog.ProgressBar1.Maximum = DelayBox.Value * 1000
            Delay_Dialog.Show()
            DisplayTimer.Enabled = True
            Me.Enabled = False
        Else
            Dim armaprocess As New Process
            armaprocess.StartInfo.WorkingDirectory = gamepath
            ' The beta option runs the executable inside the beta subfolder; the working directory
            ' stays the game folder in both cases.
            If BetaCheck.Checked = True Then
                armaprocess.StartInfo.FileName = gamepath & "\beta\arma2.exe"
                armaprocess.StartInfo.Arguments = modstring
            Else
                armaprocess.StartInfo.FileName = gamepath & "\arma2.exe"
                armaprocess.StartInfo.Arguments = modstring
            End If
            armaprocess.Start()

            ' After launch, index 1 minimizes, 2 hides and 3 closes the launcher; 0 leaves it as
            ' is.
            If GameStartCombo.SelectedIndex = 1 Then
                Me.WindowState = FormWindowState.Minimized
            ElseIf GameStartCombo.SelectedIndex = 2 Then
                Me.Hide()
            ElseIf GameStartCombo.SelectedIndex = 3 Then
                Me.Close()
            End If

        End If
    End Sub
    ''' <summary>
    ''' Each tick adds 100 to the progress bar, and the label treats 1000 units as one second; a 3
    ''' second delay counts down over 30 ticks, showing 2.9 after the first.
    ''' </summary>
    Private Sub DisplayTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DisplayTimer.Tick
        Delay_Dialog.ProgressBar1.Value = Delay_Dialog.ProgressBar1.Value + 100
        Delay_Dialog.Timelabel.Text = FormatNumber(DelayBox.Value - (Delay_Dialog.ProgressBar1.Value / 1000), 1) & " seconds"
        ' On reaching the maximum, the form is re-enabled, the timer stopped and the game started
        ' with the same steps as the undelayed path in StartButton_Click.
        If Delay_Dialog.ProgressBar1.Value = Delay_Dialog.ProgressBar1.Maximum Then
            Me.Enabled = True
            DisplayTimer.Enabled = False
            Delay_Dialog.Close()
            Dim armaprocess As New Process
            armaprocess.StartInfo.WorkingDirectory = gamepath
            If BetaCheck.Checked = True Then
                armaprocess.StartInfo.FileName = gamepath & "\beta\arma2.exe"
                armaprocess.StartInfo.Arguments = modstring
            Else
                armaprocess.StartInfo.FileName = gamepath & "\arma2.exe"
                armaprocess.StartInfo.Arguments = modstring
            End If
            armaprocess.Start()
            If GameStartCombo.SelectedIndex = 1 Then
                Me.WindowState = FormWindowState.Minimized
            ElseIf GameStartCombo.SelectedIndex = 2 Then
                Me.Hide()
            ElseIf GameStartCombo.SelectedIndex = 3 Then
                Me.Close()
            End If
        End If
    End Sub

    Private Sub WorldCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles WorldCombo.SelectedIndexChanged
        Update_StartString()
    End Sub

    Private Sub MemCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MemCombo.SelectedIndexChanged
        Update_StartString()
    End Sub

    Private Sub CPUCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CPUCombo.SelectedIndexChanged
        Update_StartString()
    End Sub


    Private Sub ScriptErrorsCheck_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ScriptErrorsCheck.CheckedChanged
        Update_StartString()
    End Sub

    ''' <summary>
    ''' Rebuilds the addon tree from the XML savedata writes: each Group element becomes a top-level
    ''' node tagged Y with image 0, and each Addon element inside it a child tagged N with image 1.
    ''' </summary>
    Private Sub LoadTreeViewFromXmlFile(ByVal filepath)
        Dim doc As XDocument = XDocument.Load(filepath)
        Dim nodes = From node In doc.Descendants("Group")
        AddonGroupTree.Nodes.Clear()
        ' y tracks the index of the group just added, which matches nodeIndex because the tree was
        ' cleared first.
        Dim y As Integer = 0

        For Each node In nodes
            Dim FirstTag = AddonGroupTree.Nodes.Add(node.Attribute("name").Value)
            Dim nodeIndex = AddonGroupTree.Nodes.Count - 1
            AddonGroupTree.Nodes(nodeIndex).Tag = "Y"
            AddonGroupTree.Nodes(nodeIndex).ImageIndex = 0
            For Each anode In node.Descendants("Addon")
                Dim childNode = FirstTag.Nodes.Add(anode.Attribute("name").Value)
                AddonGroupTree.Nodes(y).Nodes(AddonGroupTree.Nodes(y).Nodes.Count - 1).Tag = "N"
                AddonGroupTree.Nodes(y).Nodes(AddonGroupTree.Nodes(y).Nodes.Count - 1).ImageIndex = 1
            Next
            y = y + 1
        Next

    End Sub

    ''' <summary>
    ''' Shows the comment for the currently selected addon, then starts a drag carrying the name of
    ''' the item under the pointer.
    ''' </summary>
    Private Sub AddonsList_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles AddonsList.MouseDown
        If AddonsList.SelectedItems.Count > 0 Then
            If My.Computer.FileSystem.FileExists(savepath & "\Comments\" & AddonsList.SelectedItem.ToString.Replace("\", "_") & ".cmt") = True Then
                CommentsBox.Text = My.Computer.FileSystem.ReadAllText(savepath & "\Comments\" & AddonsList.SelectedItem.ToString.Replace("\", "_") & ".cmt")
            Else
                CommentsBox.Text = Nothing
            End If
            ' IndexFromPoint returns a negative value when the press is not over an item, so no
            ' drag starts on empty space.
            If AddonsList.IndexFromPoint(e.X, e.Y) >= 0 Then
                dragstring = AddonsList.Items.Item(AddonsList.IndexFromPoint(e.X, e.Y))
                Me.DoDragDrop(dragstring, DragDropEffects.All)
            End If
        End If
    End Sub


End Class
