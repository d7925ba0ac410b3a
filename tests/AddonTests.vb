Imports ARMA2_Launcher

''' <summary>
''' Tests of the addon library, its additional search directories, the group tree and per-addon
''' comments; each test builds fresh folders through OpenGame and works on the form it returns.
''' </summary>
Public Class AddonTests
    Implements IDisposable

    ''' <summary>
    ''' Runs after each test. treeviewduplicates is a shared setting that one test turns on, so it
    ''' is set back to False here to keep it out of later tests; the main form is then closed.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ARMA2_Launcher.My.Settings.treeviewduplicates = False
        CloseMain()
    End Sub

    ''' <summary>A game folder with addons by the scan's rules, an OA folder and an additional search directory, their paths with capitals.</summary>
    Private Shared Function OpenGame(ByRef game As String, ByRef extra As String) As Main_Form
        ' The game folder is nested under Games inside a new folder. The tests build expected
        ' paths and tooltip matches from the game and extra values passed back through ByRef.
        game = Path.Combine(NewFolder(), "Games", "ArmA2")
        extra = Directory.CreateDirectory(Path.Combine(NewFolder(), "Extra Mods")).FullName
        Dim oa = NewFolder()
        ' Each entry gets an addons subfolder. The library assertions show that only @cba, @acre
        ' and mods/@deep are counted from here; beta, the empty entry (addons directly under the
        ' game folder) and the folder below .rsync are not.
        For Each addon In {"@cba", "@acre", "mods/@deep", "beta", "", "@sync/.rsync/.pack"}
            Directory.CreateDirectory(Path.Combine(game, addon, "addons"))
        Next
        ' From the OA folder only @oamod is expected in the library; expansion and beta are left
        ' out.
        For Each addon In {"@oamod", "expansion", "beta"}
            Directory.CreateDirectory(Path.Combine(oa, addon, "addons"))
        Next
        ' The additional directory holds its addon one level down, under packs. @jsrs is therefore
        ' found below a subfolder, and it later appears in -mod= by its full path.
        Directory.CreateDirectory(Path.Combine(extra, "packs", "@jsrs", "addons"))
        Dim form = OpenMain(GameExe(game, "arma2.exe"), GameExe(oa, "arma2oa.exe"))
        form.TabControl1.SelectedTab = form.AddonOptions
        ' The folder dialog is preset to extra and answered OK, so Add records extra as an
        ' additional search directory before any test starts.
        form.AddonDirDialog.SelectedPath = extra
        Using New Dialogs(DialogResult.OK)
            form.AddModDirButton.PerformClick()
        End Using
        Return form
    End Function

    ''' <summary>
    ''' Returns item captions in display order, so whole lists can be compared at once.
    ''' </summary>
    Private Shared Function Texts(list As ListView) As String()
        Return list.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
    End Function

    ''' <summary>
    ''' Simulates a drop without a real drag. DragEventArgs takes screen coordinates, so the client
    ''' point is converted first; the event offers All effects and reports Move as the chosen one.
    ''' </summary>
    Private Shared Sub Drop(target As Control, data As DataObject, at As Point)
        Dim screen = target.PointToScreen(at)
        Raise(target, "OnDragDrop", New DragEventArgs(data, 0, screen.X, screen.Y, DragDropEffects.All, DragDropEffects.Move))
    End Sub

    ''' <summary>The scan fills the library by its rules, additional directories are added once, kept and removed, folders dropped on a directory row are copied there, and selected addons are deleted and all leave the library.</summary>
    <Fact>
    Public Sub LibraryScansTheGameAndAdditionalDirectories()
        Dim game As String = Nothing, extra As String = Nothing
        Dim form = OpenGame(game, extra)
        ' An ordinal sort makes the check independent of library order and culture. The subfolder
        ' addon is named by its path relative to the game folder, using the platform separator.
        Assert.Equal({"@acre", "@cba", "@jsrs", "@oamod", "mods" & Path.DirectorySeparatorChar & "@deep"}, Texts(form.AddonsList).OrderBy(Function(t) t, StringComparer.Ordinal))
        Assert.Equal("Addons: 5 Total (0 Hidden)", form.AddonCountStatusLabel.Text)
        ' addondirs.aad holds one directory per line; after OpenGame's Add it holds only extra.
        Assert.Equal({extra}, File.ReadAllLines(Path.Combine(form.savepath, "addondirs.aad")))
        ' Adding the same directory again opens two dialogs, the picker and one more, both
        ' answered OK. The list still ends up with a single row.
        Using answers As New Dialogs(DialogResult.OK, DialogResult.OK)
            form.AddModDirButton.PerformClick()
            Assert.Equal(2, answers.Seen.Count)
        End Using
        Assert.Single(form.AddonDirList.Items)

        Dim incoming = NewFolder()
        Directory.CreateDirectory(Path.Combine(incoming, "@new", "addons"))
        ' The folder is dropped 5 pixels inside the first directory row, which is extra. The drop
        ' copies @new, with its addons folder, into extra, and the library then lists it.
        Drop(form.AddonDirList, New DataObject(DataFormats.FileDrop, New String() {Path.Combine(incoming, "@new")}), form.AddonDirList.Items(0).Bounds.Location + New Size(5, 5))
        Assert.True(Directory.Exists(Path.Combine(extra, "@new", "addons")))
        Assert.Contains("@new", Texts(form.AddonsList))

        ' After a restart the directory list is expected back from the saved file. Removing the
        ' row then empties both the list and the file.
        form = Reopen()
        form.TabControl1.SelectedTab = form.AddonOptions
        Assert.Equal(extra, form.AddonDirList.Items(0).Text)
        form.AddonDirList.Items(0).Selected = True
        form.RemoveModDirButton.PerformClick()
        Assert.Empty(form.AddonDirList.Items)
        Assert.Empty(File.ReadAllLines(Path.Combine(form.savepath, "addondirs.aad")))

        ' The game folder's three addons stand next to each other in the library.
        For Each item As ListViewItem In form.VisibleAddons_lv.Items
            ' The tooltip is matched against the game path. This selects exactly @cba, @acre and
            ' mods/@deep, and nothing from the OA folder or the additional directory.
            item.Selected = item.ToolTipText.StartsWith(game)
        Next
        ' Yes answers the confirmation. Deletion then removes the folders from disk, the addons
        ' from the library, and their names from Addon_Order.xml.
        Using New Dialogs(DialogResult.Yes)
            form.DeleteAddonsButton.PerformClick()
        End Using
        Assert.False(Directory.Exists(Path.Combine(game, "@acre")))
        Assert.False(Directory.Exists(Path.Combine(game, "mods", "@deep")))
        Assert.Equal({"@jsrs", "@new", "@oamod"}, Texts(form.AddonsList).OrderBy(Function(t) t, StringComparer.Ordinal))
        Assert.DoesNotContain("@cba", File.ReadAllText(Path.Combine(form.savepath, "Addon_Order.xml")))
    End Sub

    ''' <summary>Addons dragged to Hidden and moved Up / Down keep their place and visibility across a rescan; only visible ones are available.</summary>
    <Fact>
    Public Sub OrderAndVisibilityAreKeptAcrossARescan()
        Dim game As String = Nothing, extra As String = Nothing
        Dim form = OpenGame(game, extra)
        Dim visible = form.VisibleAddons_lv
        visible.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "@oamod").Selected = True
        ' The drop point lies near the bottom of the hidden list, below any row. The addon leaves
        ' the available list, and the total stays 5 with 1 hidden.
        Drop(form.HiddenAddons_lv, New DataObject(visible.SelectedItems), New Point(2, form.HiddenAddons_lv.ClientSize.Height - 2))
        Assert.Equal({"@oamod"}, Texts(form.HiddenAddons_lv))
        Assert.DoesNotContain("@oamod", Texts(form.AddonsList))
        Assert.Equal("Addons: 5 Total (1 Hidden)", form.AddonCountStatusLabel.Text)

        ' Four addons remain visible, at indices 0 to 3. Moving the last one up twice takes it
        ' from index 3 to index 1, which is Count - 3; one move down then puts it at index 2,
        ' which is Length - 2.
        Dim last = visible.Items(visible.Items.Count - 1).Text
        visible.SelectedItems.Clear()
        visible.Items(visible.Items.Count - 1).Selected = True
        form.OrderUp.PerformClick()
        form.OrderUp.PerformClick()
        Assert.Equal(last, visible.Items(visible.Items.Count - 3).Text)
        form.OrderDown.PerformClick()
        Dim order = Texts(visible)
        Assert.Equal(last, order(order.Length - 2))
        ' With nothing selected, Up and Down must leave the order unchanged.
        visible.SelectedItems.Clear()
        form.OrderUp.PerformClick()
        form.OrderDown.PerformClick()
        Assert.Equal(order, Texts(visible))

        ' A rescan must keep this order in both lists and keep @oamod hidden.
        form.RefreshToolbarButton.PerformClick()
        Assert.Equal(order, Texts(form.VisibleAddons_lv))
        Assert.Equal(order, Texts(form.AddonsList))
        Assert.Equal({"@oamod"}, Texts(form.HiddenAddons_lv))

        ' Two addons dragged down within a list land after the target, in their order.
        DragFirstTwoOntoThird(visible)
        ' With the order a, b, c, d, dragging a and b onto c gives c, a, b, d.
        Assert.Equal({order(2), order(0), order(1), order(3)}, Texts(visible))
        visible.Items.Cast(Of ListViewItem).ToList().ForEach(Sub(i) i.Selected = True)
        ' The hidden list becomes @oamod, c, a, b, d. Dragging @oamod and c onto a then gives a,
        ' @oamod, c, b, d, which matches the expected order(0), @oamod, order(2), order(1),
        ' order(3).
        Drop(form.HiddenAddons_lv, New DataObject(visible.SelectedItems), New Point(2, form.HiddenAddons_lv.ClientSize.Height - 2))
        DragFirstTwoOntoThird(form.HiddenAddons_lv)
        Assert.Equal({order(0), "@oamod", order(2), order(1), order(3)}, Texts(form.HiddenAddons_lv))
    End Sub

    ''' <summary>
    ''' Needs at least three rows. Selects rows 0 and 1 only and drops them 5 pixels inside row 2.
    ''' </summary>
    Private Shared Sub DragFirstTwoOntoThird(list As ListView)
        list.SelectedItems.Clear()
        list.Items(0).Selected = True
        list.Items(1).Selected = True
        Drop(list, New DataObject(list.SelectedItems), list.Items(2).Bounds.Location + New Size(5, 5))
    End Sub

    ''' <summary>
    ''' Selects the AddonsList items whose captions are in names and deselects the rest, then drops
    ''' the selection 3 pixels inside the group's node. Names not in the list select nothing.
    ''' </summary>
    Private Shared Sub DropAddons(form As Main_Form, group As TreeNode, ParamArray names() As String)
        form.AddonsList.SelectedItems.Clear()
        For Each item As ListViewItem In form.AddonsList.Items
            item.Selected = names.Contains(item.Text)
        Next
        Drop(form.AddonGroupTree, New DataObject(form.AddonsList.SelectedItems), group.Bounds.Location + New Size(3, 3))
    End Sub

    ''' <summary>Addons dragged into groups (a duplicate only when allowed); groups added, moved, checked and removed (the last one replaced); -mod= holds the checked addons of checked groups in library order, once; the tree comes back at the next start.</summary>
    <Fact>
    Public Sub GroupsBuildTheModListAndAreKept()
        Dim game As String = Nothing, extra As String = Nothing
        Dim form = OpenGame(game, extra)
        ' The tree's root starts with Group 1, and Add appends a group numbered after it.
        form.TabControl1.SelectedTab = form.AddonsAdv
        Dim tree = form.AddonGroupTree
        tree.ExpandAll()
        form.AddGroupToolStripMenuItem.PerformClick()
        Dim first = tree.Nodes(0).Nodes(0), second = tree.Nodes(0).Nodes(1)
        Assert.Equal("Group 2", second.Text)
        DropAddons(form, first, "@cba")
        ' @cba already sits in Group 1, so with duplicates off only @jsrs joins Group 2. An addon
        ' held by any group is skipped, not just one already in the target group.
        DropAddons(form, second, "@jsrs", "@cba")
        Assert.Equal({"@cba"}, first.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        Assert.Equal({"@jsrs"}, second.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        ' With treeviewduplicates on, @cba can also go into Group 2; Dispose turns the setting off
        ' again.
        ARMA2_Launcher.My.Settings.treeviewduplicates = True
        DropAddons(form, second, "@cba")
        Assert.Equal(2, second.Nodes.Count)
        ' A drop on blank space below the last node, and a group dropped onto its own addon, change nothing.
        Drop(tree, New DataObject(form.AddonsList.SelectedItems), New Point(3, tree.ClientSize.Height - 3))
        Drop(tree, New DataObject(second), second.Nodes(0).Bounds.Location + New Size(3, 3))
        Assert.Equal({"Group 1/1", "Group 2/2"}, tree.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text & "/" & n.Nodes.Count))

        ' Checking the root and then Check All checks every group and addon. -mod= lists @cba
        ' (once, though it is in both groups) and the full @jsrs path, in library order. That
        ' order is not fixed here, so the expected string is chosen from the two indices.
        tree.Nodes(0).Checked = True
        form.CheckAllToolStripMenuItem.PerformClick()
        Dim jsrs = extra & Path.DirectorySeparatorChar & "packs" & Path.DirectorySeparatorChar & "@jsrs"
        Dim both = """-mod=@cba;" & jsrs & """ "
        Dim expected = If(Texts(form.AddonsList).ToList().IndexOf("@cba") < Texts(form.AddonsList).ToList().IndexOf("@jsrs"), both, """-mod=" & jsrs & ";@cba"" ")
        Assert.Equal(expected, form.TextBox1.Text)
        tree.SelectedNode = second
        ' With the selected Group 2's addons unchecked, only Group 1's @cba is left in -mod=.
        form.UncheckAllThisGroupToolStripMenuItem.PerformClick()
        Assert.Equal("""-mod=@cba"" ", form.TextBox1.Text)
        ' Up and Down move the selected group among its siblings.
        form.MoveUpToolStripMenuItem.PerformClick()
        Assert.Equal({"Group 2", "Group 1"}, tree.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        form.MoveDownToolStripMenuItem.PerformClick()
        Assert.Equal({"Group 1", "Group 2"}, tree.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        form.CollapseAllToolStripMenuItem.PerformClick()
        Assert.False(first.IsExpanded)

        ' At the next start each group keeps its name, check state and addon order. The parameter
        ' string is rebuilt from them.
        form = Reopen()
        tree = form.AddonGroupTree
        Assert.Equal({"Group 1|True|@cba", "Group 2|False|@jsrs,@cba"}, tree.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(g) g.Text & "|" & g.Checked & "|" & String.Join(",", g.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))))
        Assert.Equal("""-mod=@cba"" ", form.TextBox1.Text)
        ' Beta without a beta path builds the list afresh.
        form.BetaCheck.Checked = True
        Assert.Equal("""-mod=@cba"" ", form.TextBox1.Text)
        form.BetaCheck.Checked = False

        tree.SelectedNode = tree.Nodes(0).Nodes(1)
        ' No Dialogs object is alive here, so deleting Group 2 by key must open no modal dialog.
        Raise(tree, "OnKeyDown", New KeyEventArgs(Keys.Delete))
        Raise(form.TreeViewContextMenu, "OnOpening", New ComponentModel.CancelEventArgs())
        Assert.False(form.RenameToolStripMenuItem.Enabled)
        tree.SelectedNode = tree.Nodes(0).Nodes(0)
        ' Deleting the last remaining group asks once. The tree then holds an empty Group 1 in its
        ' place.
        Using answers As New Dialogs(DialogResult.OK)
            form.DeleteToolStripMenuItem.PerformClick()
            Assert.Single(answers.Seen)
        End Using
        Assert.Equal({"Group 1/0"}, tree.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text & "/" & n.Nodes.Count))

        ' The root stays when the tree is scrolled past it, and nothing happens with no node selected.
        For i = 1 To 40
            form.AddGroupToolStripMenuItem.PerformClick()
        Next
        tree.SelectedNode = tree.Nodes(0)
        ' Setting TopNode to the 31st group scrolls the root out of view. Deleting by key and by
        ' menu, first with the root selected and then with nothing selected, must leave 41 groups:
        ' the one kept plus 40 added.
        tree.TopNode = tree.Nodes(0).Nodes(30)
        Assert.NotSame(tree.Nodes(0), tree.TopNode)
        Raise(tree, "OnKeyDown", New KeyEventArgs(Keys.Delete))
        form.DeleteToolStripMenuItem.PerformClick()
        tree.SelectedNode = Nothing
        Raise(tree, "OnKeyDown", New KeyEventArgs(Keys.Delete))
        form.DeleteToolStripMenuItem.PerformClick()
        Assert.Equal(41, tree.Nodes(0).Nodes.Count)
    End Sub

    ''' <summary>A comment, here on an addon in a subfolder, is saved when its box loses focus and shown again when the addon is selected in the list or the tree.</summary>
    <Fact>
    Public Sub CommentsAreSavedPerAddonAndShownAgain()
        Dim game As String = Nothing, extra As String = Nothing
        Dim form = OpenGame(game, extra)
        form.TabControl1.SelectedTab = form.AddonsAdv
        ' Items are looked up by key, and the subfolder addon's key is its relative path.
        Dim deep = form.AddonsList.Items("mods" & Path.DirectorySeparatorChar & "@deep")
        deep.Selected = True
        form.CommentsBox.Text = "Community base addons"
        Raise(form.CommentsBox, "OnValidated", EventArgs.Empty)
        Assert.Equal("Community base addons", File.ReadAllText(Path.Combine(form.savepath, "Comments", "mods_@deep.cmt")))
        form.AddonsList.SelectedItems.Clear()
        form.AddonsList.Items("@acre").Selected = True
        ' An addon with no saved comment shows an empty box.
        Assert.Equal("", form.CommentsBox.Text)
        form.AddonsList.SelectedItems.Clear()
        deep.Selected = True
        Assert.Equal("Community base addons", form.CommentsBox.Text)

        form.AddonGroupTree.ExpandAll()
        ' The addon is dropped into the first group so that its node can be clicked.
        DropAddons(form, form.AddonGroupTree.Nodes(0).Nodes(0), deep.Text)
        form.AddonsList.SelectedItems.Clear()
        Dim node = form.AddonGroupTree.Nodes(0).Nodes(0).Nodes(0)
        ' The cursor is placed over the node before the click is raised. Code that hit-tests the
        ' cursor position then lands on the same node as the event args.
        Cursor.Position = form.AddonGroupTree.PointToScreen(node.Bounds.Location + New Size(3, 3))
        Raise(form.AddonGroupTree, "OnNodeMouseClick", New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 1, 0, 0))
        Assert.Equal("Community base addons", form.CommentsBox.Text)
    End Sub
End Class
