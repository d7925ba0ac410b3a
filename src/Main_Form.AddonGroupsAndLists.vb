Imports System.IO, System.Net, System.Xml, System.Text.RegularExpressions

Partial Public Class Main_Form
    Inherits System.Windows.Forms.Form

#Region " Addon Group Tree View Methods/Events "

    ''' <summary>
    ''' Returns True when any addon node in any group has the same Tag as node1. Only the two levels
    ''' under the first root node are scanned, so the root and the groups themselves never match.
    ''' </summary>
    Private Function AddonGroupTree_ContainsNode(ByVal node1 As TreeNode) As Boolean
        For Each node2 As TreeNode In AddonGroupTree.Nodes(0).Nodes
            For Each node3 As TreeNode In node2.Nodes
                If node3.Tag = node1.Tag Then Return True
            Next
        Next
        Return False
    End Function

    ''' <summary>
    ''' Greys out nodes that have no effect: everything when the root is unchecked, and the children
    ''' of any unchecked group. Nothing is recoloured while the form is hidden.
    ''' </summary>
    Private Sub AddonGroupTree_NodeStatus()
        If Me.Visible Then
            Dim topnode As TreeNode = AddonGroupTree.Nodes(0)
            If topnode.Checked = True Then
                For Each level2_node As TreeNode In topnode.Nodes
                    level2_node.ForeColor = Color.Black
                    For Each level3_node As TreeNode In level2_node.Nodes
                        If level2_node.Checked = True Then
                            level3_node.ForeColor = Color.Black
                        Else
                            level3_node.ForeColor = Color.Gray
                        End If
                    Next
                Next
            Else
                For Each level2_node As TreeNode In topnode.Nodes
                    level2_node.ForeColor = Color.Gray
                    For Each level3_node As TreeNode In level2_node.Nodes
                        level3_node.ForeColor = Color.Gray
                    Next
                Next
            End If
        End If
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click

        ' The root cannot be deleted. Deleting a group also deletes the addon nodes under it.
        If AddonGroupTree.SelectedNode IsNot Nothing AndAlso AddonGroupTree.SelectedNode IsNot AddonGroupTree.Nodes(0) Then
            AddonGroupTree.SelectedNode.Remove()

            ' Keeps the rule that the root always holds at least one group. The count is 0 here,
            ' so the replacement is named "Group 1".
            If AddonGroupTree.Nodes(0).Nodes.Count = 0 Then
                MsgBox("At least one addon group is required.", MsgBoxStyle.Information)
                Dim newnode = AddonGroupTree.Nodes(0).Nodes.Add("Group " & (AddonGroupTree.Nodes(0).Nodes.Count + 1))
                newnode.ImageKey = "folder.png"
                newnode.SelectedImageKey = "folder.png"
            End If
        End If
        Update_ParameterString()

    End Sub

    'Handles add group
    Private Sub AddGroupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddGroupToolStripMenuItem.Click
        ' The name comes from the current count plus one, for example 3 groups gives "Group 4".
        ' Names are not checked against existing ones, so with "Group 1" and "Group 3" left the
        ' new group is also "Group 3".
        Dim newnode = AddonGroupTree.Nodes(0).Nodes.Add("Group " & (AddonGroupTree.Nodes(0).Nodes.Count + 1))
        newnode.Tag = "Group"
        newnode.ImageKey = "folder.png"
    End Sub

    Private Sub ExpandAllGroupsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpandAllGroupsToolStripMenuItem.Click
        AddonGroupTree.ExpandAll()
    End Sub

    Private Sub CollapseAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CollapseAllToolStripMenuItem.Click
        AddonGroupTree.CollapseAll()
    End Sub


    Private Sub AddonGroupTree_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles AddonGroupTree.AfterSelect
        ' Only groups (level 1) may be renamed in place. The root and addon nodes stay read-only.
        If AddonGroupTree.SelectedNode.Level = 1 Then
            AddonGroupTree.LabelEdit = True
        Else
            AddonGroupTree.LabelEdit = False
        End If
    End Sub

    Private Sub RenameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RenameToolStripMenuItem.Click

        If AddonGroupTree.SelectedNode.Level = 1 Then
            AddonGroupTree.SelectedNode.BeginEdit()
        End If
    End Sub

    Private Sub TreeViewContextMenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TreeViewContextMenu.Opening
        ' Keeps the menu item in step with the same level-1 rule used in AfterSelect. With no node
        ' selected, Rename is off as for any node that is not a group.
        If AddonGroupTree.SelectedNode Is Nothing OrElse AddonGroupTree.SelectedNode.Level <> 1 Then
            RenameToolStripMenuItem.Enabled = False
        Else
            RenameToolStripMenuItem.Enabled = True
        End If
    End Sub

    Private Sub CheckAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckAllToolStripMenuItem.Click
        For Each Level2Node As TreeNode In AddonGroupTree.Nodes(0).Nodes
            Level2Node.Checked = True
            For Each Level3Node As TreeNode In Level2Node.Nodes
                Level3Node.Checked = True
            Next
        Next
        AddonGroupTree_NodeStatus()
        Update_ParameterString()
    End Sub

    Private Sub UncheckAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UncheckAllToolStripMenuItem.Click
        For Each Level2Node As TreeNode In AddonGroupTree.Nodes(0).Nodes
            Level2Node.Checked = False
            For Each Level3Node As TreeNode In Level2Node.Nodes
                Level3Node.Checked = False
            Next
        Next
        AddonGroupTree_NodeStatus()
        Update_ParameterString()
    End Sub

    Private Sub CheckAllThisGroupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckAllThisGroupToolStripMenuItem.Click
        Dim mygroup As TreeNode
        ' Selecting an addon (level 2) acts on its parent group. The root selection does nothing.
        Select Case AddonGroupTree.SelectedNode.Level
            Case 1
                mygroup = AddonGroupTree.SelectedNode
            Case 2
                mygroup = AddonGroupTree.SelectedNode.Parent

            Case Else
                Exit Sub
        End Select

        mygroup.Checked = True
        For Each thisnode As TreeNode In mygroup.Nodes
            thisnode.Checked = True
        Next
        AddonGroupTree_NodeStatus()
        Update_ParameterString()
    End Sub

    Private Sub UncheckAllThisGroupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UncheckAllThisGroupToolStripMenuItem.Click
        Dim mygroup As TreeNode
        ' Same level handling as CheckAllThisGroup: an addon resolves to its group, and the root
        ' is ignored.
        Select Case AddonGroupTree.SelectedNode.Level
            Case 1
                mygroup = AddonGroupTree.SelectedNode
            Case 2
                mygroup = AddonGroupTree.SelectedNode.Parent

            Case Else
                Exit Sub
        End Select

        mygroup.Checked = False
        For Each thisnode As TreeNode In mygroup.Nodes
            thisnode.Checked = False
        Next
        AddonGroupTree_NodeStatus()
        Update_ParameterString()
    End Sub

    Private Sub MoveUpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveUpToolStripMenuItem.Click
        Dim newNodeIndex As Integer
        Dim newNode As TreeNode

        ' The index is captured before the node is removed, because removing it shifts its
        ' siblings. The node then goes back one slot higher, so index 2 becomes 1.
        newNodeIndex = AddonGroupTree.SelectedNode.Index

        newNode = AddonGroupTree.SelectedNode

        If AddonGroupTree.SelectedNode.Level = 0 Then

            ' The first node has nowhere to move, so nothing changes.
            If AddonGroupTree.SelectedNode.Index > 0 Then
                AddonGroupTree.Nodes.Remove(AddonGroupTree.SelectedNode)
                AddonGroupTree.Nodes.Insert(newNodeIndex - 1, newNode)
                AddonGroupTree.SelectedNode = AddonGroupTree.Nodes(newNodeIndex - 1)
            End If
        Else
            Dim ParentNode As TreeNode = AddonGroupTree.SelectedNode.Parent
            If AddonGroupTree.SelectedNode.Index > 0 Then
                AddonGroupTree.SelectedNode.Remove()
                ParentNode.Nodes.Insert(newNodeIndex - 1, newNode)
                AddonGroupTree.SelectedNode = ParentNode.Nodes(newNodeIndex - 1)
            End If
        End If

    End Sub

    Private Sub MoveDownToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveDownToolStripMenuItem.Click
        Dim newNodeIndex As Integer
        Dim newNode As TreeNode

        ' As in MoveUp, the index is taken before removal. The node goes back one slot lower, so
        ' index 2 becomes 3.
        newNodeIndex = AddonGroupTree.SelectedNode.Index

        newNode = AddonGroupTree.SelectedNode

        If AddonGroupTree.SelectedNode.Level = 0 Then

            ' The last node has nowhere to move, so nothing changes.
            If AddonGroupTree.SelectedNode.Index < AddonGroupTree.Nodes.Count - 1 Then
                AddonGroupTree.Nodes.Remove(AddonGroupTree.SelectedNode)
                AddonGroupTree.Nodes.Insert(newNodeIndex + 1, newNode)
                AddonGroupTree.SelectedNode = AddonGroupTree.Nodes(newNodeIndex + 1)
            End If
        Else
            Dim ParentNode As TreeNode = AddonGroupTree.SelectedNode.Parent
            If AddonGroupTree.SelectedNode.Index < ParentNode.Nodes.Count - 1 Then
                AddonGroupTree.SelectedNode.Remove()
                ParentNode.Nodes.Insert(newNodeIndex + 1, newNode)
                AddonGroupTree.SelectedNode = ParentNode.Nodes(newNodeIndex + 1)
            End If
        End If

    End Sub

#End Region

#Region " Visible Addons Drag & Drop "

    Private Sub VisibleAddons_lv_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles VisibleAddons_lv.DragDrop
        'Get the Drop Point on the Source ListView with the Help of e.x and e.y 

        'Get the Items Copied from Source ListView ( delivered by the ItemDrag Action)
        Dim dragedItems As ListView.SelectedListViewItemCollection
        ' Takes the first format on the drag data. That is the SelectedListViewItemCollection
        ' placed there by ItemDrag on either list, so this handler also receives items dragged
        ' from the other list.
        dragedItems = e.Data.GetData(e.Data.GetFormats(False)(0), False)

        'Get the destination listview
        Dim lv As ListView = sender

        'Get the Item at which the Dragged Item is to be dropped
        Dim dragToItem As ListViewItem
        ' Converts the screen coordinates of the drop to list coordinates, so GetItemAt can find
        ' the target row.
        Dim destinationX As Integer = lv.PointToClient(New Point(e.X, e.Y)).X
        Dim destinationY As Integer = lv.PointToClient(New Point(e.X, e.Y)).Y

        ' Dropped items go after the target, keeping their order. If the target is at index 4,
        ' three items land at 5, 6 and 7.
        Dim InsertOffset As Integer = 0 'Used to insert drag items in proper order in case of multiple items dragged
        'Create the Copy of Each Draged Item 
        For Each Item As ListViewItem In dragedItems

            'Get the item to drag to (at the Drop Point); each later item goes after the one placed before it
            If InsertOffset = 0 Then dragToItem = lv.GetItemAt(destinationX, destinationY)

            'Place the Draged Item inn the Destination ListView
            If Not dragToItem Is Nothing Then
                ' A clone is inserted before the original is removed. This works whichever list
                ' the original came from, and the next item goes after this clone.
                dragToItem = lv.Items.Insert(dragToItem.Index + 1, Item.Clone)
                InsertOffset += 1
            Else
                ' Dropping on empty space appends the items to the end.
                lv.Items.Insert(lv.Items.Count, Item.Clone)
            End If

            'Remove the Draged Items from the Source
            Item.Remove()
        Next

        'Unhighlight all items in the destination ListView
        'Save new listview order
        ClearLVHighlight(lv)
        ' The new order is written to Addon_Order.xml under savepath before the lists are rebuilt
        ' and the parameter string is refreshed.
        Save_OrderList(savepath & "\Addon_Order.xml")
        RefreshAddonList()
        Update_ParameterString()
    End Sub

    Private Sub VisibleAddons_lv_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles VisibleAddons_lv.DragEnter
        e.Effect = DragDropEffects.Move


    End Sub

    Private Sub VisibleAddons_lv_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles VisibleAddons_lv.DragLeave
        Dim lv As ListView = sender

        'Unhighlight all items in the destination ListView
        ClearLVHighlight(lv)

    End Sub

    Private Sub VisibleAddons_lv_DragOver(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles VisibleAddons_lv.DragOver
        ' The scroll timer reads this field and mintScrollDirection to know which list to scroll
        ' and which way.
        Current_ListView = sender 'sets the current listview for timers

        Dim lv As ListView = sender

        'We emulate the mouse click on the Destination ListView
        'This helps the user to decide at which point the data is to be over. 
        Dim dPoint As New Point(0, 0)
        dPoint.X = e.X
        dPoint.Y = e.Y
        dPoint = lv.PointToClient(dPoint)

        'this sets the current highlighted item (may be removed)
        mobjHoverItem = lv.GetItemAt(dPoint.X, dPoint.Y)

        'scroll the list
        If dPoint.Y <= lv.Font.Height \ 2 Then
            ' The scroll zone is half a font height, using integer division. With a 13 px font,
            ' the top 6 px scroll upward (0) and the bottom 6 px scroll downward (1).
            mintScrollDirection = 0
            tmrlvscroll.Enabled = True
        ElseIf dPoint.Y >= lv.ClientSize.Height - lv.Font.Height \ 2 Then
            mintScrollDirection = 1
            tmrlvscroll.Enabled = True
        Else
            tmrlvscroll.Enabled = False
        End If

        'We allow only Move not Overwrite
        e.Effect = DragDropEffects.Move

        'GetItemAt refresh problem workaroud.
        'Incase ListView doesn't scroll and you need to refresh the scroll use the code below.
        dPoint.X = e.X
        dPoint.Y = e.Y
        dPoint = lv.PointToClient(dPoint)

        mobjHoverItem = lv.GetItemAt(dPoint.X, dPoint.Y)

        'Once Mouse is moved or position is changed we will check if it is same as the last 
        'place the cursor hovered.If not change the color of the item to normal and clean highlite index
        If IsNothing(mobjHoverItem) Then
            ' Over empty space the previous highlight is left as it is.
            Exit Sub
        End If

        'If there is a current hover item, and we are hovering over the current hover item..., exit sub
        If mintSavedHoverIndex = mobjHoverItem.Index Then Exit Sub

        'Otherwise clear the highlight and highlight the new hover item
        lv.BeginUpdate() 'This prevents flashing
        ' The highlight is only repainted when the cursor reaches a different row.
        ' mintSavedHoverIndex is a single field shared by both lists.
        ClearLVHighlight(lv)
        mobjHoverItem.BackColor = Color.FromKnownColor(KnownColor.Highlight)
        mobjHoverItem.ForeColor = Color.FromKnownColor(KnownColor.HighlightText)
        lv.EndUpdate()

        mintSavedHoverIndex = mobjHoverItem.Index
    End Sub

    ''' <summary>
    ''' The live SelectedItems collection is the drag payload that the DragDrop handlers read back.
    ''' </summary>
    Private Sub VisibleAddons_lv_ItemDrag(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles VisibleAddons_lv.ItemDrag
        'Set the DragDrop DataObject as Required
        Me.VisibleAddons_lv.DoDragDrop(Me.VisibleAddons_lv.SelectedItems, DragDropEffects.Move)

    End Sub

#End Region

#Region " Hidden Addons Drag & Drop "

    Private Sub HiddenAddons_lv_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles HiddenAddons_lv.DragDrop
        'Get the Drop Point on the Source ListView with the Help of e.x and e.y 

        'Get the Items Copied from Source ListView ( delivered by the ItemDrag Action)
        Dim dragedItems As ListView.SelectedListViewItemCollection
        ' Same payload handling as the visible list, so items from either list can be dropped
        ' here.
        dragedItems = e.Data.GetData(e.Data.GetFormats(False)(0), False)

        'Get the destination listview
        Dim lv As ListView = sender

        'Get the Item at which the Dragged Item is to be dropped
        Dim dragToItem As ListViewItem
        Dim destinationX As Integer = lv.PointToClient(New Point(e.X, e.Y)).X
        Dim destinationY As Integer = lv.PointToClient(New Point(e.X, e.Y)).Y

        Dim InsertOffset As Integer = 0 'Used to insert drag items in proper order in case of multiple items dragged
        'Create the Copy of Each Draged Item 
        For Each Item As ListViewItem In dragedItems

            'Get the item to drag to (at the Drop Point); each later item goes after the one placed before it
            If InsertOffset = 0 Then dragToItem = lv.GetItemAt(destinationX, destinationY)

            'Place the Draged Item inn the Destination ListView
            If Not dragToItem Is Nothing Then
                ' Same ordering rule as the visible list: the first item goes after the target, and
                ' each later one after the item placed before it.
                dragToItem = lv.Items.Insert(dragToItem.Index + 1, Item.Clone)
                InsertOffset += 1
            Else
                lv.Items.Insert(lv.Items.Count, Item.Clone)
            End If

            'Remove the Draged Items from the Source
            Item.Remove()
        Next

        'Unhighlight all items in the destination ListView
        'Save new listview order
        ClearLVHighlight(lv)
        ' The same order file is saved as for the visible list, so moving items between lists is
        ' persisted too.
        Save_OrderList(savepath & "\Addon_Order.xml")
        RefreshAddonList()
        Update_ParameterString()
    End Sub

    Private Sub HiddenAddons_lv_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles HiddenAddons_lv.DragEnter
        e.Effect = DragDropEffects.Move


    End Sub

    Private Sub HiddenAddons_lv_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles HiddenAddons_lv.DragLeave
        Dim lv As ListView = sender

        'Unhighlight all items in the destination ListView
        ClearLVHighlight(lv)

    End Sub

    Private Sub HiddenAddons_lv_DragOver(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles HiddenAddons_lv.DragOver
        'sets the current listview for timers
        Current_ListView = sender

        Dim lv As ListView = sender

        'We emulate the mouse click on the Destination ListView
        'This helps the user to decide at which point the data is to be over. 
        Dim dPoint As New Point(0, 0)
        dPoint.X = e.X
        dPoint.Y = e.Y
        dPoint = lv.PointToClient(dPoint)

        'this sets the current highlighted item (may be removed)
        mobjHoverItem = lv.GetItemAt(dPoint.X, dPoint.Y)

        'scroll the list
        If dPoint.Y <= lv.Font.Height \ 2 Then
            ' Same half-font-height scroll zone as the visible list: 0 scrolls upward near the
            ' top, 1 scrolls downward near the bottom.
            mintScrollDirection = 0
            tmrlvscroll.Enabled = True
        ElseIf dPoint.Y >= lv.ClientSize.Height - lv.Font.Height \ 2 Then
            mintScrollDirection = 1
            tmrlvscroll.Enabled = True
        Else
            tmrlvscroll.Enabled = False
        End If

        'We allow only Move not Overwrite
        e.Effect = DragDropEffects.Move

        'GetItemAt refresh problem workaroud.
        'Incase ListView doesn't scroll and you need to refresh the scroll use the code below.
        dPoint.X = e.X
        dPoint.Y = e.Y
        dPoint = lv.PointToClient(dPoint)

        mobjHoverItem = lv.GetItemAt(dPoint.X, dPoint.Y)

        'Once Mouse is moved or position is changed we will check if it is same as the last 
        'place the cursor hovered.If not change the color of the item to normal and clean highlite index
        If IsNothing(mobjHoverItem) Then
            Exit Sub
        End If

        'If there is a current hover item, and we are hovering over the current hover item..., exit sub
        If mintSavedHoverIndex = mobjHoverItem.Index Then Exit Sub

        'Otherwise clear the highlight and highlight the new hover item
        lv.BeginUpdate() 'This prevents flashing
        ' The highlight is only repainted when the hovered row changes.
        ClearLVHighlight(lv)
        mobjHoverItem.BackColor = Color.FromKnownColor(KnownColor.Highlight)
        mobjHoverItem.ForeColor = Color.FromKnownColor(KnownColor.HighlightText)
        lv.EndUpdate()

        mintSavedHoverIndex = mobjHoverItem.Index

    End Sub

    Private Sub HiddenAddons_lv_ItemDrag(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles HiddenAddons_lv.ItemDrag
        'Set the DragDrop DataObject as Required
        Me.HiddenAddons_lv.DoDragDrop(Me.HiddenAddons_lv.SelectedItems, DragDropEffects.Move)


    End Sub

#End Region

#Region " Change Addon Order Buttons Events "

    Private Sub OrderUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrderUp.Click
        Dim insertarray() As Integer, removearray() As Object
        Dim insertindex As Integer
        ' With nothing selected nothing moves. If the topmost selected item is already at index 0,
        ' the whole block stays put.
        If VisibleAddons_lv.SelectedIndices.Count > 0 AndAlso VisibleAddons_lv.SelectedIndices(0) > 0 Then
            'Build a copy of the indices as the selected items update before indices do
            ReDim insertarray(VisibleAddons_lv.SelectedIndices.Count - 1)
            VisibleAddons_lv.SelectedIndices.CopyTo(insertarray, 0)

            'Build a copy of the selected items as an object
            ReDim removearray(VisibleAddons_lv.SelectedItems.Count - 1)
            VisibleAddons_lv.SelectedItems.CopyTo(removearray, 0)

            ' Indices come in ascending order, so each item moves up one slot without passing
            ' another. Selected indices 2 and 3 end up at 1 and 2.
            For insertindex = 0 To insertarray.GetUpperBound(0)
                VisibleAddons_lv.Items.RemoveAt(insertarray(insertindex))
                VisibleAddons_lv.Items.Insert(
                    insertarray(insertindex) - 1,
                    removearray(insertindex))
                VisibleAddons_lv.Items(insertarray(insertindex) - 1).Selected = True
            Next insertindex

            Save_OrderList(savepath & "\Addon_Order.xml")
            RefreshAddonList()
            'Update profile entry
            Update_ParameterString()
        End If

    End Sub

    Private Sub OrderDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrderDown.Click
        Dim insertarray() As Integer, removearray() As Object
        Dim InsertIndex As Integer

        ' With nothing selected, or if the bottom selected item is already last, nothing moves.
        If VisibleAddons_lv.SelectedIndices.Count > 0 AndAlso VisibleAddons_lv.SelectedIndices(VisibleAddons_lv.SelectedIndices.Count - 1) < VisibleAddons_lv.Items.Count - 1 Then

            'Build a copy of the indices as the selected items update before indices do
            ReDim insertarray(VisibleAddons_lv.SelectedIndices.Count - 1)
            VisibleAddons_lv.SelectedIndices.CopyTo(insertarray, 0)

            'Build a copy of the selected items as an object
            ReDim removearray(VisibleAddons_lv.SelectedItems.Count - 1)
            VisibleAddons_lv.SelectedItems.CopyTo(removearray, 0)

            'Deselect all selected items (This will prevent ListView from scrolling to the selected index)
            VisibleAddons_lv.SelectedItems.Clear()

            ' Processed bottom-up, so a lower item clears the way before the one above it moves.
            ' Selected indices 3 and 4 become 5 first, then 4.
            For InsertIndex = insertarray.Length - 1 To 0 Step -1
                VisibleAddons_lv.Items.RemoveAt(insertarray(InsertIndex))
                VisibleAddons_lv.Items.Insert(
                    insertarray(InsertIndex) + 1,
                    removearray(InsertIndex))
                VisibleAddons_lv.Items(insertarray(InsertIndex) + 1).Selected = True
            Next

            Save_OrderList(savepath & "\Addon_Order.xml")
            RefreshAddonList()
            'Update profile entry
            Update_ParameterString()
        End If

    End Sub

#End Region

#Region " Delete Addons Buttons Events "

    Private Sub DeleteAddonsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteAddonsButton.Click
        If MsgBox("Send selected addons to Recycle Bin?", MsgBoxStyle.YesNo, "Delete Addons") = MsgBoxResult.Yes Then
            'Delete selected visible addons
            For Each item As ListViewItem In VisibleAddons_lv.SelectedItems
                ' Tag holds the addon folder path. The folder goes to the Recycle Bin, and a
                ' dialog appears only if it fails.
                My.Computer.FileSystem.DeleteDirectory(item.Tag, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
            Next
            'Delete selected hidden addons
            For Each item As ListViewItem In HiddenAddons_lv.SelectedItems
                My.Computer.FileSystem.DeleteDirectory(item.Tag, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
            Next
            ' Rebuilds both lists from disk, so the deleted folders drop out of them.
            Update_Addons()
        End If
    End Sub

#End Region

#Region " Addon Dir List Handlers "

    Private Sub AddonDirList_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles AddonDirList.DragDrop
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            'Figure out where in the listview the mouse got dropped
            Dim MouseClient As Point = AddonDirList.PointToClient(New Point(e.X, e.Y))

            'figure out the directory that matches where directories were dropped
            Dim dropItem As ListViewItem = AddonDirList.GetItemAt(MouseClient.X, MouseClient.Y)
            ' The drop must land on a directory row; anywhere else it is ignored. That row's text
            ' becomes the copy destination.
            If dropItem Is Nothing Then Exit Sub
            Dim destdir As String = dropItem.Text

            'Get a string of all of the directories

            Dim diropen As String() = e.Data.GetData(DataFormats.FileDrop)
            Dim adddir As String

            'Since the dropped objects are folders, strip off the directory and add to final path e.i. come from C:\temp\temp2 will add temp2 instead of just temp
            If Path.GetExtension(diropen(0)) = Nothing Then
                For Each adddir In diropen
                    Dim thisdir() As String = adddir.Split(IO.Path.DirectorySeparatorChar)
                    ' Only the last path segment is kept. "C:\temp\temp2" is copied to destdir &
                    ' "\temp2".
                    Dim finaldir As String = thisdir(thisdir.Length - 1)
                    CopyDirectory(adddir, destdir & "\" & finaldir, True)
                Next

                Update_Addons()
            End If
        End If

    End Sub

    Private Sub AddonDirList_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles AddonDirList.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If

    End Sub

    Private Sub AddonDirList_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles AddonDirList.DragOver
        Dim MouseClient As Point = AddonDirList.PointToClient(New Point(e.X, e.Y))
        Dim item As ListViewItem = AddonDirList.GetItemAt(MouseClient.X, MouseClient.Y)
        If item IsNot Nothing Then
            ' Selecting the row under the cursor shows which directory will receive the drop.
            item.Selected = True
            item.EnsureVisible()
        End If
    End Sub

    Private Sub AddonDirList_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddonDirList.Resize
        AddonDirList.Columns.Item(0).Width = AddonDirList.Width - 24
    End Sub

    Private Sub AddModDirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddModDirButton.Click
        If AddonDirDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Name is set to the path so ContainsKey can find it later. ListView key lookups
            ' ignore case.
            If AddonDirList.Items.ContainsKey(AddonDirDialog.SelectedPath) = False Then 'Reject duplicates
                Dim dirListItem As ListViewItem = AddonDirList.Items.Add(AddonDirDialog.SelectedPath)
                dirListItem.Name = AddonDirDialog.SelectedPath
                saveadddirs()
            Else
                MsgBox("This directory is already in the list.")
            End If
        End If
        ' Runs even when the dialog is cancelled or the directory is rejected.
        Update_Addons()
    End Sub

    Private Sub RemoveModDirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveModDirButton.Click
        ' Only the first selected directory is removed.
        If AddonDirList.SelectedItems.Count > 0 Then
            'remove the directory
            AddonDirList.Items.Remove(AddonDirList.SelectedItems(0))
            'save mod directories
            saveadddirs()
        Else
            MsgBox("No directory selected.")
        End If
        Update_Addons()
    End Sub

#End Region

#Region " Profile Toolbar "

    Private Sub ProfileToolBarButton_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProfileToolBarButton.ButtonClick
        ' The current profile is saved under its old name before profilename changes, so unsaved
        ' edits are not lost.
        savedata() 'save the data for the last profile

        If Profile_Dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            My.Settings.profilename = Profile_Dialog.ProfileName
            ProfileLabel.Text = My.Settings.profilename
            ' loaddata runs only after profilename and the label are updated.
            loaddata()
        End If
    End Sub

    Private Sub ProfileToolBarButton_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ProfileToolBarButton.DropDownItemClicked
        ' The outgoing profile is saved first, and only then is profilename switched to the
        ' clicked item.
        savedata() 'save the data for the last profile
        My.Settings.profilename = e.ClickedItem.Text
        ProfileLabel.Text = My.Settings.profilename
        loaddata()
    End Sub

    Private Sub ProfileCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProfileCheck.CheckedChanged
        ' Toggling this option changes the launch parameters, so the parameter string is rebuilt.
        Update_ParameterString()
    End Sub

#End Region

#Region "Multiplayers Tab"


    Private Sub MultiplayerToolbarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Multiplayer_Form.Show()
    End Sub

#End Region


End Class
