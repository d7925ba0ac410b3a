Imports ARMA2_Launcher

Public Class OnlineTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Only the backing field is checked, because reading My.Forms.Multiplayer_Form would
        ' create a browser just to close it; the tests that never open the browser leave the field
        ' Nothing.
        If ARMA2_Launcher.My.MyProject.Forms.m_Multiplayer_Form IsNot Nothing Then ARMA2_Launcher.My.MyProject.Forms.m_Multiplayer_Form.Close()
        ' CloseMain runs after the browser is closed, so every test starts with no windows left
        ' from the one before.
        CloseMain()
    End Sub

    ''' <summary>A game folder with one addon, @cba, and the main form opened on it.</summary>
    Private Shared Function OpenWithAddon() As Main_Form
        ' The @cba folder with an addons subfolder is the one mod the game has, so a server
        ' listing ca;@cba;@acre finds @cba present and @acre missing.
        Dim game = NewFolder()
        Directory.CreateDirectory(Path.Combine(game, "@cba", "addons"))
        Return OpenMain(GameExe(game, "arma2.exe"))
    End Function

    ''' <summary>
    ''' The returned handler fills a Favorites_Dialog and clicks OK. It can be called more than once
    ''' on the same dialog, which is how the first test retries after a refused entry.
    ''' </summary>
    Private Shared Function Favourite(description As String, ip As String, port As String) As Action(Of Form)
        Return Sub(f)
                   Dim d = CType(f, Favorites_Dialog)
                   d.DescriptionBox.Text = description
                   d.IPBox.Text = ip
                   d.PortBox.Text = port
                   d.OK_Button.PerformClick()
               End Sub
    End Function

    Private Shared Function Rows(list As ListView) As String()
        Return list.Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))).ToArray()
    End Function

    ''' <summary>Favourites are added (required fields, default port), edited and removed and kept; selecting one shows its info; double-click joins with the server's mods, and the clear button restores the tree.</summary>
    <Fact>
    Public Sub FavouritesAreKeptShowTheirServerAndJoinWithItsMods()
        Dim form = OpenWithAddon()
        form.TabControl1.SelectedTab = form.Favorites
        Using answers As New Dialogs(Sub(f)
                                         Favourite("", "127.0.0.2", "")(f)
                                         Favourite("Alpha, east", "127.0.0.2", "")(f)
                                     End Sub, Sub(f) f.DialogResult = DialogResult.OK)
            form.AddFavButton.PerformClick()
            Assert.Equal(2, answers.Seen.Count)
        End Using
        ' The menu item adds through the same dialog as the button, so the same handler answers
        ' it.
        Using New Dialogs(Favourite("Nowhere", "127.0.0.9", "2302"))
            form.AddFavoriteServerToolStripMenuItem.PerformClick()
        End Using
        ' Edit acts on the selected item. Selecting index 1 makes "Nowhere" the one replaced, and
        ' the row keeps its place in the list.
        form.FavoritesList.Items(1).Selected = True
        Using New Dialogs(Favourite("Gone", "127.0.0.9", "2303"))
            form.EditSelectedToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal({"Alpha, east|127.0.0.2|2302|", "Gone|127.0.0.9|2303|"}, Rows(form.FavoritesList))
        ' Remove takes the still-selected second row, "Gone". In the saved line the description is
        ' percent-encoded, so its comma and space cannot split the comma-separated fields.
        form.RemoveFavButton.PerformClick()
        Assert.Equal({"Alpha%2C%20east,127.0.0.2,2302,"}, File.ReadAllLines(Path.Combine(form.savepath, "favoriteservers.fsl")))

        ' Reopen builds a new main form, so the single favourite here is read back from
        ' favoriteservers.fsl.
        form = Reopen()
        form.TabControl1.SelectedTab = form.Favorites
        Assert.Equal({"Alpha, east|127.0.0.2|2302|"}, Rows(form.FavoritesList))
        form.FavoritesList.Items(0).Selected = True
        ' The server query answers in the background, so the info list stays empty until its reply
        ' is pumped through.
        Pump(Function() form.FavServerInfo.Items.Count > 0)
        ' Only the first four columns are fixed for the server at 127.0.0.2. The fifth column is
        ' only required to be non-empty.
        Assert.Equal({"Patrol Ops", "chernarus", "ca;@cba;@acre", "3"}, Rows(form.FavServerInfo).Single().Split("|"c).Take(4))
        Assert.NotEmpty(form.FavServerInfo.Items(0).SubItems(4).Text)

        ' Double-clicking a favourite joins it. This is expected to raise two dialogs, answered
        ' Yes and then OK, before the command line is built.
        Using answers As New Dialogs(DialogResult.Yes, DialogResult.OK)
            Raise(form.FavoritesList, "OnDoubleClick", EventArgs.Empty)
            Assert.Equal(2, answers.Seen.Count)
        End Using
        ' Only the mod the game lacks goes into the tooltip, one per line. The present one, @cba,
        ' goes into -mod while the addon tree is locked.
        Assert.Equal("@acre" & vbNewLine, form.ModsMissingLabel.ToolTipText)
        Assert.True(form.ModsMissingLabel.Visible AndAlso form.ServerModsClearButton.Visible)
        Assert.False(form.AddonGroupTree.Enabled)
        Assert.Equal("""-mod=@cba"" -connect=127.0.0.2 -port=2302 ", form.TextBox1.Text)

        ' Clearing the server's mods unlocks the tree, unchecks its first node and empties the
        ' command line back to a single space.
        form.ServerModsClearButton.PerformClick()
        Assert.True(form.AddonGroupTree.Enabled)
        Assert.False(form.AddonGroupTree.Nodes(0).Checked)
        Assert.Equal(" ", form.TextBox1.Text)
    End Sub

    ''' <summary>The player list of a favourite, from the button and from the context menu.</summary>
    <Fact>
    Public Sub PlayerListOfAFavourite()
        ' No game path is needed here: only favourites and their server queries are used.
        Dim form = OpenMain()
        form.TabControl1.SelectedTab = form.Favorites
        ' The two handlers are used in turn, so the first click adds Alpha and the second adds
        ' Gone.
        Using New Dialogs(Favourite("Alpha", "127.0.0.2", "2302"), Favourite("Gone", "127.0.0.9", "2302"))
            form.AddFavButton.PerformClick()
            form.AddFavButton.PerformClick()
        End Using
        ' Alpha is selected while Gone's query still runs: Alpha's info is shown.
        form.FavoritesList.Items(1).Selected = True
        ' Deselecting Gone first leaves Alpha as the only selection, which is the case the next
        ' assertion checks.
        form.FavoritesList.Items(1).Selected = False
        form.FavoritesList.Items(0).Selected = True
        Pump(Function() form.FavServerInfo.Items.Count > 0)
        Assert.Equal("Patrol Ops", form.FavServerInfo.Items(0).Text)
        form.btnPlayerList.PerformClick()
        ' The player list opens as the project's default instance, so it is read from My.Forms
        ' rather than from a return value.
        Dim players = ARMA2_Launcher.My.MyProject.Forms.PlayersList_Form
        Assert.Equal({"Ann|7|3", "Bob [Alpha]|12|1", "Joe [Alpha]|0|0"}, Rows(players.PlayerListView))
        Assert.Equal("Player List - Alpha", players.Text)
        ' Emptying the list first shows that the context menu fills it again rather than leaving
        ' the button's rows in place.
        players.PlayerListView.Items.Clear()
        form.GetPlayerListToolStripMenuItem.PerformClick()
        Assert.Equal(3, players.PlayerListView.Items.Count)
        players.Close()
        ' A server that does not answer gives a message.
        form.FavoritesList.Items(0).Selected = False
        form.FavoritesList.Items(1).Selected = True
        Using answers As New Dialogs(DialogResult.OK)
            form.btnPlayerList.PerformClick()
            Assert.Single(answers.Seen)
        End Using
    End Sub
    ''' <summary>
    ''' Column 3 of each grid row holds the server name used by the assertions.
    ''' </summary>
    Private Shared Function Names(browser As Multiplayer_Form) As String()
        Return browser.ServerDataView.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(3).Value)).ToArray()
    End Function

    Private Shared Sub Refresh(browser As Multiplayer_Form)
        browser.RefreshButton.PerformClick()
        Pump(Function() browser.RefreshButton.Enabled)
    End Sub

    ''' <summary>The browser lists both games' servers, filters on Refresh, searches a field, goes back to the top, joins, adds a favourite, shows players, refreshes pings and keeps filter sets.</summary>
    <Fact>
    Public Sub ServerBrowserListsFiltersJoinsAndKeepsFilterSets()
        Dim form = OpenWithAddon()
        form.TabControl1.SelectedTab = form.Favorites
        form.ServerBrowserButton.PerformClick()
        Dim browser = ARMA2_Launcher.My.MyProject.Forms.Multiplayer_Form
        Assert.False(browser.RefreshButton.Enabled)
        ' The button alone may be enabled before the count is written, so the wait also requires
        ' the status text.
        Pump(Function() browser.RefreshButton.Enabled AndAlso browser.StatusLabel1.Text.StartsWith("Server Count"))
        Assert.Equal({"Alpha Coop", "Bravo Lobby", "Charlie Full"}, Names(browser))
        Assert.Equal("Server Count: 3", browser.StatusLabel1.Text)

        ' The item must match exactly, trailing space included. Filters take effect only on
        ' Refresh, which follows.
        browser.CountryCombo.SelectedItem = "UNITED STATES "
        Refresh(browser)
        Assert.Equal({"Bravo Lobby"}, Names(browser))
        browser.CountryCombo.SelectedIndex = 0
        browser.HideFullServersCheck.Checked = True
        Refresh(browser)
        Assert.Equal({"Alpha Coop", "Bravo Lobby"}, Names(browser))

        browser.SearchFieldCombo.SelectedIndex = 3
        browser.SearchBox.Text = "UTES"
        browser.SearchButton.PerformClick()
        Assert.Equal(1, browser.ServerDataView.SelectedRows(0).Index)
        browser.AddToFavoritesToolStripMenuItem.PerformClick()
        Assert.Equal("Bravo Lobby|127.0.0.3|2302|", Rows(form.FavoritesList).Last())
        ' A server without mods of its own: no question, and the join still plays online.
        Raise(browser.ServerDataView, "OnCellDoubleClick", New DataGridViewCellEventArgs(3, 1))
        ' With no server mods there is no -mod part and the addon tree is not locked.
        Assert.Equal(" -connect=127.0.0.3 -port=2302 ", form.TextBox1.Text)
        browser.BackToTopButton.PerformClick()
        Assert.Equal(0, browser.ServerDataView.SelectedRows(0).Index)
        ' With no row selected the search starts at the top.
        browser.ServerDataView.ClearSelection()
        ' From no selection the search finds the same row 1 as from row 0.
        browser.SearchButton.PerformClick()
        Assert.Equal(1, browser.ServerDataView.SelectedRows(0).Index)
        browser.BackToTopButton.PerformClick()

        Using answers As New Dialogs(DialogResult.Yes, DialogResult.OK)
            Raise(browser.ServerDataView, "OnCellDoubleClick", New DataGridViewCellEventArgs(3, 0))
            Assert.Equal(2, answers.Seen.Count)
        End Using
        Assert.Equal("""-mod=@cba"" -connect=127.0.0.2 -port=2302 ", form.TextBox1.Text)
        Assert.Equal("@acre" & vbNewLine, form.ModsMissingLabel.ToolTipText)

        browser.ViewPlayersToolStripMenuItem.PerformClick()
        Dim players = ARMA2_Launcher.My.MyProject.Forms.PlayersList_Form
        Assert.Equal({"Ann|7|3", "Bob [Alpha]|12|1", "Joe [Alpha]|0|0"}, Rows(players.PlayerListView))
        players.Close()

        Using New Dialogs(DialogResult.Yes)
            ' The first click is expected to ask a question, answered Yes, and start pinging; the
            ' button text then offers to stop. The second click stops it.
            browser.RefreshPingButton.PerformClick()
            Assert.Equal("Stop Ping Progress", browser.RefreshPingButton.Text)
            browser.RefreshPingButton.PerformClick()
            Assert.Equal("Refresh Pings Only", browser.RefreshPingButton.Text)
        End Using
        ' A BackgroundWorker cannot be started while still busy, so the stopped run must finish
        ' before the next full run.
        Pump(Function() Not browser.PingWorker.IsBusy)
        Using New Dialogs(DialogResult.Yes)
            browser.RefreshPingButton.PerformClick()
            Pump(Function() Not browser.PingWorker.IsBusy)
        End Using
        ' After a full ping run every row's column 13 holds an Integer.
        Assert.All(browser.ServerDataView.Rows.Cast(Of DataGridViewRow), Sub(r) Assert.IsType(Of Integer)(r.Cells(13).Value))

        browser.NameBox.Text = "alpha"
        ' Index -1 leaves no country selected. This is the state the new filter set stores.
        browser.CountryCombo.SelectedIndex = -1
        Using New Dialogs(Sub(f)
                              CType(f, FilterSet_Dialog).NameBox.Text = "mine"
                              CType(f, FilterSet_Dialog).OK_Button.PerformClick()
                          End Sub)
            browser.AddFiltersetButton.PerformClick()
        End Using
        Dim saved = Path.Combine(form.savepath, "FilterSets", "mine.fsf")
        ' The set is written one value per line, with the name filter first.
        Assert.Equal({"alpha", "0", "-1", "False", "False", "", "", "False", "True", "False", "True", "0"}, File.ReadAllLines(saved))
        browser.FilterSetList.SelectedItem = "mine"
        browser.NameBox.Text = "bravo"
        ' Save writes the current values over the set selected in the list, so the file now holds
        ' "bravo".
        browser.SaveFilterSetButton.PerformClick()
        browser.NameBox.Text = ""
        browser.HideFullServersCheck.Checked = False
        browser.CountryCombo.SelectedIndex = 1
        ' Double-clicking loads the set back over the fields changed just above.
        Raise(browser.FilterSetList, "OnDoubleClick", EventArgs.Empty)
        Assert.Equal("bravo", browser.NameBox.Text)
        Assert.True(browser.HideFullServersCheck.Checked)
        Refresh(browser)
        ' The loaded name filter and the loaded full-server filter leave only Bravo Lobby after a
        ' refresh.
        Assert.Equal({"Bravo Lobby"}, Names(browser))
        browser.FilterSetList.SelectedItem = "mine"
        ' Removing deletes the .fsf file and its list entry, which leaves the list empty.
        browser.RemoveFiltersetButton.PerformClick()
        Assert.False(File.Exists(saved))
        Assert.Empty(browser.FilterSetList.Items)
    End Sub
End Class
