Imports ARMA2_Launcher

''' <summary>The browser's filter rules (FilterData), each on one server's fields as the list tool gives them.</summary>
Public Class FilterDataTests
    ''' <summary>
    ''' Builds one server's fields (indices 0 to 46), optionally overwrites one, clears every filter
    ''' and applies the filter under test. It then runs filterserverdata on a row newly added to a
    ''' table; the server counts as kept when the row is still attached afterwards.
    ''' </summary>
    Private Shared Function Kept(setFilter As Action, Optional field As Integer = -1, Optional value As String = Nothing) As Boolean
        Dim params(46) As String
        ' Base server: 3 of 10 players, status openplaying, field 20 "0" (no password), field 36
        ' "1" (dedicated), platform win, country DE. The rest stay Nothing.
        params(4) = "Alpha Coop" : params(6) = "Chernarus" : params(10) = "3" : params(14) = "10" : params(16) = "openplaying"
        params(20) = "0" : params(30) = "ca;@CBA" : params(36) = "1" : params(38) = "win" : params(44) = "Patrol Ops" : params(46) = "DE"
        If field >= 0 Then params(field) = value
        ' Clearing first means a filter set by an earlier call never carries over into this one.
        FilterData.clearfilters()
        setFilter()
        Dim table As New Data.DataTable
        Dim row = table.Rows.Add()
        FilterData.filterserverdata(row, params)
        Return row.RowState <> Data.DataRowState.Detached
    End Function

    <Fact>
    Public Sub TextFiltersKeepServersWhoseFieldHoldsTheTextInAnyCase()
        ' Text filters match a substring in any case, and an empty filter keeps every server.
        Assert.True(Kept(Sub() GlobalDeclarations.f_servername = "COOP"))
        Assert.False(Kept(Sub() GlobalDeclarations.f_servername = "bravo"))
        Assert.True(Kept(Sub() GlobalDeclarations.f_servername = ""))
        Assert.True(Kept(Sub() GlobalDeclarations.f_mission = "patrol"))
        Assert.False(Kept(Sub() GlobalDeclarations.f_mission = "domination"))
        Assert.True(Kept(Sub() GlobalDeclarations.f_map = "cherna"))
        Assert.False(Kept(Sub() GlobalDeclarations.f_map = "utes"))
        Assert.True(Kept(Sub() GlobalDeclarations.f_mods = "@cba"))
        Assert.False(Kept(Sub() GlobalDeclarations.f_mods = "@acre"))
    End Sub

    <Fact>
    Public Sub FlagFiltersDropPasswordedListenEmptyFullAndWaitingServers()
        Assert.True(Kept(Sub() GlobalDeclarations.f_publicserver = True))
        ' Each flag drops a server only when its field has the matching value. For example, 0
        ' players fails the empty filter and 10 of 10 fails the full filter.
        Assert.False(Kept(Sub() GlobalDeclarations.f_publicserver = True, 20, "1"))
        Assert.False(Kept(Sub() GlobalDeclarations.f_dediserver = True, 36, "0"))
        Assert.True(Kept(Sub() GlobalDeclarations.f_emptyservers = True))
        Assert.False(Kept(Sub() GlobalDeclarations.f_emptyservers = True, 10, "0"))
        Assert.False(Kept(Sub() GlobalDeclarations.f_fullservers = True, 10, "10"))
        Assert.False(Kept(Sub() GlobalDeclarations.f_waiting = True, 16, "openwaiting"))
        Assert.True(Kept(Sub() GlobalDeclarations.f_waiting = True))
    End Sub

    <Fact>
    Public Sub PlatformAndCountryFiltersAndTheirAnyValues()
        Assert.True(Kept(Sub() GlobalDeclarations.f_platform = "win"))
        Assert.False(Kept(Sub() GlobalDeclarations.f_platform = "linux"))
        ' The Any values keep a server whatever its platform or country.
        Assert.True(Kept(Sub() GlobalDeclarations.f_platform = "Any Platform", 38, "linux"))
        Assert.True(Kept(Sub() GlobalDeclarations.f_country = "DE"))
        Assert.False(Kept(Sub() GlobalDeclarations.f_country = "US"))
        Assert.True(Kept(Sub() GlobalDeclarations.f_country = "Any Country", 46, "US"))
    End Sub

    <Fact>
    Public Sub PlayerCountBoundKeepsFewerOrMoreAndDropsTheBoundItself()
        ' After clearfilters, the bound keeps counts below it: 3 players passes a bound of 4 and
        ' fails 3. With f_lessthan False it keeps counts above: 3 passes 2 and fails 3.
        Assert.True(Kept(Sub() GlobalDeclarations.f_playercount = 4))
        Assert.False(Kept(Sub() GlobalDeclarations.f_playercount = 3))
        Assert.True(Kept(Sub()
                             GlobalDeclarations.f_playercount = 2
                             GlobalDeclarations.f_lessthan = False
                         End Sub))
        Assert.False(Kept(Sub()
                              GlobalDeclarations.f_playercount = 3
                              GlobalDeclarations.f_lessthan = False
                          End Sub))
        ' A bound of 0 keeps even 99 players.
        Assert.True(Kept(Sub() GlobalDeclarations.f_playercount = 0, 10, "99"))
    End Sub
End Class
