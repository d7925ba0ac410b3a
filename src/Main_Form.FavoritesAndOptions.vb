' Handles the main window's events for the multiplayer favourites list, server status and
' player-list queries, launch and advanced options, the tray icon and tools. Almost every option
' control ends in Update_ParameterString, so the launch parameters are rebuilt after each change,
' and every favourite edit ends in savefavoriteservers. Selecting a favourite sets the shared url
' and favaddress fields and starts ServerInfoWorker; its DoWork fills the fav* fields off the UI
' thread and its RunWorkerCompleted copies them into FavServerInfo. Double-clicking a favourite
' then reads that row's mod column to offer the server's mods, a mode shared with the clear button
' through usingservermods and addonscheckstatus.
Imports System.IO
Imports System.Net
Imports System.Xml
Imports System.Net.NetworkInformation

Partial Public Class Main_Form
    Inherits System.Windows.Forms.Form

#Region "Mulitplayer Tab"

    ''' <summary>
    ''' The same dialog instance is reused for adding and editing, so its boxes are blanked first.
    ''' On OK a row is appended with the columns description, IP, port and password, the order every
    ''' other handler here reads by SubItems index, and the whole list is saved.
    ''' </summary>
    Private Sub AddFavoriteServerToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddFavoriteServerToolStripMenuItem.Click
        Favorites_Dialog.DescriptionBox.Text = Nothing
        Favorites_Dialog.IPBox.Text = Nothing
        Favorites_Dialog.PortBox.Text = Nothing
        Favorites_Dialog.PasswordBox.Text = Nothing
        If Favorites_Dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim addtolist As Windows.Forms.ListViewItem = FavoritesList.Items.Add(Favorites_Dialog.Description)
            addtolist.SubItems.Add(Favorites_Dialog.IPAddress)
            addtolist.SubItems.Add(Favorites_Dialog.Port)
            addtolist.SubItems.Add(Favorites_Dialog.Password)
            savefavoriteservers()
        End If
    End Sub

    ''' <summary>
    ''' Only the first selected row is edited. Its four columns are loaded into the dialog, written
    ''' back only when the dialog returns OK, and then the list is saved; Cancel leaves the row
    ''' unchanged.
    ''' </summary>
    Private Sub EditSelectedToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditSelectedToolStripMenuItem.Click
        If FavoritesList.SelectedItems.Count > 0 Then
            Dim selected As Integer
            selected = FavoritesList.SelectedIndices(0)
            Favorites_Dialog.DescriptionBox.Text = FavoritesList.Items(selected).Text
            Favorites_Dialog.IPBox.Text = FavoritesList.Items(selected).SubItems(1).Text
            Favorites_Dialog.PortBox.Text = FavoritesList.Items(selected).SubItems(2).Text
            Favorites_Dialog.PasswordBox.Text = FavoritesList.Items(selected).SubItems(3).Text
            If Favorites_Dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                FavoritesList.Items(selected).Text = Favorites_Dialog.Description
                FavoritesList.Items(selected).SubItems(1).Text = Favorites_Dialog.IPAddress
                FavoritesList.Items(selected).SubItems(2).Text = Favorites_Dialog.Port
                FavoritesList.Items(selected).SubItems(3).Text = Favorites_Dialog.Password
                savefavoriteservers()
            End If
        Else
            MsgBox("Nothing selected.")
        End If
    End Sub

    ''' <summary>
    ''' Removes only the first selected row and saves at once, so the stored favourites match the
    ''' list.
    ''' </summary>
    Private Sub RemoveSelectedToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RemoveSelectedToolStripMenuItem.Click
        If FavoritesList.SelectedItems.Count > 0 Then
            Dim selected As Integer
            selected = FavoritesList.SelectedIndices(0)
            FavoritesList.Items(selected).Remove()
            savefavoriteservers()
        Else
            MsgBox("Nothing selected.")
        End If
    End Sub

    Private Sub ServerBrowserButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ServerBrowserButton.Click
        Multiplayer_Form.Show()
    End Sub

#End Region


#Region "Modal Triggers"
    ''' <summary>
    ''' Online play and hosting exclude each other. Checking Online unchecks and locks the host box,
    ''' and unchecking it unlocks the host box again.
    ''' </summary>
    Private Sub OnlineCheck_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OnlineCheck.CheckedChanged
        If OnlineCheck.Checked = True Then
            ' If hosting was checked, this assignment raises HostGameCheck_CheckedChanged, which
            ' re-enables this box and ServerInfoGroup before the next line disables the host box,
            ' so the parameter string can be rebuilt twice.
            HostGameCheck.Checked = False
            HostGameCheck.Enabled = False
        Else
            HostGameCheck.Enabled = True
        End If

        Update_ParameterString()
    End Sub

    ''' <summary>
    ''' Setting these boxes from code, as the favourites double-click does, also lands here, so each
    ''' assignment rebuilds the parameters.
    ''' </summary>
    Private Sub IPBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles IPBox.TextChanged
        Update_ParameterString()
    End Sub

    Private Sub PortBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PortBox.TextChanged
        Update_ParameterString()
    End Sub

    Private Sub PasswordBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PasswordBox.TextChanged
        Update_ParameterString()
    End Sub
#End Region

#Region "Multiplayer"
    ''' <summary>
    ''' Same steps as the add menu item, reached from the button on the tab.
    ''' </summary>
    Private Sub AddFavButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddFavButton.Click
        Favorites_Dialog.DescriptionBox.Text = Nothing
        Favorites_Dialog.IPBox.Text = Nothing
        Favorites_Dialog.PortBox.Text = Nothing
        Favorites_Dialog.PasswordBox.Text = Nothing
        If Favorites_Dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim addtolist As Windows.Forms.ListViewItem = FavoritesList.Items.Add(Favorites_Dialog.Description)
            addtolist.SubItems.Add(Favorites_Dialog.IPAddress)
            addtolist.SubItems.Add(Favorites_Dialog.Port)
            addtolist.SubItems.Add(Favorites_Dialog.Password)
            savefavoriteservers()
        End If
    End Sub

    ''' <summary>
    ''' Same steps as the edit menu item, reached from the button on the tab.
    ''' </summary>
    Private Sub EditFavButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditFavButton.Click
        If FavoritesList.SelectedItems.Count > 0 Then
            Dim selected As Integer
            selected = FavoritesList.SelectedIndices(0)
            Favorites_Dialog.DescriptionBox.Text = FavoritesList.Items(selected).Text
            Favorites_Dialog.IPBox.Text = FavoritesList.Items(selected).SubItems(1).Text
            Favorites_Dialog.PortBox.Text = FavoritesList.Items(selected).SubItems(2).Text
            Favorites_Dialog.PasswordBox.Text = FavoritesList.Items(selected).SubItems(3).Text
            If Favorites_Dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                FavoritesList.Items(selected).Text = Favorites_Dialog.Description
                FavoritesList.Items(selected).SubItems(1).Text = Favorites_Dialog.IPAddress
                FavoritesList.Items(selected).SubItems(2).Text = Favorites_Dialog.Port
                FavoritesList.Items(selected).SubItems(3).Text = Favorites_Dialog.Password
                savefavoriteservers()
            End If
        Else
            MsgBox("Nothing selected.")
        End If
    End Sub

    ''' <summary>
    ''' Same steps as the remove menu item, reached from the button on the tab.
    ''' </summary>
    Private Sub RemoveFavButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RemoveFavButton.Click

        If FavoritesList.SelectedItems.Count > 0 Then
            Dim selected As Integer
            selected = FavoritesList.SelectedIndices(0)
            FavoritesList.Items(selected).Remove()
            savefavoriteservers()
        Else
            MsgBox("Nothing selected.")
        End If
    End Sub

#End Region

#Region "Host Game Checkbox"
    ''' <summary>
    ''' Hosting disables ServerInfoGroup so connection details cannot be changed while hosting.
    ''' Unchecking Online here raises its handler, which re-enables this box on its else branch.
    ''' </summary>
    Private Sub HostGameCheck_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HostGameCheck.CheckedChanged
        If HostGameCheck.Checked = True Then
            OnlineCheck.Checked = False
            OnlineCheck.Enabled = False
            ServerInfoGroup.Enabled = False
        Else
            ServerInfoGroup.Enabled = True
            OnlineCheck.Enabled = True
        End If
        Update_ParameterString()
    End Sub
#End Region

#Region "Server Mods Link in Statusbar"
    ''' <summary>
    ''' Leaves server-mod mode: the addon tree is unlocked, Online is unchecked and the missing-mod
    ''' indicators are hidden.
    ''' </summary>
    Private Sub ServerModsClearButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ServerModsClearButton.Click
        GlobalDeclarations.usingservermods = False
        ServerModsClearButton.Visible = False
        ModsMissingLabel.Visible = False
        AddonGroupTree.Enabled = True
        OnlineCheck.Checked = False
        ' Puts back the root check state saved in addonscheckstatus when the double-click forced
        ' it on.
        AddonGroupTree.Nodes(0).Checked = GlobalDeclarations.addonscheckstatus
        Update_ParameterString()
    End Sub

    Private Sub ModsMissingLabel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModsMissingLabel.Click
        ' ToolTipText serves as the store of missing mod names, one per line, appended by the
        ' favourites double-click.
        MsgBox("Missing the following mods:" & vbNewLine & ModsMissingLabel.ToolTipText)
    End Sub

#End Region

#Region "Player List Server Menu"

    Private Sub GetPlayerListToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GetPlayerListToolStripMenuItem.Click
        ' DownloadFile called without an overwrite argument throws when the target already exists,
        ' so the previous list file is removed first.
        If My.Computer.FileSystem.FileExists(savepath & "\playerslist.xml") = True Then
            My.Computer.FileSystem.DeleteFile(savepath & "\playerslist.xml")
        End If
        If FavoritesList.SelectedItems.Count > 0 Then


            ' The player list has its own file, so it never meets the favourite info worker's file.
            ' A server that cannot be reached, or answers with bad data, gives a message instead of a list.
            Try
                My.Computer.Network.DownloadFile("http://xmllive.hlsw.org:25000/xml/serverquery/ARMA2/" & FavoritesList.SelectedItems(0).SubItems(1).Text & ":" & FavoritesList.SelectedItems(0).SubItems(2).Text, savepath & "\playerslist.xml")
                Dim xmldocofserver As XmlDocument = New XmlDocument()
                ' Without a resolver the loader does not fetch external DTDs or entities that the
                ' downloaded XML might reference.
                xmldocofserver.XmlResolver = Nothing
                xmldocofserver.Load(savepath & "\playerslist.xml")
                Dim playerlist As XmlNodeList
                Dim nodeofplayer As XmlNode
                Dim playername, playerscore, playerposse As String
                playerlist = xmldocofserver.SelectNodes("/hlsw/serverstatus/players/player")
                ' Cleared first so a reopened window shows only this server's players.
                PlayersList_Form.PlayerListView.Items.Clear()
                Dim playertitle As String = Nothing
                For Each nodeofplayer In playerlist
                    playertitle = Nothing
                    ' Name is always the first child. With four children the title is at index 1,
                    ' score at 2 and team at 3; with three the score is at 1 and team at 2, since
                    ' score and team are counted from the end.
                    playername = nodeofplayer.ChildNodes.Item(0).InnerText
                    If nodeofplayer.ChildNodes.Count = 4 Then
                        playertitle = nodeofplayer.ChildNodes.Item(nodeofplayer.ChildNodes.Count - 3).InnerText
                    End If
                    playerscore = nodeofplayer.ChildNodes.Item(nodeofplayer.ChildNodes.Count - 2).InnerText
                    playerposse = nodeofplayer.ChildNodes.Item(nodeofplayer.ChildNodes.Count - 1).InnerText
                    ' VB compares a Nothing string as empty, so players with an empty name are
                    ' skipped.
                    If playername <> Nothing Then
                        Dim addtolist As ListViewItem
                        If playertitle <> Nothing Then
                            addtolist = PlayersList_Form.PlayerListView.Items.Add(playername & " [" & playertitle & "]")
                        Else
                            addtolist = PlayersList_Form.PlayerListView.Items.Add(playername)
                        End If

                        ' Team is added before score, matching the player list's column order.
                        addtolist.SubItems.Add(playerposse)
                        addtolist.SubItems.Add(playerscore)
                    End If
                Next

                PlayersList_Form.Text = "Player List - " & FavoritesList.SelectedItems(0).Text
                PlayersList_Form.Show()
            Catch ex As Exception
                ' Any failure, whether download, parse or a player node with too few children,
                ' ends here with no list shown.
                MsgBox("Server Not Available")
            End Try
        Else
            MsgBox("No server selected.")
        End If
    End Sub

#End Region


#Region "Favorites List Selection"

    Private Sub FavoritesList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles FavoritesList.DoubleClick
        ' The mod indicators are reset on every double-click, so missing names from an earlier
        ' server never carry over.
        ServerModsClearButton.Visible = False
        ModsMissingLabel.Visible = False
        ModsMissingLabel.ToolTipText = Nothing

        If FavoritesList.SelectedItems.Count > 0 Then
            ' Row 0, sub-item 2 of FavServerInfo holds favmods as added by RunWorkerCompleted.
            ' Mods are offered only when that text contains a semicolon, so a single mod name
            ' without one gives no prompt.
            If FavServerInfo.Items.Count > 0 Then
                If FavServerInfo.Items(0).SubItems(2).Text.Contains(";") = True Then
                    Dim servermodscount As Integer
                    ' For example "ca;@x;@y" splits into three names.
                    servermods = FavServerInfo.Items(0).SubItems(2).Text.Split(";")
                    If MsgBox("Activate Server Mods?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        For servermodscount = 0 To servermods.Length - 1 Step 1
                            ' "ca" and "beta" are never checked. Other names are lower-cased with
                            ' "/" turned into "\" before the key lookup, so "@Mods/X" is looked up
                            ' as "@mods\x". A miss is reported and added to the tooltip, but
                            ' activation still goes ahead.
                            If servermods(servermodscount).ToLower <> "ca" And servermods(servermodscount).ToLower <> "beta" Then
                                If AddonsList.Items.ContainsKey(servermods(servermodscount).Replace("/", "\").ToLower) = False Then
                                    MsgBox(servermods(servermodscount) & " Not Found")
                                    ModsMissingLabel.ToolTipText &= servermods(servermodscount) & vbNewLine
                                    ModsMissingLabel.Visible = True
                                End If
                            End If
                        Next
                        usingservermods = True
                        ServerModsClearButton.Visible = True
                        ' The root's current check state is saved here so the clear button can
                        ' restore it. The tree is then forced on and locked while server mods are
                        ' in use.
                        addonscheckstatus = AddonGroupTree.Nodes(0).Checked
                        AddonGroupTree.Nodes(0).Checked = True
                        AddonGroupTree.Enabled = False
                        ' The parameter string is refreshed here only when the root was already
                        ' checked before being forced on.
                        If addonscheckstatus = True Then
                            Update_ParameterString()
                        End If
                    End If
                End If
            End If

            ' Each assignment raises its TextChanged handler and so rebuilds the parameters.
            ' Checking Online also unchecks and locks hosting.
            IPBox.Text = FavoritesList.SelectedItems(0).SubItems(1).Text
            PortBox.Text = FavoritesList.SelectedItems(0).SubItems(2).Text
            PasswordBox.Text = FavoritesList.SelectedItems(0).SubItems(3).Text
            OnlineCheck.Checked = True
        End If
    End Sub

#End Region

#Region "Favorites Info"

    ''' <summary>
    ''' Runs on the worker thread and touches no controls. Results pass through the shared fav*
    ''' fields, which RunWorkerCompleted reads on the UI thread.
    ''' </summary>
    Private Sub ServerInfoWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles ServerInfoWorker.DoWork
        ' The query's address goes to RunWorkerCompleted, which compares it with the selection.
        e.Result = url
        Dim pinger As System.Net.NetworkInformation.Ping = New System.Net.NetworkInformation.Ping
        ' Uses its own file, deleted first for the same overwrite reason as the player list.
        If My.Computer.FileSystem.FileExists(savepath & "\serverinfo.xml") = True Then
            My.Computer.FileSystem.DeleteFile(savepath & "\serverinfo.xml")
        End If
        Try
            My.Computer.Network.DownloadFile(url, savepath & "\serverinfo.xml")
            Dim xmldoc As XmlDocument = New XmlDocument()
            xmldoc.XmlResolver = Nothing
            xmldoc.Load(savepath & "\serverinfo.xml")
            Dim node As XmlNode
            Dim nodelist As XmlNodeList
            Dim nodestring As String
            nodelist = xmldoc.SelectNodes("/hlsw/serverstatus/rules/rule")

            ' The first pass finds only gamemode, because the map and mission values depend on it
            ' whatever order the rules arrive in.
            For Each node In nodelist
                ' A rule without a key attribute gives Nothing here. The next line then throws,
                ' and the outer Catch resets all fields.
                Dim nameofnode As XmlAttribute = node.Attributes.GetNamedItem("key")
                nodestring = nameofnode.InnerText
                Select Case nodestring
                    Case "gamemode"
                        favgamestatus = node.FirstChild.Value
                End Select
            Next

            For Each node In nodelist
                Dim nameofnode As XmlAttribute = node.Attributes.GetNamedItem("key")
                nodestring = nameofnode.InnerText
                Select Case nodestring
                    Case "mapname"
                        ' openplaying shows the real map and mission. openwaiting shows no map and
                        ' "None - In Lobby". Any other mode shows no map and "Server Not
                        ' Available".
                        If favgamestatus = "openwaiting" Then
                            favmapname = Nothing
                        ElseIf favgamestatus = "openplaying" Then
                            favmapname = node.FirstChild.Value
                        Else
                            favmapname = Nothing
                        End If
                    Case "numplayers"
                        favplayers = node.FirstChild.Value
                    Case "mission"
                        If favgamestatus = "openwaiting" Then
                            favmission = "None - In Lobby"
                        ElseIf favgamestatus = "openplaying" Then
                            favmission = node.FirstChild.Value
                        Else
                            favmission = "Server Not Available"
                        End If
                    Case "mod"
                        favmods = node.FirstChild.Value
                End Select
            Next

            Try
                Dim mspingresults As Integer
                ' Pings favaddress, the IP column without the port. An unsuccessful reply has a
                ' RoundtripTime of 0 and shows "-", as does any exception from Send.
                mspingresults = pinger.Send(favaddress).RoundtripTime
                If mspingresults = 0 Then
                    favping = "-"
                Else
                    favping = mspingresults
                End If
            Catch
                favping = "-"
            End Try
        Catch ex As Exception
            ' Reached when the download or XML parsing fails; the ping is not tried in that case.
            favmapname = Nothing
            favplayers = Nothing
            favmission = "Server Not Available"
            favmods = Nothing
            favping = Nothing
        End Try
        ' Disposed after both the success and failure paths, since the Try covers everything
        ' before it.
        pinger.Dispose()

    End Sub

    Private Sub ServerInfoWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles ServerInfoWorker.RunWorkerCompleted
        ' A favourite selected while this query ran is queried now, and only its result is shown.
        If e.Error Is Nothing AndAlso e.Result <> url Then
            ServerInfoWorker.RunWorkerAsync()
            Exit Sub
        End If
        ' Columns are mission (item text), map, mods, players and ping. The double-click reads
        ' sub-item 2 as the mod list.
        FavServerInfo.Items.Add(favmission)
        FavServerInfo.Items(0).SubItems.Add(favmapname)
        FavServerInfo.Items(0).SubItems.Add(favmods)
        FavServerInfo.Items(0).SubItems.Add(favplayers)
        FavServerInfo.Items(0).SubItems.Add(favping)
    End Sub

    Private Sub FavoritesList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FavoritesList.SelectedIndexChanged

        If FavoritesList.SelectedItems.Count > 0 Then
            ' These fields are read by DoWork. The stored url is also what RunWorkerCompleted
            ' compares with the returned result to detect a newer selection.
            url = "http://xmllive.hlsw.org:25000/xml/serverquery/ARMA2/" & FavoritesList.SelectedItems(0).SubItems(1).Text & ":" & FavoritesList.SelectedItems(0).SubItems(2).Text
            favaddress = FavoritesList.SelectedItems(0).SubItems(1).Text
            ' While the previous query still runs, RunWorkerCompleted starts the one for this
            ' favourite.
            If Not ServerInfoWorker.IsBusy Then ServerInfoWorker.RunWorkerAsync()
        Else
            ' With no selection the status row is removed, so a double-click without a fresh query
            ' finds no mods row.
            FavServerInfo.Items.Clear()
        End If
    End Sub

#End Region

#Region "Launch Options"
    ''' <summary>
    ''' Each launch option checkbox only rebuilds the parameter string; the string reads their
    ''' states itself.
    ''' </summary>
    Private Sub SplashCheck_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SplashCheck.CheckedChanged
        Update_ParameterString()
    End Sub

    Private Sub WindowCheck_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles WindowCheck.CheckedChanged
        Update_ParameterString()
    End Sub

    Private Sub XPCheck_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles XPCheck.CheckedChanged
        Update_ParameterString()
    End Sub

    Private Sub PauseCheck_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PauseCheck.CheckedChanged
        Update_ParameterString()
    End Sub

#End Region

#Region "Advanced Options"
    ''' <summary>
    ''' Each value combo is usable only while its checkbox is on, and the parameters are rebuilt
    ''' either way.
    ''' </summary>
    Private Sub WorldCheck_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles WorldCheck.CheckedChanged
        If WorldCheck.Checked = True Then
            WorldCombo.Enabled = True
        Else
            WorldCombo.Enabled = False
        End If
        Update_ParameterString()
    End Sub

    Private Sub FilePatchCheck_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FilePatchCheck.CheckedChanged
        Update_ParameterString()
    End Sub

    Private Sub MemCheck_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MemCheck.CheckedChanged
        If MemCheck.Checked = True Then
            MemCombo.Enabled = True
        Else
            MemCombo.Enabled = False
        End If
        Update_ParameterString()
    End Sub

    Private Sub CPUCheck_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CPUCheck.CheckedChanged
        If CPUCheck.Checked = True Then
            CPUCombo.Enabled = True
        Else
            CPUCombo.Enabled = False
        End If
        Update_ParameterString()
    End Sub
#End Region

#Region "Combobox Actions"

    ''' <summary>
    ''' A new combo choice rebuilds the parameters even while the combo is disabled.
    ''' </summary>
    Private Sub WorldCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles WorldCombo.SelectedIndexChanged
        Update_ParameterString()
    End Sub

    Private Sub MemCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MemCombo.SelectedIndexChanged
        Update_ParameterString()
    End Sub

    Private Sub CPUCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CPUCombo.SelectedIndexChanged
        Update_ParameterString()
    End Sub

#End Region

    Private Sub ScriptErrorsCheck_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ScriptErrorsCheck.CheckedChanged
        Update_ParameterString()
    End Sub


    ''' <summary>
    ''' Reuses the menu handler, so the button and the menu item behave the same.
    ''' </summary>
    Private Sub btnPlayerList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPlayerList.Click
        Me.GetPlayerListToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub ProfileCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileCombo.SelectedIndexChanged
        ' Options are saved before the string is rebuilt for the newly chosen profile.
        Save_Options()
        Update_ParameterString()
    End Sub

    ''' <summary>
    ''' The chosen path is kept in a2exepath and shown in the text box; Cancel changes nothing.
    ''' </summary>
    Private Sub SelectA2Path_btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelectA2Path_btn.Click
        If GamePathDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            a2exepath = GamePathDialog.FileName
            A2Path_tb.Text = a2exepath
            Update_ParameterString()
        End If
    End Sub

    ''' <summary>
    ''' Same as the main path picker, but stores the beta executable path.
    ''' </summary>
    Private Sub SelectA2BetaPath_btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelectA2BetaPath_btn.Click
        If GamePathDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            a2betapath = GamePathDialog.FileName
            A2BetaPath_tb.Text = a2betapath
            Update_ParameterString()
        End If
    End Sub

    Private Sub AddParametersBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddParametersBox.TextChanged
        Update_ParameterString()
    End Sub

    Private Sub AddParametersBox_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddParametersBox.Validated
        ' Saving waits until the box is left, while every keystroke already rebuilds the
        ' parameters through TextChanged.
        Save_Options()
    End Sub

#Region "Menubar"

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox_Dialog.Show()
    End Sub

    Private Sub RefreshToolbarButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RefreshToolbarButton.Click
        ' Saving comes first so current changes are not lost when the data is reloaded.
        savedata()
        loaddata()
    End Sub


#End Region

#Region "Tray Icon"

    ''' <summary>
    ''' The menu item and the tray double-click toggle the window in the same way.
    ''' </summary>
    Private Sub ShowHideArmAIILauncherToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShowHideArmAIILauncherToolStripMenuItem.Click
        If Me.Visible Then
            Me.Hide()
        Else
            Me.Show()
        End If
    End Sub

    Private Sub HelpToolbarButton_ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles HelpToolbarButton.ButtonClick

    End Sub

    Private Sub TrayIcon_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TrayIcon.MouseDoubleClick
        If Me.Visible Then
            Me.Hide()
        Else
            Me.Show()
        End If
    End Sub

    ''' <summary>
    ''' Starts the game through the same routine as the start button.
    ''' </summary>
    Private Sub StartArmAIIToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StartArmAIIToolStripMenuItem.Click
        StartButton_Click()
    End Sub

#End Region

#Region "Tools"

    ''' <summary>
    ''' Picks the executable and working folder from the version combo: index 0 uses the first
    ''' game's paths, while 1 and 2 use the Operation Arrowhead paths. Any other index leaves both
    ''' strings empty.
    ''' </summary>
    Private Sub CreateShortcutToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CreateShortcutToolStripButton.Click
        Dim shortcutexe As String = String.Empty
        Dim shortcutdirectory As String = String.Empty


        Select Case VersionSelect_combo.SelectedIndex
            Case 0
                If A2Path_tb.Text <> String.Empty Then
                    If BetaCheck.Checked = True Then
                        If A2BetaPath_tb.Text <> String.Empty Then
                            shortcutexe = A2BetaPath_tb.Text
                            ' The beta executable runs with the main executable's folder as
                            ' working directory, e.g. beta "C:\G\Beta\b.exe" with main
                            ' "C:\G\g.exe" gives "C:\G".
                            shortcutdirectory = Path.GetDirectoryName(A2Path_tb.Text)
                        Else
                            MsgBox("ArmA II Beta Executable not specified. Unable to create shortcut.")
                            Exit Sub
                        End If
                    Else
                        shortcutexe = A2Path_tb.Text
                        shortcutdirectory = Path.GetDirectoryName(A2Path_tb.Text)
                    End If
                Else
                    MsgBox("ArmA II Executable not specified. Unable to create shortcut.")
                    Exit Sub
                End If
            Case 1, 2
                If OAPath_tb.Text <> String.Empty Then
                    If BetaCheck.Checked = True Then
                        If OABetaPath_tb.Text <> String.Empty Then
                            shortcutexe = OABetaPath_tb.Text
                            shortcutdirectory = Path.GetDirectoryName(OAPath_tb.Text)
                        Else
                            MsgBox("Operation Arrowhead Beta Executable not specified. Unable to create shortcut.")
                            Exit Sub
                        End If
                    Else
                        shortcutexe = OAPath_tb.Text
                        shortcutdirectory = Path.GetDirectoryName(OAPath_tb.Text)
                    End If
                Else
                    MsgBox("Operation Arrowhead Executable not specified. Unable to create shortcut.")
                    Exit Sub
                End If
        End Select

        If Shortcut_Dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' modstring is passed as the shortcut's arguments, so the shortcut carries the current
            ' mod selection.
            CreateShortCutOnDesktop(Shortcut_Dialog.ShortCutLocBox.Text, Shortcut_Dialog.ShortcutNameBox.Text, shortcutexe, modstring, shortcutdirectory)
        End If
    End Sub

    Private Sub OldDataCleanupToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OldDataCleanupToolStripMenuItem.Click
        DataCleanup_Dialog.ShowDialog()
    End Sub

#End Region

    Private Sub AddonsList_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddonsList.Resize
        ' The single column fills the list width less 24 pixels.
        AddonsList.Columns(0).Width = AddonsList.Size.Width - 24
    End Sub

    Private Sub VisibleAddons_lv_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VisibleAddons_lv.SizeChanged
        ' Column 1 takes the remaining width after column 0 and a 24-pixel margin; the hidden list
        ' below uses the same rule.
        VisibleAddons_lv.Columns(1).Width = VisibleAddons_lv.Width - VisibleAddons_lv.Columns(0).Width - 24
    End Sub

    Private Sub HiddenAddons_lv_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HiddenAddons_lv.SizeChanged
        HiddenAddons_lv.Columns(1).Width = HiddenAddons_lv.Width - HiddenAddons_lv.Columns(0).Width - 24
    End Sub

    Private Sub BetaLink_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles BetaLink.LinkClicked
        Process.Start("http://www.arma2.com/beta-patch.php")
    End Sub

    Private Sub CommentsBox_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommentsBox.Validated
        ' Each addon's comment is written to its own .cmt file when the box loses focus, replacing
        ' any earlier text.
        If AddonsList.SelectedItems.Count > 0 Then
            Dim modname As String = AddonsList.SelectedItems(0).Text
            If Not My.Computer.FileSystem.DirectoryExists(savepath & "\Comments\") Then
                My.Computer.FileSystem.CreateDirectory(savepath & "\Comments\")
            End If
            If AddonsList.SelectedItems.Count > 0 Then
                ' Directory separators in the addon name become underscores, so "@mods\x" is saved
                ' as "@mods_x.cmt".
                My.Computer.FileSystem.WriteAllText(savepath & "\Comments\" & modname.Replace(IO.Path.DirectorySeparatorChar, "_") & ".cmt", CommentsBox.Text, False)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Recursively copies a folder tree. The destination's parent must exist, while the destination
    ''' itself is created as needed.
    ''' </summary>
    Sub CopyDirectory(ByVal SourcePath As String, ByVal DestPath As String, _
            Optional ByVal Overwrite As Boolean = False)

        Dim SourceDir As IO.DirectoryInfo = New IO.DirectoryInfo(SourcePath)
        Dim DestDir As IO.DirectoryInfo = New IO.DirectoryInfo(DestPath)

        ' the source directory must exist, otherwise throw an exception
        If SourceDir.Exists Then

            ' if destination SubDir's parent SubDir does not exist throw an exception
            If Not DestDir.Parent.Exists Then
                Throw New IO.DirectoryNotFoundException _
                    ("Destination directory does not exist: " & DestDir.Parent.FullName)
            End If

            If Not DestDir.Exists Then
                DestDir.Create()
            End If

            'copy all files from SourceDir to DestDir
            For Each TempFile As IO.FileInfo In SourceDir.GetFiles
                If Overwrite Then
                    ' if Overwrite = true, then overwrite any existing file
                    TempFile.CopyTo(IO.Path.Combine(DestDir.FullName, _
                        TempFile.Name), True)
                Else
                    ' Without Overwrite, files already at the destination are kept and only new
                    ' ones are copied.
                    If Not My.Computer.FileSystem.FileExists(IO.Path.Combine(DestDir.FullName, TempFile.Name)) Then
                        TempFile.CopyTo(IO.Path.Combine(DestDir.FullName, _
                        TempFile.Name), False)
                    End If
                End If
            Next

            'copy all SubDirs
            For Each SubDir As IO.DirectoryInfo In SourceDir.GetDirectories
                ' Each subfolder is copied to a same-named folder under the destination, whose
                ' parent was just created above.
                CopyDirectory(SubDir.FullName, _
                    IO.Path.Combine(DestDir.FullName, SubDir.Name), Overwrite)
            Next

        Else
            Throw New IO.DirectoryNotFoundException _
                ("Source directory does not exist: " & SourceDir.FullName)
        End If
    End Sub


    ''' <summary>
    ''' Same as the other path pickers, but stores the Operation Arrowhead executable in oaexepath.
    ''' </summary>
    Private Sub SelectOAPath_btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelectOAPath_btn.Click
        If GamePathDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            oaexepath = GamePathDialog.FileName
            OAPath_tb.Text = oaexepath
            Update_ParameterString()
        End If
    End Sub
End Class
