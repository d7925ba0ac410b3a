' Builds the game's launch command line from the form's controls, and keeps the addon library list
' and the grouped addon tree in step with each other and with disk. Update_Addons scans the game
' folders and the user-added folders for addon folders, fills VisibleAddons_lv, drops entries
' whose folder is gone, mirrors the list into AddonsList and then rebuilds the command line. The
' tree has a fixed shape: root Nodes(0), then groups (level 1, Tag "Group"), then addons (level 2,
' Tag holding the addon path). The drag-and-drop handlers move tree nodes or create addon nodes
' from AddonsList selections, and the XML save and load routines persist that same three-level
' shape. Update_ParameterString reads the tree's check boxes to write the mod list and the other
' switches into TextBox1, and most edits call it afterwards.
Imports System.Xml
Imports System.Security.Cryptography
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions


Partial Public Class Main_Form
    Inherits System.Windows.Forms.Form

    ' Updates the launch parameters based on user selection  
    Public Sub Update_ParameterString()
        ' Within this method modcount is only tested for being above zero at the end, where a zero
        ' count drops the whole quoted -mod part, so it need not equal the number of entries.
        modcount = 0
        ' Holds addon paths already written, so an addon placed in several groups appears only
        ' once in the mod list.
        Dim ModsUsed As New List(Of String)
        Select Case VersionSelect_combo.SelectedIndex
            Case 0
                ' Returning early here leaves modstring and TextBox1 as they were.
                If A2Path_tb.Text = String.Empty Then
                    Exit Sub
                Else
                    If BetaCheck.Checked = True Then
                        If A2BetaPath_tb.Text = String.Empty Then
                            ' Without a beta path the list starts empty, as without beta.
                            modstring = ControlChars.Quote + "-mod="
                        Else
                            modstring = ControlChars.Quote + "-mod=beta" + ";"
                            modcount = 1
                        End If
                    ElseIf AddonGroupTree.Nodes(0).Checked = True Then
                        ' Without beta, the -mod list is opened only when the root node is
                        ' checked, which is also the only case in which addons are appended below.
                        modstring = ControlChars.Quote + "-mod="
                    Else
                        modstring = String.Empty
                    End If
                End If
            Case 1
                If OAPath_tb.Text = String.Empty Then
                    Exit Sub
                Else
                    If BetaCheck.Checked = True Then
                        If OABetaPath_tb.Text = String.Empty Then
                            modstring = ControlChars.Quote + "-mod="
                        Else
                            modstring = ControlChars.Quote + "-mod=Expansion\beta;Expansion\beta\Expansion" + ";"
                            modcount = 2
                        End If
                    Else
                        ' Expansion always leads the list for this choice, and modcount 1 keeps
                        ' the list even if no addon is added.
                        modstring = ControlChars.Quote + "-mod=Expansion" + ";"
                        modcount = 1
                    End If
                End If
            Case 2
                If A2Path_tb.Text = String.Empty Or OAPath_tb.Text = String.Empty Then
                    Exit Sub
                Else
                    If BetaCheck.Checked = True Then
                        If OABetaPath_tb.Text = String.Empty Then
                            modstring = ControlChars.Quote + "-mod="
                        Else
                            ' The first entry is the folder holding the executable named in
                            ' A2Path_tb, followed by the fixed entries. For example,
                            ' "C:\Games\A2\arma2.exe" gives "C:\Games\A2".
                            modstring = ControlChars.Quote + "-mod=" + IO.Path.GetDirectoryName(A2Path_tb.Text) + ";" + "Expansion" + ";" + "ca" + ";" + "Expansion\beta" + ";" + "Expansion\beta\Expansion" + ";"
                            modcount = 3
                        End If
                    Else
                        modstring = ControlChars.Quote + "-mod=" + IO.Path.GetDirectoryName(A2Path_tb.Text) + ";" + "Expansion" + ";" + "ca" + ";"
                        modcount = 2
                    End If
                End If
        End Select
        ' Addons are appended only while the root node is checked.
        If AddonGroupTree.Nodes(0).Checked = True Then
            If usingservermods = True Then
                For i = 0 To servermods.Length - 1
                    ' These three names are skipped because the version-specific lines above
                    ' already put them at the start of the list.
                    If servermods(i).ToLower = "ca" Or servermods(i).ToLower = "beta" Or servermods(i).ToLower = "expansion" Then
                    ElseIf AddonsList.Items.ContainsKey(servermods(i).Replace("/", "\").ToLower) Then
                        modstring += servermods(i).Replace("/", "\").ToLower + ";"
                        modcount = modcount + 1
                    End If
                Next
            Else
                ' The outer loop runs over the library, so the mod list follows library order, not
                ' tree order.
                For Each vitem As ListViewItem In VisibleAddons_lv.Items
                    For Each tgroup As TreeNode In AddonGroupTree.Nodes(0).Nodes
                        For Each taddon As TreeNode In tgroup.Nodes
                            If ModsUsed.Contains(taddon.Tag) = False Then
                                ' An addon is used only when both it and its group are checked and
                                ' its path matches this library entry.
                                If tgroup.Checked = True AndAlso taddon.Checked = True AndAlso taddon.Tag = vitem.Tag Then
                                    Select Case VersionSelect_combo.SelectedIndex
                                        Case 0
                                            ' An addon under the game folder is written by its
                                            ' relative display name, and any other addon by its
                                            ' full path. The trailing separator keeps
                                            ' "c:\games\a2x\@cba" from matching the root
                                            ' "c:\games\a2". With A2Path_tb
                                            ' "C:\Games\A2\arma2.exe", the path "C:\Games\A2\@cba"
                                            ' gives "@cba".
                                            If taddon.Tag.ToString.ToLower.StartsWith(IO.Path.GetDirectoryName(A2Path_tb.Text).ToLower + IO.Path.DirectorySeparatorChar) Then
                                                modstring += vitem.Text + ";"
                                            Else
                                                modstring += vitem.Tag & ";"
                                            End If
                                            modcount = modcount + 1
                                        Case 1, 2
                                            If taddon.Tag.ToString.ToLower.StartsWith(IO.Path.GetDirectoryName(OAPath_tb.Text).ToLower + IO.Path.DirectorySeparatorChar) Then
                                                modstring += vitem.Text + ";"
                                            Else
                                                modstring += vitem.Tag & ";"
                                            End If
                                            modcount = modcount + 1
                                    End Select
                                    ModsUsed.Add(taddon.Tag)
                                End If
                            End If
                        Next
                    Next
                Next
            End If
        End If
        If modcount > 0 Then
            ' Trim removes the trailing separator; the leading quote stops it from touching the
            ' front. For example, "\"-mod=beta;@cba;" becomes "\"-mod=beta;@cba\"".
            modstring = modstring.Trim(";") + ControlChars.Quote
        Else
            modstring = String.Empty
        End If

        AddonGroupTree_NodeStatus()

        If ProfileCheck.Checked = True Then
            modstring += " " + ControlChars.Quote + "-name=" & ProfileCombo.SelectedItem & ControlChars.Quote
        End If
        If SplashCheck.Checked = True Then
            modstring += " " + "-nosplash"
        End If
        If WindowCheck.Checked = True Then
            modstring += " " + "-window"
        End If
        If XPCheck.Checked = True Then
            modstring += " " + "-winxp"
        End If
        If PauseCheck.Checked = True Then
            modstring += " " + "-noPause"
        End If
        If WorldCheck.Checked = True Then
            modstring += " " + "-world=" & WorldCombo.SelectedItem
        End If
        If FilePatchCheck.Checked = True Then
            modstring += " " + "-noFilePatching"
        End If
        If ScriptErrorsCheck.Checked = True Then
            modstring += " " + "-showScriptErrors"
        End If
        If MemCheck.Checked = True Then
            modstring += " " + "-maxMem=" & MemCombo.SelectedItem
        End If
        If CPUCheck.Checked = True Then
            modstring += " " + "-cpuCount=" & CPUCombo.SelectedItem
        End If
        ' In Visual Basic a string equals Nothing when it is empty, so the connect and port
        ' switches need both boxes filled, and an empty password is left out.
        If OnlineCheck.Checked = True And IPBox.Text <> Nothing And PortBox.Text <> Nothing Then
            modstring += " " + "-connect=" + IPBox.Text
            modstring += " " + "-port=" + PortBox.Text
            If PasswordBox.Text = Nothing Then
            Else
                modstring += " " + "-password=" + PasswordBox.Text
            End If
        End If
        If HostGameCheck.Checked = True Then
            modstring += " " + "-host"
        End If
        ' The extra parameters are appended verbatim, after a space even when the box is empty.
        modstring += " " + AddParametersBox.Text
        TextBox1.Text = modstring
    End Sub

    ' Update the Addon Library by searching for compatible addons
    Private Sub Update_Addons()
        'Search for addons and add to the list view lib
        Load_OrderList(savepath + "\Addon_Order.xml")
        ' Directory Search in ArmA 2 Root    
        Try
            ' Each folder named "addons" marks its parent as an addon, except the
            ' ".rsync\.pack\addons" folders. "C:\Games\A2\@CBA\Addons" gives dir
            ' "c:\games\a2\@cba" and adpth "@cba". An exception anywhere in this scan ends the
            ' scan of this root silently; items added before it stay.
            If My.Computer.FileSystem.DirectoryExists(a2dirpath) Then
                For Each dirx As String In My.Computer.FileSystem.GetDirectories(a2dirpath, FileIO.SearchOption.SearchAllSubDirectories)
                    Dim dir As String = dirx.ToLower
                    If dir.EndsWith(IO.Path.DirectorySeparatorChar & "addons") And Not dir.EndsWith(IO.Path.Combine(".rsync", ".pack", "addons")) Then
                        dir = IO.Path.GetDirectoryName(dir)
                        ' The game root's own addons folder gives a dir no longer than the root,
                        ' so it is skipped.
                        If dir.Length > a2dirpath.Length Then
                            Dim adpth As String = dir.Remove(0, a2dirpath.Length + 1)
                            ' The "beta" and "arma 2" folders are left out; the command line
                            ' handles the beta folder itself.
                            If Not adpth = Nothing And Not adpth = "beta" And Not adpth = "arma 2" Then
                                ' The key is the full lowercased path; the Tag keeps the path's real
                                ' case, as the disk has it. An addon already in either
                                ' list, hidden ones included, is not added again, so a rescan does
                                ' not bring hidden addons back.
                                If VisibleAddons_lv.Items.ContainsKey(dir) = False And HiddenAddons_lv.Items.ContainsKey(dir) = False Then
                                    Dim item As ListViewItem = VisibleAddons_lv.Items.Add(adpth) 'add the display name  
                                    item.Name = dir
                                    ' The Tag is built from the undecapitalised path, so it keeps
                                    ' the case found on disk.
                                    item.Tag = IO.Path.GetDirectoryName(dirx)
                                    item.SubItems.Add(IO.Path.GetDirectoryName(dir))
                                    item.ToolTipText = item.Tag
                                End If

                            End If
                        End If
                    End If
                Next

            End If
        Catch ex As Exception
        End Try
        ' Directory Search in Operation Arrowhead\beta   
        Try
            ' Same scan for the folder holding oaexepath, leaving out its beta and expansion
            ' folders, which the command line adds itself.
            If My.Computer.FileSystem.DirectoryExists(IO.Path.GetDirectoryName(oaexepath)) Then
                For Each dirx As String In My.Computer.FileSystem.GetDirectories(IO.Path.GetDirectoryName(oaexepath), FileIO.SearchOption.SearchAllSubDirectories)
                    Dim dir As String = dirx.ToLower
                    If dir.EndsWith(IO.Path.DirectorySeparatorChar & "addons") And Not dir.EndsWith(IO.Path.Combine(".rsync", ".pack", "addons")) Then
                        dir = IO.Path.GetDirectoryName(dir)
                        If dir.Length > IO.Path.GetDirectoryName(oaexepath).Length Then
                            Dim adpth As String = dir.Remove(0, IO.Path.GetDirectoryName(oaexepath).Length + 1)
                            If Not adpth = Nothing And Not adpth = "beta" And Not adpth = "expansion" Then
                                If VisibleAddons_lv.Items.ContainsKey(dir) = False And HiddenAddons_lv.Items.ContainsKey(dir) = False Then
                                    Dim item As ListViewItem = VisibleAddons_lv.Items.Add(adpth) 'add the display name  
                                    item.Name = dir
                                    item.Tag = IO.Path.GetDirectoryName(dirx)
                                    item.SubItems.Add(IO.Path.GetDirectoryName(dir))
                                    item.ToolTipText = item.Tag
                                End If
                            End If
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
        End Try

        'Manually Added Directories    
        For Each item In AddonDirList.Items
            Dim dirx As String = item.Text
            If My.Computer.FileSystem.DirectoryExists(dirx) Then
                For Each dirstr As String In My.Computer.FileSystem.GetDirectories(dirx, FileIO.SearchOption.SearchAllSubDirectories)
                    Dim dir As String = dirstr.ToLower
                    If dir.EndsWith(IO.Path.DirectorySeparatorChar & "addons") And Not dir.EndsWith(IO.Path.Combine(".rsync", ".pack", "addons")) Then
                        dir = IO.Path.GetDirectoryName(dir)
                        Dim adpth As String = IO.Path.GetFileName(dir)
                        If VisibleAddons_lv.Items.ContainsKey(dir) = False And HiddenAddons_lv.Items.ContainsKey(dir) = False Then
                            Dim lvitem As ListViewItem = VisibleAddons_lv.Items.Add(adpth) 'add the display name  
                            lvitem.Name = dir
                            lvitem.Tag = IO.Path.GetDirectoryName(dirstr)
                            lvitem.SubItems.Add(IO.Path.GetDirectoryName(dir))
                            lvitem.ToolTipText = lvitem.Tag
                        End If
                    End If
                Next
            End If
        Next

        'Check if dirs still exist, if they don't then remove    
        ' A copy is walked, so that a removal does not skip the next item.
        For Each item As ListViewItem In VisibleAddons_lv.Items.Cast(Of ListViewItem).ToList()
            ' The check uses the Tag, the case-preserving path, so addons from every source,
            ' including manual ones, are rechecked each scan.
            Dim dirx As String = item.Tag
            If Not My.Computer.FileSystem.DirectoryExists(dirx) Then
                item.Remove()
            End If

        Next

        ' The order list is written back only after the library has been rescanned and pruned.
        Save_OrderList(savepath + "\Addon_Order.xml")

        ' AddonsList is rebuilt before the command line, because the server-mod lookup there reads
        ' its keys.
        RefreshAddonList()
        CountAddons()
        Update_ParameterString()
    End Sub

    ''' <summary>
    ''' AddonsList mirrors the visible library. Its item keys are the display names, which the tree
    ''' and the server mods look up, and its Tag is the full path.
    ''' </summary>
    Private Sub RefreshAddonList()
        ' Clearing first means AddonsList never keeps entries pruned from the library.
        AddonsList.Items.Clear()
        For Each item As ListViewItem In VisibleAddons_lv.Items
            Dim alvItem As ListViewItem = AddonsList.Items.Add(item.Text)
            alvItem.Name = item.Text
            alvItem.Tag = item.Tag
            alvItem.ToolTipText = item.Tag
        Next
        CountAddons()
    End Sub

    Private Sub SaveTreeViewToXMLFile(ByVal Filename As String)
        Dim TopNode As TreeNode = AddonGroupTree.Nodes(0)

        Dim settings As New System.Xml.XmlWriterSettings
        settings.Indent = True
        settings.NewLineOnAttributes = False

        ' Disposing the writer at the end of Using flushes and closes the file.
        Using writer As System.Xml.XmlWriter = XmlWriter.Create(Filename, settings)
            writer.WriteStartDocument()
            ' Check states are written with WriteValue as "true" or "false", which
            ' LoadTreeViewFromXmlFile converts back to Boolean.
            writer.WriteStartElement("Addons", "urn:addons-schema")
            writer.WriteStartAttribute("Name")
            writer.WriteValue(TopNode.Text)
            writer.WriteEndAttribute()
            writer.WriteStartAttribute("Checked")
            writer.WriteValue(TopNode.Checked)
            writer.WriteEndAttribute()
            For Each node As TreeNode In TopNode.Nodes
                writer.WriteStartElement("Group")
                writer.WriteStartAttribute("Name")
                writer.WriteValue(node.Text)
                writer.WriteEndAttribute()
                writer.WriteStartAttribute("Checked")
                writer.WriteValue(node.Checked)
                writer.WriteEndAttribute()
                For Each childnode As TreeNode In node.Nodes
                    writer.WriteStartElement("Addon")
                    ' Name must stay the first attribute, because the loader reads Attributes(0)
                    ' as the node's Name.
                    writer.WriteStartAttribute("Name")
                    writer.WriteValue(childnode.Text)
                    writer.WriteEndAttribute()
                    writer.WriteStartAttribute("Path")
                    writer.WriteValue(childnode.Tag)
                    writer.WriteEndAttribute()
                    writer.WriteStartAttribute("Checked")
                    writer.WriteValue(childnode.Checked)
                    writer.WriteEndAttribute()
                    writer.WriteEndElement()
                Next
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()
            writer.WriteEndDocument()
        End Using

    End Sub

    ''' <summary>
    ''' The root element's Name attribute is not read back, so the root keeps its current text. If
    ''' the file is missing, the tree is left untouched.
    ''' </summary>
    Private Sub LoadTreeViewFromXmlFile(ByVal Filename As String, ByVal TopNode As TreeNode)
        If My.Computer.FileSystem.FileExists(Filename) = True Then
            Dim ChildNode As TreeNode
            Dim ParentNode As TreeNode

            Dim source As New XmlDocument()
            source.Load(Filename)

            Dim element As XmlElement = source.DocumentElement
            ' Clearing before filling means a load replaces the groups rather than adding to them.
            TopNode.Nodes.Clear()
            ' The attribute text is converted implicitly to Boolean, so a missing or non-boolean
            ' Checked value throws here.
            TopNode.Checked = element.GetAttribute("Checked")
            For Each subelement In element.ChildNodes
                ' Every child is cast to XmlElement; the indentation whitespace written by the
                ' saver is not kept by XmlDocument by default, so only elements are seen.
                Dim XmlEl As XmlElement = subelement
                ParentNode = TopNode.Nodes.Add(XmlEl.GetAttribute("Name"))
                ParentNode.Checked = XmlEl.GetAttribute("Checked")
                ParentNode.ImageKey = "folder.png"
                ParentNode.SelectedImageKey = "folder.png"
                ' The "Group" tag is what MoveNodeinTree uses to tell groups from addons.
                ParentNode.Tag = "Group"
                If XmlEl.HasChildNodes Then
                    For Each subsub In XmlEl.ChildNodes
                        Dim xmlsubel As XmlElement = subsub
                        ChildNode = ParentNode.Nodes.Add(xmlsubel.GetAttribute("Name"))
                        ChildNode.Name = xmlsubel.Attributes(0).Value
                        ChildNode.Checked = xmlsubel.GetAttribute("Checked")
                        ChildNode.ImageKey = "brick.png"
                        ChildNode.SelectedImageKey = "brick.png"
                        ' The addon's path goes into the Tag, the same place that AddonsList items
                        ' and Update_ParameterString use.
                        ChildNode.Tag = xmlsubel.GetAttribute("Path")
                    Next
                End If
            Next
        End If
    End Sub

    Private Sub AddonGroupTree_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles AddonGroupTree.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' The root node cannot be deleted, and with no node selected there is nothing to delete.
            If Not AddonGroupTree.SelectedNode Is Nothing AndAlso Not AddonGroupTree.SelectedNode Is AddonGroupTree.Nodes(0) Then
                ' Removing a group removes its addons with it.
                AddonGroupTree.SelectedNode.Remove()
                If AddonGroupTree.Nodes(0).Nodes.Count = 0 Then
                    MsgBox("At least one addon group is required.", MsgBoxStyle.Information)
                    ' The count is 0 here, so the replacement group is always named "Group 1".
                    Dim childnode As TreeNode = AddonGroupTree.Nodes(0).Nodes.Add("Group " & AddonGroupTree.Nodes(0).Nodes.Count + 1)
                    childnode.ImageKey = "folder.png"
                    childnode.SelectedImageKey = "folder.png"
                    childnode.Tag = "Group"
                End If
            End If
        End If
        ' This runs on every key press, not only on Delete.
        Update_ParameterString()
    End Sub

    Private Sub AddonGroupTree_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles AddonGroupTree.NodeMouseClick
        AddonsList.SelectedItems.Clear()
        ' The node under the cursor is selected explicitly, so a right-click also selects it.
        AddonGroupTree.SelectedNode = AddonGroupTree.GetNodeAt(AddonGroupTree.PointToClient(Cursor.Position))
        If AddonsList.Items.ContainsKey(AddonGroupTree.SelectedNode.Text) Then
            AddonsList.Items(AddonsList.Items.IndexOfKey(AddonGroupTree.SelectedNode.Text)).Selected = True
            If My.Computer.FileSystem.FileExists(savepath + "\Comments\" + AddonsList.SelectedItems(0).Text.Replace(IO.Path.DirectorySeparatorChar, "_") + ".cmt") Then
                CommentsBox.Text = My.Computer.FileSystem.ReadAllText(savepath + "\Comments\" + AddonsList.SelectedItems(0).Text.Replace(IO.Path.DirectorySeparatorChar, "_") + ".cmt")
            Else
                CommentsBox.Text = Nothing
            End If
        End If
        Update_ParameterString()
    End Sub

    Private Sub AddonsList_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles AddonsList.ItemDrag
        ' The whole selection is dragged; the drop handler reads AddonsList.SelectedItems again
        ' rather than the dragged data.
        DoDragDrop(AddonsList.SelectedItems, DragDropEffects.Move)
    End Sub

    Private Sub AddonsList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddonsList.SelectedIndexChanged
        CommentsBox.Clear()
        If AddonsList.SelectedItems.Count > 0 Then
            If My.Computer.FileSystem.FileExists(savepath + "\Comments\" + AddonsList.SelectedItems(0).Text.Replace(IO.Path.DirectorySeparatorChar, "_") + ".cmt") Then
                CommentsBox.Text = My.Computer.FileSystem.ReadAllText(savepath + "\Comments\" + AddonsList.SelectedItems(0).Text.Replace(IO.Path.DirectorySeparatorChar, "_") + ".cmt")
            Else
                CommentsBox.Text = Nothing
            End If
        End If
    End Sub

    Private Sub AddonGroupTree_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles AddonGroupTree.ItemDrag
        DoDragDrop(e.Item, DragDropEffects.Move)
    End Sub

    Private Sub AddonGroupTree_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles AddonGroupTree.DragEnter
        ' Accepting the effect the source offers gives Move for both drag sources here, which the
        ' Move tests in the placement routines require.
        e.Effect = e.AllowedEffect
    End Sub

    Private Sub AddonGroupTree_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles AddonGroupTree.DragOver
        ' Drag coordinates are in screen space, so they are converted before the hit test, and the
        ' node under the pointer is selected as the drop highlight.
        Dim targetpoint As Point = AddonGroupTree.PointToClient(New Point(e.X, e.Y))
        AddonGroupTree.SelectedNode = AddonGroupTree.GetNodeAt(targetpoint)
    End Sub

    Private Sub AddonGroupTree_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles AddonGroupTree.DragDrop
        Dim targetpoint As Point = AddonGroupTree.PointToClient(New Point(e.X, e.Y))
        Dim TargetNode As TreeNode = AddonGroupTree.GetNodeAt(targetpoint)
        ' A drop on blank space below the last node has no target.
        If TargetNode Is Nothing Then Exit Sub
        ' All format names are joined into one string so a single search covers them. A TreeNode
        ' drag offers "System.Windows.Forms.TreeNode"; the ListView selection offers its
        ' collection type name "System.Windows.Forms.ListView+SelectedListViewItemCollection",
        ' which contains "listviewitem".
        Dim sFormats() As String = e.Data.GetFormats()
        Dim sFormat As String = Nothing
        For i As Integer = 0 To sFormats.Length - 1
            sFormat += sFormats(i)
        Next
        Dim DraggedNode As TreeNode
        If sFormat.ToLower.Contains("treenode") = True Then
            DraggedNode = CType(e.Data.GetData(GetType(System.Windows.Forms.TreeNode)), TreeNode)
            MoveNodeinTree(DraggedNode, TargetNode, e)
        ElseIf sFormat.ToLower.Contains("listviewitem") = True Then
            ' Names and paths are copied first, and each becomes a fresh addon node built like the
            ' ones the loader creates.
            Dim names(AddonsList.SelectedItems.Count - 1) As String
            Dim paths(AddonsList.SelectedItems.Count - 1) As String
            For i As Integer = 0 To AddonsList.SelectedItems.Count - 1
                names(i) = AddonsList.SelectedItems(i).Text
                paths(i) = AddonsList.SelectedItems(i).Tag
            Next
            For i As Integer = 0 To names.Length - 1
                DraggedNode = New TreeNode(names(i))
                DraggedNode.Name = names(i)
                DraggedNode.Tag = paths(i)
                DraggedNode.ImageKey = "brick.png"
                DraggedNode.SelectedImageKey = "brick.png"
                AddNodetoTree(DraggedNode, TargetNode, e)
            Next
        End If
        AddonGroupTree_NodeStatus()

    End Sub

    ''' <summary>
    ''' When AddonGroupTree_ContainsNode reports the node is already present, it is placed only if
    ''' the treeviewduplicates setting is on; otherwise both branches place it the same way. A drop
    ''' on the root is refused, a drop on a group appends at its end, and a drop on an addon inserts
    ''' right after that addon. For example, a drop on the addon at index 2 puts the new node at
    ''' index 3. Items dropped together on an addon each go directly after it, so they end up in
    ''' reverse of their selection order.
    ''' </summary>
    Private Sub AddNodetoTree(ByVal draggednode As TreeNode, ByVal targetnode As TreeNode, ByVal e As System.Windows.Forms.DragEventArgs)
        If AddonGroupTree_ContainsNode(draggednode) Then
            If My.Settings.treeviewduplicates = True Then
                'Check if dragged node NOT equal to target   
                If draggednode.Equals(targetnode) = False Then
                    If e.Effect = System.Windows.Forms.DragDropEffects.Move Then
                        If targetnode.Level = 0 Then
                            MsgBox("Must drop addons into a group.")
                        Else
                            ' A new node has no parent, so Remove does nothing to it; for a node
                            ' already in the tree it detaches the node first.
                            draggednode.Remove()
                            If targetnode.Level = 1 Then
                                targetnode.Nodes.Add(draggednode)
                            Else
                                targetnode.Parent.Nodes.Insert(targetnode.Index + 1, draggednode)
                            End If
                        End If
                    End If
                    targetnode.Expand()
                End If
            End If
        Else
            'Check if dragged node NOT equal to target    
            If draggednode.Equals(targetnode) = False Then
                If e.Effect = System.Windows.Forms.DragDropEffects.Move Then
                    If targetnode.Level = 0 Then
                        MsgBox("Must drop addons into a group.")
                    Else
                        draggednode.Remove()
                        If targetnode.Level = 1 Then
                            targetnode.Nodes.Add(draggednode)
                        Else
                            targetnode.Parent.Nodes.Insert(targetnode.Index + 1, draggednode)
                        End If
                    End If
                End If
                targetnode.Expand()
            End If
        End If
    End Sub

    Private Sub MoveNodeinTree(ByVal draggednode As TreeNode, ByVal targetnode As TreeNode, ByVal e As System.Windows.Forms.DragEventArgs)
        'Check if dragged node NOT equal to target, nor an ancestor of it
        If draggednode.Equals(targetnode) = False AndAlso ContainsNode(draggednode, targetnode) = False Then
            If e.Effect = System.Windows.Forms.DragDropEffects.Move Then
                'IF DRAGGED NODE IS GROUP
                If draggednode.Tag = "Group" Then
                    draggednode.Remove()
                    If targetnode.Level = 0 Then
                        targetnode.Nodes.Insert(0, draggednode)
                    ElseIf targetnode.Tag = "Group" Then
                        targetnode.Parent.Nodes.Insert(targetnode.Index + 1, draggednode)
                    Else
                        targetnode.Parent.Parent.Nodes.Insert(targetnode.Parent.Index + 1, draggednode)
                    End If
                    'IF DRAGGED NODE IS ADDON INSIDE GROUP   
                Else
                    If targetnode.Level = 0 Then
                        MsgBox("Must drop addons into a group.")
                    Else
                        draggednode.Remove()
                        If targetnode.Level = 1 Then
                            targetnode.Nodes.Add(draggednode)
                        Else
                            targetnode.Parent.Nodes.Insert(targetnode.Index + 1, draggednode)
                        End If
                    End If
                End If
            End If
            targetnode.Expand()
        End If
    End Sub

    ''' <summary>
    ''' Returns True when node1 is a proper ancestor of node2, walking up node2's parents until the
    ''' root. For a group G holding addon A, ContainsNode(G, A) finds A.Parent = G and returns True,
    ''' while ContainsNode(A, G) reaches the root and returns False.
    ''' </summary>
    Private Function ContainsNode(ByVal node1 As TreeNode, ByVal node2 As TreeNode) As Boolean
        If node2.Parent Is Nothing Then Return False
        If node2.Parent.Equals(node1) Then Return True
        Return ContainsNode(node1, node2.Parent)
    End Function

End Class
