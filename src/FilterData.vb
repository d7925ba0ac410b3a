''' <summary>
''' Module FilterData drops a server's grid row when its fields fail any active filter. The filter
''' settings are the shared f_ fields in GlobalDeclarations, and clearfilters sets them back to
''' their "no filter" values. filterserverdata tests the filters in a fixed order on the positional
''' serverparameters array. At the first test that fails it deletes the row and exits, so a row is
''' deleted at most once and later tests never see it.
''' </summary>
Module FilterData
    Sub clearfilters()
        ' Nothing strings and False flags switch their filters off, and Nothing sets the integer
        ' f_playercount to 0, which also disables the count filter.
        f_servername = Nothing
        f_publicserver = False
        f_dediserver = False
        f_platform = "Any Platform"
        f_country = "Any Country"
        f_fullservers = False
        f_emptyservers = False
        f_waiting = False
        f_mission = Nothing
        f_map = Nothing
        f_mods = Nothing
        f_playercount = Nothing
        f_lessthan = True
    End Sub

    Sub filterserverdata(ByVal datarow, ByVal serverparameters)
        ' This reads as (f_servername = Nothing) = False, and in VB an empty string also equals
        ' Nothing, so an empty search box applies no filter.
        If f_servername = Nothing = False Then 'Filter for Servername
            If serverparameters(4).ToString.ToLower.Contains(f_servername.ToLower) = False Then
                datarow.delete()
                Exit Sub
            End If
        End If

        If f_publicserver Then 'Filter for Public Servers
            If serverparameters(20) <> 0 Then
                datarow.Delete()
                Exit Sub
            End If
        End If

        If f_dediserver Then 'Filter for Dedicated Servers
            If serverparameters(36) = 0 Then
                datarow.Delete()
                Exit Sub
            End If
        End If

        If f_platform <> "Any Platform" Then 'Filter for Platform
            ' Only f_platform is lowercased, so the server's value must already be lowercase to
            ' match.
            If serverparameters(38) <> f_platform.ToLower Then
                datarow.Delete()
                Exit Sub
            End If
        End If

        If f_country <> "Any Country" Then 'Filter for Country
            ' This is an exact, case-sensitive match, unlike the substring filters below.
            If serverparameters(46) <> f_country Then
                datarow.Delete()
                Exit Sub
            End If
        End If

        If f_emptyservers = True Then 'Filter for Empty Servers
            If CInt(serverparameters(10)) = 0 Then
                datarow.Delete()
                Exit Sub
            End If
        End If

        If f_fullservers = True Then 'Filter for Full Servers
            ' A server is treated as full when field 10 equals field 14.
            If serverparameters(10) = serverparameters(14) Then
                datarow.delete()
                Exit Sub
            End If
        End If

        If f_waiting Then
            If serverparameters(16) = "openwaiting" Then 'filter for waiting
                datarow.delete()
                Exit Sub
            End If
        End If

        If f_mission <> Nothing Then 'filter for mission
            If serverparameters(44).ToString.ToLower.Contains(f_mission.ToLower) = False Then
                datarow.delete()
                Exit Sub
            End If
        End If

        If f_map <> Nothing Then 'filter for map
            If serverparameters(6).ToString.ToLower.Contains(f_map.ToLower) = False Then
                datarow.delete()
                Exit Sub
            End If
        End If

        If f_mods <> Nothing Then 'filter for mods
            If serverparameters(30).ToString.ToLower.Contains(f_mods.ToLower) = False Then
                datarow.delete()
                Exit Sub
            End If
        End If

        ' Both comparisons are strict. With f_playercount = 5, a server with exactly 5 players is
        ' deleted in either mode.
        If f_playercount > 0 Then
            If f_lessthan Then
                If CInt(serverparameters(10)) >= f_playercount Then
                    datarow.delete()
                    Exit Sub
                End If
            Else
                If CInt(serverparameters(10)) <= f_playercount Then
                    datarow.delete()
                    Exit Sub
                End If
            End If
        End If
    End Sub
End Module
