Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Drag Drop Functionality"

    Private Sub GroupTree_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles AddonGroupTree.DragEnter
        Try 'Check the data you are dragging
            If e.Data.GetDataPresent(DataFormats.Text) Then
                e.Effect = DragDropEffects.Move
            Else
                e.Effect = DragDropEffects.None
            End If
        Catch Excep As Exception
            Throw Excep
        End Try
    End Sub

    ''' <summary>
    ''' Builds a new node from the dropped string and finds the node under the drop point. It then
    ''' deletes every existing copy of that text, so the addon ends up in one place only, and
    ''' inserts the new node next to the target. The drop can come from AddonsList or from the tree
    ''' itself.
    ''' </summary>
    Private Sub GroupTree_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles AddonGroupTree.DragDrop
        Dim ClientPoint As Point
        ClientPoint = New Point
        Dim sNodeText As String
        sNodeText = e.Data.GetData(GetType(String))
        Dim DragNode As New TreeNode(sNodeText) 'New Node variable to hold the incoming drag
        Dim myNode As TreeNode
        ClientPoint.X = e.X 'Convert the screen x-coordinate to the Client x-coordinate
        ClientPoint.Y = e.Y 'Convert the screen y-coordinate to the Client y-coordinate
        ' DragEventArgs gives screen coordinates, but GetNodeAt needs client coordinates.
        ClientPoint = AddonGroupTree.PointToClient(ClientPoint)
        myNode = AddonGroupTree.GetNodeAt(ClientPoint) 'Find the node under the drop point
        ' A drop on blank space or back onto the dragged node itself changes nothing.
        If myNode Is Nothing OrElse Trim(myNode.Text) = Trim(DragNode.Text) Then Exit Sub
        If IsNothing(DragNode.Tag) Then
            DragNode.Tag = "N"
        End If

        ' Only the descendants of each top-level group are compared. A group whose name equals the
        ' dragged text is never removed here.
        Dim thisnode As New TreeNode
        For Each thisnode In AddonGroupTree.Nodes
            ExistInTreeView(thisnode, DragNode)   ' Fn to check existence of dragnode in treeview
        Next

        ' "Y" marks a group. Dropping on a group puts the addon inside that group and expands it.
        ' Dropping on an addon puts it right after that addon in the same group. Image index 1 is
        ' the one addon nodes get in LoadTreeViewFromXmlFile.
        If myNode.Tag = "Y" Then
            myNode.Nodes.Insert(myNode.Index + 1, DragNode)
            DragNode.Tag = "N"
            DragNode.ImageIndex = 1
            DragNode.SelectedImageIndex = 1
            myNode.Expand()
        Else
            ' This branch expects the target to be an addon inside a group, because it inserts
            ' through the target's Parent.
            myNode.Parent.Nodes.Insert(myNode.Index + 1, DragNode)
            DragNode.Tag = "N"
            DragNode.ImageIndex = 1
            DragNode.SelectedImageIndex = 1
            myNode.Expand()
        End If

        Update_StartString()
    End Sub

    Private Function ExistInTreeView(ByVal node As TreeNode, ByVal nddrag As TreeNode) As Integer
        Try
            Dim thisnode As New TreeNode
            For Each thisnode In node.Nodes
                If Trim(thisnode.Text) = Trim(nddrag.Text) Then
                    thisnode.Remove()
                    ExistInTreeView = sThree
                    Exit Function
                ElseIf thisnode.Nodes.Count > 0 Then
                    ExistInTreeView(thisnode, nddrag)
                    If Trim(thisnode.Text) = Trim(nddrag.Text) Then
                        thisnode.Remove()
                        ExistInTreeView = sThree
                        Exit Function
                    End If
                End If

            Next

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Starts a move of an addon node. Group nodes, tagged "Y", cannot be dragged.
    ''' </summary>
    Private Sub AddonGroupTree_ItemDrag(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles AddonGroupTree.ItemDrag
        Try

            Dim startindex As Integer
            If e.Item.Tag.ToString = "Y" Then
                Exit Sub
            End If
            ' TreeNode.ToString returns "TreeNode: " followed by the text. The first colon marks
            ' the end of that prefix. For "TreeNode: @cba" the colon is at 8, so 10 characters are
            ' removed, leaving "@cba".
            strTrvItem = e.Item.ToString
            startindex = strTrvItem.IndexOf(":")
            If startindex > 0 Then
                strTrvItem = strTrvItem.Remove(0, startindex + 2)
            End If
            strLstItem = strTrvItem
            ' DoDragDrop returns only when the drop finishes. The tree has already changed by the
            ' time Update_StartString runs below.
            DoDragDrop(strTrvItem, DragDropEffects.Move)
        Catch excep As Exception
            Throw excep
        End Try
        Update_StartString()
    End Sub

    ''' <summary>
    ''' Both drag sources supply a string, and for that data the handler returns at once, so the
    ''' effect DragEnter set stays. For other data it selects the node under the cursor and walks up
    ''' through its parents. If it reaches the dragged node, the effect becomes None.
    ''' </summary>
    Private Sub AddonGroupTree_DragOver(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles AddonGroupTree.DragOver
        Try

            Dim DragNode As TreeNode
            If (e.Data.GetDataPresent(DataFormats.Text)) Then
                Exit Sub
            Else
                Dim sourcetreeview As TreeView
                sourcetreeview = CType(sender, TreeView)
                Dim clientpoint As Point = CType(sender, TreeView).PointToClient(New Point(e.X, e.Y))
                Dim dropnode As TreeNode = sourcetreeview.GetNodeAt(clientpoint)
                If Not sourcetreeview.SelectedNode Is dropnode Then
                    sourcetreeview.SelectedNode = dropnode

                    DragNode = CType(e.Data.GetData(DataFormats.Text), TreeNode)
                    While Not (IsNothing(dropnode))
                        If dropnode Is DragNode Then
                            e.Effect = DragDropEffects.None
                            Exit Sub
                        End If
                        dropnode = dropnode.Parent
                    End While
                End If
                e.Effect = DragDropEffects.Move
                strLstItem = strTrvItem
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region


    ''' <summary>
    ''' Removes the selected node together with any child addons. If no group is left, it recreates
    ''' "Group 1" the same way the Delete key does in AddonGroupTree_KeyDown.
    ''' </summary>
    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        If AddonGroupTree.SelectedNode Is Nothing Then Exit Sub
        AddonGroupTree.SelectedNode.Remove()

        If AddonGroupTree.Nodes.Count = 0 Then
            MsgBox("At least one addon group is required.", MsgBoxStyle.Information)
            AddonGroupTree.Nodes.Add("Group " & AddonGroupTree.Nodes.Count + 1)
            AddonGroupTree.Nodes(AddonGroupTree.Nodes.Count - 1).Tag = "Y"
            AddonGroupTree.Nodes(AddonGroupTree.Nodes.Count - 1).ImageIndex = 0
        End If

        Update_StartString()
    End Sub

    ''' <summary>
    ''' The name comes from the current count, so with three groups the new one is "Group 4". After
    ''' deletions a name can repeat: with "Group 1" and "Group 3" left, the new group is also "Group
    ''' 3". The "Y" tag makes the group a drop target and stops it from being dragged.
    ''' </summary>
    Private Sub AddGroupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddGroupToolStripMenuItem.Click
        Dim x As New TreeNode

        AddonGroupTree.Nodes.Add("Group " & AddonGroupTree.Nodes.Count + 1)
        AddonGroupTree.Nodes(AddonGroupTree.Nodes.Count - 1).Tag = "Y"
        AddonGroupTree.Nodes(AddonGroupTree.Nodes.Count - 1).ImageIndex = 0
    End Sub

    Private Sub ExpandAllGroupsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpandAllGroupsToolStripMenuItem.Click
        AddonGroupTree.ExpandAll()
    End Sub

    Private Sub CollapseAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CollapseAllToolStripMenuItem.Click
        AddonGroupTree.CollapseAll()
    End Sub

    ''' <summary>
    ''' Uses the normal icon as the selected icon, so group and addon icons stay the same when
    ''' highlighted.
    ''' </summary>
    Private Sub AddonGroupTree_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles AddonGroupTree.AfterSelect
        AddonGroupTree.SelectedNode.SelectedImageIndex = AddonGroupTree.SelectedNode.ImageIndex
    End Sub

    Private Sub RenameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RenameToolStripMenuItem.Click
        AddonGroupTree.SelectedNode.BeginEdit()
    End Sub

    ''' <summary>
    ''' Keeps the chosen file in exepath and shows it in GamePathBox. loaddata derives gamepath from
    ''' exepath.
    ''' </summary>
    Private Sub SelGamePathButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelGamePathButton.Click
        If GamePathDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            exepath = GamePathDialog.FileName
            GamePathBox.Text = exepath
        End If
    End Sub

    ''' <summary>
    ''' Uses the same file dialog as the main executable, but stores the result in betapath.
    ''' </summary>
    Private Sub SelBetaPathButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelBetaPathButton.Click
        If GamePathDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            betapath = GamePathDialog.FileName
            BetaPathBox.Text = betapath
        End If
    End Sub

    ''' <summary>
    ''' Swaps the selected entry with the one above it and keeps it selected. Example: A,B,C with B
    ''' selected (index 1) becomes B,A,C with index 0 selected. Index 0, or no selection (-1),
    ''' changes nothing, but the string is still rebuilt. This list sets the -mod order in
    ''' Update_StartString.
    ''' </summary>
    Private Sub OrderUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrderUp.Click
        Dim idx As Integer = AddonOrderList.SelectedIndex
        Dim val As String = AddonOrderList.SelectedItem
        If idx > 0 Then
            Dim prevIdx As Integer = AddonOrderList.SelectedIndex - 1
            Dim sTemp As String = AddonOrderList.Items(prevIdx)
            AddonOrderList.Items(prevIdx) = val
            AddonOrderList.Items(idx) = sTemp
            AddonOrderList.SelectedIndex = prevIdx
        End If

        Update_StartString()
    End Sub

    ''' <summary>
    ''' Mirror of OrderUp_Click. It needs a selection that is not the last entry, so A,B,C with B
    ''' selected becomes A,C,B.
    ''' </summary>
    Private Sub OrderDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrderDown.Click

        Dim idx As Integer = AddonOrderList.SelectedIndex
        Dim val As String = AddonOrderList.SelectedItem
        If idx > -1 And idx < (AddonOrderList.Items.Count - 1) Then
            Dim nextIdx As Integer = AddonOrderList.SelectedIndex + 1
            Dim sTemp As String = AddonOrderList.Items(nextIdx)
            AddonOrderList.Items(nextIdx) = val
            AddonOrderList.Items(idx) = sTemp
            AddonOrderList.SelectedIndex = nextIdx
        End If

        Update_StartString()
    End Sub

    Private Sub AddParametersBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddParametersBox.TextChanged
        Update_StartString()
    End Sub

    ''' <summary>
    ''' The current profile is saved before the dialog opens, so edits are kept even if the user
    ''' cancels. On OK the new name goes into settings, and loaddata reads that profile's folder.
    ''' This handler takes no parameters, so ProfileManagerToolStripMenuItem_Click can call it
    ''' directly.
    ''' </summary>
    Private Sub ProfileToolBarButton_Click() Handles ProfileToolBarButton.Click
        savedata()

        If Profile_Dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            My.Settings.profilename = Profile_Dialog.ProfileName
            ProfileLabel.Text = My.Settings.profilename
            loaddata()
        End If
    End Sub

    ''' <summary>
    ''' Beta mode needs a beta executable. An empty BetaPathBox (VB treats Nothing and "" as equal)
    ''' prompts for one. Cancelling unchecks the box. That raises this handler again with Checked
    ''' False, which re-enables ExeGroupBox and rebuilds the string before Exit Sub runs.
    ''' </summary>
    Private Sub BetaCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BetaCheck.CheckedChanged
        If BetaCheck.Checked = True Then

            ' This is a little lame, but... whatever.
            If BetaPathBox.Text = Nothing Then

                MsgBox("Select Beta Executable")

                If GamePathDialog.ShowDialog = DialogResult.OK Then
                    betapath = GamePathDialog.FileName
                    BetaPathBox.Text = betapath
                Else
                    MsgBox("Cannot run beta without beta executable.")
                    BetaCheck.Checked = False
                    Exit Sub
                End If
            End If


            ' Only one of the beta and executable groups is editable at a time.
            BetaGroupBox.Enabled = True
            ExeGroupBox.Enabled = False

        Else

            BetaGroupBox.Enabled = False
            ExeGroupBox.Enabled = True

        End If

        Update_StartString()

    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox_Dialog.Show()
    End Sub

    ''' <summary>
    ''' The progress bar's Maximum is an Int32, so Convert.ToInt32 throws OverflowException for a
    ''' reported size above Int32.MaxValue.
    ''' </summary>
    Private Sub Downloader_FileDownloadSizeObtained(ByVal iFileSize As Long) Handles downloader.FileDownloadSizeObtained
        DownloadStatus_Dialog.StatusProgBar.Value = 0
        DownloadStatus_Dialog.StatusProgBar.Maximum = Convert.ToInt32(iFileSize)
    End Sub
    ''' <summary>
    ''' Choosing Yes runs the installer named from currentversion with dots turned into underscores.
    ''' For example, "1.2.3" gives Updates\1_2_3.msi under the user's application data. The main
    ''' form then closes, which triggers savedata through Form1_Disposed. The status dialog closes
    ''' in either case.
    ''' </summary>
    Private Sub Downloader_FileDownloadComplete() Handles downloader.FileDownloadComplete
        DownloadStatus_Dialog.StatusProgBar.Value = DownloadStatus_Dialog.StatusProgBar.Maximum
        If MsgBox("File Download Complete. Install Now?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            DownloadStatus_Dialog.StatusProgBar.Value = 0

            Process.Start(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Updates\" & currentversion.Replace(".", "_") & ".msi")
            Me.Close()
        End If
        DownloadStatus_Dialog.Close()
    End Sub
    Private Sub Downloader_FileDownloadFailed(ByVal ex As System.Exception) Handles downloader.FileDownloadFailed
        MsgBox("An error has occured during download: " & ex.Message)
        DownloadStatus_Dialog.Close()
    End Sub
    ''' <summary>
    ''' DoEvents processes pending window messages so the progress bar repaints between updates.
    ''' </summary>
    Private Sub Downloader_AmountDownloadedChanged(ByVal iNewProgress As Long) Handles downloader.AmountDownloadedChanged
        DownloadStatus_Dialog.StatusProgBar.Value = Convert.ToInt32(iNewProgress)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Saving first keeps the current edits. The reload then rescans the game and addon folders and
    ''' applies the saved profile files again.
    ''' </summary>
    Private Sub RefreshToolbarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolbarButton.Click
        savedata()
        loaddata()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Toggles the main window. The tray icon's double-click does the same.
    ''' </summary>
    Private Sub ShowHideArmAIILauncherToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowHideArmAIILauncherToolStripMenuItem.Click
        If Me.Visible = True Then
            Me.Hide()
        Else : Me.Show()
        End If
    End Sub

    ''' <summary>
    ''' Opens guide.PDF from the executable's folder with whatever program the shell has for PDF
    ''' files.
    ''' </summary>
    Private Sub HelpToolbarButton_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolbarButton.ButtonClick
        Process.Start(System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\guide.PDF")
    End Sub

    Private Sub TrayIcon_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TrayIcon.MouseDoubleClick
        If Me.Visible = True Then
            Me.Hide()
        Else : Me.Show()
        End If
    End Sub

    ''' <summary>
    ''' A top-level group moves among the groups. Any other node is treated as an addon directly
    ''' under a group, which is found through Parent.Index. Example: an addon at index 2 of group 0
    ''' is removed, inserted at 1 and selected again, so repeated clicks keep moving it. The -mod
    ''' order follows AddonOrderList, not the tree, so the string is not rebuilt.
    ''' </summary>
    Private Sub MoveUpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveUpToolStripMenuItem.Click
        Dim curplace As Integer
        Dim tnsource As TreeNode
        Dim grp As Integer
        If AddonGroupTree.SelectedNode Is Nothing Then Exit Sub
        curplace = Me.AddonGroupTree.SelectedNode.Index
        tnsource = Me.AddonGroupTree.SelectedNode
        If AddonGroupTree.SelectedNode.Level = 0 Then
            If AddonGroupTree.SelectedNode.Index > 0 Then
                Me.AddonGroupTree.Nodes.Remove(Me.AddonGroupTree.SelectedNode)
                Me.AddonGroupTree.Nodes.Insert(curplace - 1, tnsource)
                Me.AddonGroupTree.SelectedNode = Me.AddonGroupTree.Nodes(curplace - 1)
            End If
        Else
            grp = AddonGroupTree.SelectedNode.Parent.Index
            If AddonGroupTree.SelectedNode.Index > 0 Then
                AddonGroupTree.SelectedNode.Remove()
                Me.AddonGroupTree.Nodes(grp).Nodes.Insert(curplace - 1, tnsource)
                Me.AddonGroupTree.SelectedNode = Me.AddonGroupTree.Nodes(grp).Nodes(curplace - 1)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Mirror of MoveUp: a node already at the bottom of its group, or a group already last among
    ''' the groups, stays where it is.
    ''' </summary>
    Private Sub MoveDownToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveDownToolStripMenuItem.Click
        Dim curplace As Integer
        Dim tnsource As TreeNode
        Dim grp As Integer
        If AddonGroupTree.SelectedNode Is Nothing Then Exit Sub
        curplace = Me.AddonGroupTree.SelectedNode.Index
        tnsource = Me.AddonGroupTree.SelectedNode
        If AddonGroupTree.SelectedNode.Level = 0 Then
            If AddonGroupTree.SelectedNode.Index < AddonGroupTree.Nodes.Count - 1 Then
                Me.AddonGroupTree.Nodes.Remove(AddonGroupTree.SelectedNode)
                Me.AddonGroupTree.Nodes.Insert(curplace + 1, tnsource)
                Me.AddonGroupTree.SelectedNode = Me.AddonGroupTree.Nodes(curplace + 1)
            End If
        Else
            grp = AddonGroupTree.SelectedNode.Parent.Index
            If AddonGroupTree.SelectedNode.Index < AddonGroupTree.Nodes(grp).Nodes.Count - 1 Then
                AddonGroupTree.SelectedNode.Remove()
                Me.AddonGroupTree.Nodes(grp).Nodes.Insert(curplace + 1, tnsource)
                Me.AddonGroupTree.SelectedNode = Me.AddonGroupTree.Nodes(grp).Nodes(curplace + 1)
            End If
        End If
    End Sub

    Private Sub ProfileManagerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProfileManagerToolStripMenuItem.Click
        ProfileToolBarButton_Click()
    End Sub

    ''' <summary>
    ''' StartButton_Click takes no parameters, so the tray menu can run the same launch path.
    ''' </summary>
    Private Sub StartArmAIIToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartArmAIIToolStripMenuItem.Click
        StartButton_Click()
    End Sub

    ''' <summary>
    ''' Duplicate folders are rejected by exact string match. loaddata scans each listed folder for
    ''' "addons" subfolders.
    ''' </summary>
    Private Sub AddModDirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddModDirButton.Click
        If AddonDirDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            If AddonDirList.Items.Contains(AddonDirDialog.SelectedPath) = False Then
                AddonDirList.Items.Add(AddonDirDialog.SelectedPath)
            Else : MsgBox("This directory is already in the list.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the first selected directory is removed.
    ''' </summary>
    Private Sub RemoveModDirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveModDirButton.Click
        If AddonDirList.SelectedItems.Count > 0 Then
            AddonDirList.Items.Remove(AddonDirList.SelectedItem)
        Else : MsgBox("No directory selected.")
        End If
    End Sub

    Private Sub MultiplayerToolbarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Multiplayer_Form.Show()
    End Sub

    ''' <summary>
    ''' Favorites_Dialog is reused, so its boxes are cleared first to avoid showing the last entry.
    ''' The ListView columns are description, then SubItems 1 = IP, 2 = port and 3 = password. The
    ''' edit and double-click handlers read them by these indices. savefavoriteservers saves after
    ''' every change.
    ''' </summary>
    Private Sub AddFavoriteServerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddFavoriteServerToolStripMenuItem.Click
        Favorites_Dialog.DescriptionBox.Text = Nothing
        Favorites_Dialog.IPBox.Text = Nothing
        Favorites_Dialog.PortBox.Text = Nothing
        Favorites_Dialog.PasswordBox.Text = Nothing

        If Favorites_Dialog.ShowDialog = DialogResult.OK Then
            Dim item As ListViewItem = FavoritesList.Items.Add(Favorites_Dialog.Description)
            item.SubItems.Add(Favorites_Dialog.IPAddress)
            item.SubItems.Add(Favorites_Dialog.Port)
            item.SubItems.Add(Favorites_Dialog.Password)
            savefavoriteservers()
        End If
    End Sub

    ''' <summary>
    ''' Acts on the first selected favorite only. The dialog opens filled with that entry, and the
    ''' entry is changed only on OK.
    ''' </summary>
    Private Sub EditSelectedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditSelectedToolStripMenuItem.Click
        If FavoritesList.SelectedItems.Count > 0 Then
            Dim loc As Integer
            loc = FavoritesList.SelectedIndices(0)
            Favorites_Dialog.DescriptionBox.Text = FavoritesList.Items(loc).Text
            Favorites_Dialog.IPBox.Text = FavoritesList.Items(loc).SubItems(1).Text
            Favorites_Dialog.PortBox.Text = FavoritesList.Items(loc).SubItems(2).Text
            Favorites_Dialog.PasswordBox.Text = FavoritesList.Items(loc).SubItems(3).Text
            If Favorites_Dialog.ShowDialog = DialogResult.OK Then
                FavoritesList.Items(loc).Text = Favorites_Dialog.Description
                FavoritesList.Items(loc).SubItems(1).Text = Favorites_Dialog.IPAddress
                FavoritesList.Items(loc).SubItems(2).Text = Favorites_Dialog.Port
                FavoritesList.Items(loc).SubItems(3).Text = Favorites_Dialog.Password
                savefavoriteservers()
            End If
        Else : MsgBox("Nothing selected.")
        End If
    End Sub

    ''' <summary>
    ''' Removes only the first selected favorite, then saves the list.
    ''' </summary>
    Private Sub RemoveSelectedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveSelectedToolStripMenuItem.Click
        If FavoritesList.SelectedItems.Count > 0 Then
            Dim loc As Integer
            loc = FavoritesList.SelectedIndices(0)
            FavoritesList.Items(loc).Remove()
            savefavoriteservers()
        Else : MsgBox("Nothing selected.")
        End If
    End Sub

    Private Sub ServerBrowserButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ServerBrowserButton.Click
        Multiplayer_Form.Show()
    End Sub

    ''' <summary>
    ''' Joining a server and hosting cannot both be on: checking Online unchecks and disables Host.
    ''' </summary>
    Private Sub OnlineCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnlineCheck.CheckedChanged
        If OnlineCheck.Checked = True Then
            HostGameCheck.Checked = False
            HostGameCheck.Enabled = False

        Else : HostGameCheck.Enabled = True
        End If

        Update_StartString()
    End Sub

    ''' <summary>
    ''' -connect and -port are added only when both IP and port are filled in, so every edit
    ''' rebuilds the string.
    ''' </summary>
    Private Sub IPBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IPBox.TextChanged
        Update_StartString()
    End Sub

    Private Sub PortBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PortBox.TextChanged
        Update_StartString()
    End Sub

    Private Sub PasswordBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasswordBox.TextChanged
        Update_StartString()
    End Sub

    ''' <summary>
    ''' Copies the favorite's IP, port and password into the connection boxes. Each assignment
    ''' rebuilds the string through its TextChanged handler. Checking Online then turns Host off.
    ''' </summary>
    Private Sub FavoritesList_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FavoritesList.DoubleClick
        If FavoritesList.SelectedItems.Count > 0 Then
            IPBox.Text = FavoritesList.SelectedItems(0).SubItems(1).Text
            PortBox.Text = FavoritesList.SelectedItems(0).SubItems(2).Text
            PasswordBox.Text = FavoritesList.SelectedItems(0).SubItems(3).Text
            OnlineCheck.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Same as AddFavoriteServerToolStripMenuItem_Click, for the toolbar button.
    ''' </summary>
    Private Sub AddFavButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddFavButton.Click
        Favorites_Dialog.DescriptionBox.Text = Nothing
        Favorites_Dialog.IPBox.Text = Nothing
        Favorites_Dialog.PortBox.Text = Nothing
        Favorites_Dialog.PasswordBox.Text = Nothing

        If Favorites_Dialog.ShowDialog = DialogResult.OK Then
            Dim item As ListViewItem = FavoritesList.Items.Add(Favorites_Dialog.Description)
            item.SubItems.Add(Favorites_Dialog.IPAddress)
            item.SubItems.Add(Favorites_Dialog.Port)
            item.SubItems.Add(Favorites_Dialog.Password)
            savefavoriteservers()
        End If
    End Sub

    ''' <summary>
    ''' Same as EditSelectedToolStripMenuItem_Click.
    ''' </summary>
    Private Sub EditFavButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditFavButton.Click
        If FavoritesList.SelectedItems.Count > 0 Then
            Dim loc As Integer
            loc = FavoritesList.SelectedIndices(0)
            Favorites_Dialog.DescriptionBox.Text = FavoritesList.Items(loc).Text
            Favorites_Dialog.IPBox.Text = FavoritesList.Items(loc).SubItems(1).Text
            Favorites_Dialog.PortBox.Text = FavoritesList.Items(loc).SubItems(2).Text
            Favorites_Dialog.PasswordBox.Text = FavoritesList.Items(loc).SubItems(3).Text
            If Favorites_Dialog.ShowDialog = DialogResult.OK Then
                FavoritesList.Items(loc).Text = Favorites_Dialog.Description
                FavoritesList.Items(loc).SubItems(1).Text = Favorites_Dialog.IPAddress
                FavoritesList.Items(loc).SubItems(2).Text = Favorites_Dialog.Port
                FavoritesList.Items(loc).SubItems(3).Text = Favorites_Dialog.Password
                savefavoriteservers()
            End If
        Else : MsgBox("Nothing selected.")
        End If
    End Sub

    ''' <summary>
    ''' Same as RemoveSelectedToolStripMenuItem_Click.
    ''' </summary>
    Private Sub RemoveFavButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveFavButton.Click
        If FavoritesList.SelectedItems.Count > 0 Then
            Dim loc As Integer
            loc = FavoritesList.SelectedIndices(0)
            FavoritesList.Items(loc).Remove()
            savefavoriteservers()
        Else : MsgBox("Nothing selected.")
        End If
    End Sub

    ''' <summary>
    ''' Hosting turns off and locks Online, and also disables the server details. Unchecking Host
    ''' unlocks both.
    ''' </summary>
    Private Sub HostGameCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HostGameCheck.CheckedChanged
        If HostGameCheck.Checked = True Then
            OnlineCheck.Checked = False
            OnlineCheck.Enabled = False
            ServerInfoGroup.Enabled = False

        Else
            ServerInfoGroup.Enabled = True
            OnlineCheck.Enabled = True
        End If

        Update_StartString()
    End Sub

    ''' <summary>
    ''' Every edit rewrites the selected addon's whole note file. The name turns "\" into "_", so
    ''' "x\y" is saved as x_y.cmt, matching what AddonsList_MouseDown and
    ''' AddonGroupTree_NodeMouseClick read back. With no addon selected, the text is not saved.
    ''' </summary>
    Private Sub CommentsBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommentsBox.TextChanged
        If My.Computer.FileSystem.DirectoryExists(savepath & "\Comments\") = False Then
            My.Computer.FileSystem.CreateDirectory(savepath & "\Comments\")
        End If
        If AddonsList.SelectedItems.Count > 0 Then
            My.Computer.FileSystem.WriteAllText(savepath & "\Comments\" & AddonsList.SelectedItem.ToString.Replace("\", "_") & ".cmt", CommentsBox.Text, False)
        End If
    End Sub

    ''' <summary>
    ''' Leaves server-mod mode: Update_StartString goes back to the tree and AddonOrderList, and the
    ''' tree can be edited again. AddonsCheck is restored from addonscheckstatus and Online is
    ''' turned off.
    ''' </summary>
    Private Sub ServerModsClearButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ServerModsClearButton.Click
        usingservermods = False
        ServerModsClearButton.Visible = False
        ModsMissingLabel.Visible = False
        AddonGroupTree.Enabled = True

        OnlineCheck.Checked = False
        AddonsCheck.Checked = addonscheckstatus

        Update_StartString()
    End Sub

    ''' <summary>
    ''' The list of missing mods is kept in the label's tooltip. A click shows it below a line
    ''' break.
    ''' </summary>
    Private Sub ModsMissingLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModsMissingLabel.Click
        MsgBox("Missing the following mods:" & Chr(13) & Chr(10) & ModsMissingLabel.ToolTipText)
    End Sub

End Class
