' Lists game servers for two game variants and lets the user filter them, ping them, join them and
' view their players. Two runs of the external gslist tool write server lines to files, a
' background worker turns each line into a DataTable row, and the grid is bound to that table only
' when parsing ends. A second worker pings each row's address and writes the result back on the UI
' thread; the Refresh button stays disabled while either worker could be using the table. Filter
' controls copy their values into GlobalDeclarations, each parsed row goes with its raw fields to
' FilterData.filterserverdata, and filter settings are saved to and loaded from twelve-line files
' under Main_Form.savepath. Grid column indices used throughout must match the order in which the
' table columns are created on load.
Imports System.Xml
Imports System.IO
Imports System.Net.NetworkInformation
Imports System.Collections.ObjectModel
Imports System.diagnostics
Public Class Multiplayer_Form
    ''' <summary>
    ''' Fields of the line being parsed, written only by ParseWorker_DoWork on the worker thread.
    ''' </summary>
    Dim serverparams() As String
    ''' <summary>
    ''' Raw lines from the first gslist run; together with oaservers they form one index range for
    ''' parsing and progress.
    ''' </summary>
    Dim a2servers() As String
    Dim oaservers() As String
    Dim currentline As Integer
    Private Sub MultiplayerForm_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        GC.Collect()
    End Sub
    Private Sub MultiplayerForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FilterData.clearfilters()
        ' Column order fixes indices 0 to 15, which Columns_Setup, the search and the row handlers
        ' use by number: 0 to 2 and 10 hold icons, 8, 9 and 13 hold integers, and the rest hold
        ' text. Each DataType is set by index right after its Add and before any row exists, so
        ' the index must be the one just added.
        ds.Tables.Add("ServerList")
        ds.Tables(0).Columns.Add("Password")
        ds.Tables(0).Columns(0).DataType = GetType(Bitmap)
        ds.Tables(0).Columns.Add("Dedicated")
        ds.Tables(0).Columns(1).DataType = GetType(Bitmap)
        ds.Tables(0).Columns.Add("Platform")
        ds.Tables(0).Columns(2).DataType = GetType(Bitmap)

        ds.Tables(0).Columns.Add("Server Name")
        ds.Tables(0).Columns.Add("Mission")
        ds.Tables(0).Columns.Add("Map")
        ds.Tables(0).Columns.Add("Game Type")
        ds.Tables(0).Columns.Add("Mods")
        ds.Tables(0).Columns.Add("Player Count")
        ds.Tables(0).Columns(8).DataType = GetType(Integer)
        ds.Tables(0).Columns.Add("Max Players")
        ds.Tables(0).Columns(9).DataType = GetType(Integer)
        ds.Tables(0).Columns.Add("Game Status")
        ds.Tables(0).Columns(10).DataType = GetType(Bitmap)
        ds.Tables(0).Columns.Add("IP Address")
        ds.Tables(0).Columns.Add("Port")
        ds.Tables(0).Columns.Add("Ping")
        ds.Tables(0).Columns(13).DataType = GetType(Integer)
        ds.Tables(0).Columns.Add("Version")
        ds.Tables(0).Columns.Add("Country")
        ' Runs on the UI thread and returns only after both tool runs have exited and their output
        ' has been read into a2servers and oaservers.
        Generate_Serverlist()

        ' Progress reports carry the line index itself, so the maximum is the last index: 300 plus
        ' 200 lines gives 499.
        StatusProgressBar.Maximum = a2servers.Length + oaservers.Length - 1
        ' Refresh waits for this parse; ParseWorker_RunWorkerCompleted enables it again.
        RefreshButton.Enabled = False
        ParseWorker.RunWorkerAsync()
    End Sub
    ''' <summary>
    ''' Each gslist.exe run writes one server per line to a file in Main_Form.savepath. The method
    ''' waits for the process to exit so the file is complete, reuses the same Process object with
    ''' new arguments for the second run, reads both files and then deletes them.
    ''' </summary>
    Private Sub Generate_Serverlist()
        Dim A2readout As String
        Dim gslistpath = IO.Path.GetDirectoryName(Application.ExecutablePath)
        A2readout = Main_Form.savepath & "\serverlist.gsl"
        Dim OAreadout As String = Main_Form.savepath & "\oa_serverlist.gsl"
        Dim list As New Process
        list.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        list.StartInfo.FileName = gslistpath & "\External Applications\gslist.exe"
        ' The -X key list fixes the field layout that ParseWorker_DoWork reads. After the address
        ' field, each key gives its name and then its value, so the n-th key's value sits at index
        ' 2n. Hostname, the 2nd key, lands at 4, and country, the 23rd, lands at 46, which makes
        ' 47 fields in a full line.
        list.StartInfo.Arguments = "-n arma2pc -X \gamever\hostname\mapname\gametype\numplayers\numteams\maxplayers\gamemode\timelimit\password\param1\param2\currentVersion\requiredVersion\mod\equalModRequired\gameState\dedicated\platform\language\difficulty\mission\country -o " & ControlChars.Quote & A2readout & ControlChars.Quote
        list.Start()
        ' Spins until gslist exits; the UI thread does nothing else meanwhile.
        Do Until list.HasExited
        Loop
        list.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        list.StartInfo.FileName = gslistpath & "\External Applications\gslist.exe"
        ' Same key list for the second game name, written to its own file so both outputs exist
        ' when they are read.
        list.StartInfo.Arguments = "-n arma2oapc -X \gamever\hostname\mapname\gametype\numplayers\numteams\maxplayers\gamemode\timelimit\password\param1\param2\currentVersion\requiredVersion\mod\equalModRequired\gameState\dedicated\platform\language\difficulty\mission\country -o " & ControlChars.Quote & OAreadout & ControlChars.Quote
        list.Start()
        Do Until list.HasExited
        Loop
        list.Dispose()
        ' If a run left no file, ReadAllLines throws here and the exception goes to the caller.
        a2servers = IO.File.ReadAllLines(A2readout)
        oaservers = IO.File.ReadAllLines(OAreadout)
        ' The lines are already in memory, so a failed delete is ignored.
        Try
            My.Computer.FileSystem.DeleteFile(A2readout)
            My.Computer.FileSystem.DeleteFile(OAreadout)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns the round trip in milliseconds, or 9999 when Send throws or reports 0 ms. A failed
    ''' reply also reports a round trip of 0, so unreachable hosts get 9999 and sort after reachable
    ''' ones in the Ping column. With no As clause the return type is Object.
    ''' </summary>
    Public Shared Function GetPingMs(ByRef hostNameOrAddress As String)
        Dim ping As New System.Net.NetworkInformation.Ping()

        Try
            Dim roundTrip As Integer = CInt(ping.Send(hostNameOrAddress).RoundtripTime)

            If roundTrip = 0 Then
                Return 9999
            End If

            Return roundTrip
        Catch
            Return 9999
        Finally
            ping.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' This follows the same order as the load path. The grid is unbound before the table is
    ''' emptied and stays unbound while the worker refills rows on its thread;
    ''' ParseWorker_RunWorkerCompleted binds it again. Disabling the button first means
    ''' RunWorkerAsync is never called while a parse is running.
    ''' </summary>
    Private Sub RefreshButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshButton.Click
        RefreshButton.Enabled = False
        ServerDataView.DataSource = Nothing
        ServerDataView.Rows.Clear()
        ds.Tables(0).Rows.Clear()
        ' Blocks the form until both gslist runs finish.
        Generate_Serverlist()
        StatusProgressBar.Maximum = a2servers.Length + oaservers.Length - 1
        ParseWorker.RunWorkerAsync()
    End Sub
    ''' <summary>
    ''' Walks both lists as one range. When i is below a2servers.Length it reads the first list;
    ''' otherwise it reads oaservers at i minus that length. With 300 and 200 lines, i = 350 reads
    ''' oaservers(50). Every line, parsed or skipped, reports progress so the bar reaches its
    ''' Maximum.
    ''' </summary>
    Private Sub ParseWorker_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles ParseWorker.DoWork
        For i = 0 To (a2servers.Length + oaservers.Length - 1)
            If i < a2servers.Length Then
                serverparams = a2servers(i).Split("\")
            Else
                serverparams = oaservers(i - a2servers.Length).Split("\")
            End If
            ' Lines with fewer than 47 fields, or with no colon in the address field, add no row
            ' but still count as scanned.
            If serverparams.Length < 47 OrElse serverparams(0).Split(":").Length < 2 Then
                ParseWorker.ReportProgress(i, i + 1 & " Servers Scanned")
                Continue For
            End If
            ' Rows are added from the worker thread, which is why the grid stays unbound until
            ' RunWorkerCompleted.
            Dim serverentry As DataRow = ds.Tables(0).Rows.Add() 'add an empty row to the table for us to fill
            ' The password and dedicated values are compared as numbers. A value of 0 gives the
            ' unlocked or non-dedicated icon, and any other number gives the lock or server icon.
            If serverparams(20) = 0 Then serverentry.Item("Password") = My.Resources.lock_unlock Else serverentry.Item("Password") = My.Resources.lock
            If serverparams(36) = 0 Then serverentry.Item("Dedicated") = My.Resources.computer Else serverentry.Item("Dedicated") = My.Resources.server
            ' Only "win" and "linux" get an icon; any other platform leaves the cell DBNull.
            If serverparams(38) = "win" Then serverentry.Item("Platform") = My.Resources.windows Else If serverparams(38) = "linux" Then serverentry.Item("Platform") = My.Resources.linux
            serverentry.Item("Server Name") = serverparams(4).Trim(" ")
            serverentry.Item("Mission") = serverparams(44)
            serverentry.Item("Map") = serverparams(6)
            serverentry.Item("Game Type") = serverparams(8)
            serverentry.Item("Mods") = serverparams(30)
            ' CInt throws on a non-numeric count. The exception ends DoWork, and
            ' RunWorkerCompleted still binds the rows parsed so far.
            serverentry.Item("Player Count") = CInt(serverparams(10))
            serverentry.Item("Max Players") = CInt(serverparams(14))
            ' Only "openwaiting" and "openplaying" get a status icon; any other state leaves the
            ' cell empty.
            If serverparams(16) = "openwaiting" Then serverentry.Item("Game Status") = My.Resources.clock Else If serverparams(16) = "openplaying" Then serverentry.Item("Game Status") = My.Resources.target
            serverentry.Item("IP Address") = serverparams(0).Split(":")(0)
            serverentry.Item("Port") = serverparams(0).Split(":")(1)
            serverentry.Item("Version") = serverparams(2)
            serverentry.Item("Country") = serverparams(46)

            ' The row is fully filled before it is handed over together with the raw fields.
            FilterData.filterserverdata(serverentry, serverparams)
            ParseWorker.ReportProgress(i, i + 1 & " Servers Scanned")
        Next

    End Sub
    ''' <summary>
    ''' ProgressPercentage carries the raw line index, not a percentage. It stays in range because
    ''' Maximum was set to the last index.
    ''' </summary>
    Private Sub ParseWorker_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles ParseWorker.ProgressChanged
        StatusProgressBar.Value = e.ProgressPercentage
        StatusLabel1.Text = e.UserState
    End Sub
    ''' <summary>
    ''' Holds the single ServerList table; ServerDV is the view the grid is bound to after each
    ''' parse.
    ''' </summary>
    Private ds As New DataSet
    Protected ServerDV As New DataView
    ''' <summary>
    ''' Runs on the UI thread after every parse, including one ended by an exception. It binds the
    ''' view, sizes the columns, reloads filter-set names and re-enables Refresh.
    ''' </summary>
    Private Sub ParseWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles ParseWorker.RunWorkerCompleted
        ServerDV.Table = ds.Tables(0)
        ServerDataView.DataSource = ServerDV
        ' Runs after the DataSource is set because it sizes the grid's columns by index.
        Columns_Setup()
        ServerDataView.Visible = True
        ServerDataView.Refresh()
        ' The list is rebuilt from every file name in the folder with its extension dropped. If
        ' the folder is missing, the list is left as it was.
        If My.Computer.FileSystem.DirectoryExists(Main_Form.savepath & "\FilterSets\") Then
            FilterSetList.Items.Clear()
            Dim filterfiles As ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetFiles(Main_Form.savepath & "\FilterSets\")
            If filterfiles.Count > 0 Then
                For i = 0 To filterfiles.Count - 1
                    FilterSetList.Items.Add(Path.GetFileNameWithoutExtension(filterfiles(i)))
                Next
            End If

        End If
        StatusProgressBar.Value = 0 ' Reset Progress Bar
        ' Counts the grid's rows, that is, the rows shown through ServerDV.
        StatusLabel1.Text = "Server Count: " & ServerDataView.Rows.Count
        RefreshButton.Enabled = True
    End Sub

    ''' <summary>
    ''' One button does both jobs: while PingWorker runs it asks it to stop; otherwise it confirms
    ''' with the user and starts it.
    ''' </summary>
    Private Sub RefreshPingButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshPingButton.Click
        If PingWorker.IsBusy Then
            RefreshPingButton.Text = "Refresh Pings Only"
            PingWorker.CancelAsync()
        Else
            Dim msgresult
            msgresult = MsgBox("Ping is slow and may take several minutes," & vbNewLine & "depending on your list length. Continue?", MsgBoxStyle.YesNo, "Refresh All Pings")
            If msgresult = MsgBoxResult.Yes Then
                RefreshPingButton.Text = "Stop Ping Progress"
                ' Refresh would clear the table under the pinging worker.
                RefreshButton.Enabled = False
                ' As with parsing, progress reports carry the row index, so the maximum is the
                ' last row index.
                StatusProgressBar.Maximum = ds.Tables(0).Rows.Count - 1
                PingWorker.RunWorkerAsync()
            End If

        End If
    End Sub


    ''' <summary>
    ''' Cancellation is checked before each row, so a stop takes effect once the current ping
    ''' returns. Leaving early still raises PingWorker_RunWorkerCompleted, which restores the
    ''' button.
    ''' </summary>
    Private Sub PingWorker_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles PingWorker.DoWork

        If ds.Tables(0).Columns.Count > 0 Then
            For i = 0 To ds.Tables(0).Rows.Count - 1
                If PingWorker.CancellationPending Then
                    Exit Sub
                Else
                    ' Takes the i-th row of the table, whatever the grid's sort order. The ping
                    ' is written on the UI thread, which the grid bound to the table runs on.
                    Dim customrow As System.Data.DataRow = ds.Tables(0).Rows(i)
                    Dim pingms As Integer = GetPingMs(customrow("IP Address"))
                    ' Invoke waits until the UI thread has stored the value, so each ping is
                    ' written before the next one starts.
                    Me.Invoke(New MethodInvoker(Sub() customrow("Ping") = pingms))
                    PingWorker.ReportProgress(i, "Pinging Server " & i + 1 & " of " & ds.Tables(0).Rows.Count)
                End If
            Next
        End If

    End Sub

    Private Sub PingWorker_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles PingWorker.ProgressChanged
        StatusProgressBar.Value = e.ProgressPercentage
        StatusLabel1.Text = e.UserState

    End Sub

    ''' <summary>
    ''' Refresh comes back only if no parse is running, since both workers use the same table.
    ''' </summary>
    Private Sub PingWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles PingWorker.RunWorkerCompleted
        ServerDataView.Refresh()
        StatusProgressBar.Value = 0
        StatusLabel1.Text = "Server Count: " & ServerDataView.Rows.Count
        RefreshPingButton.Text = "Refresh Pings Only"
        RefreshButton.Enabled = Not ParseWorker.IsBusy
    End Sub

    ''' <summary>
    ''' Indices follow the column order created in MultiplayerForm_Load. The three leading icon
    ''' columns are 24 px wide with no header text, and the number columns are centred. Turning
    ''' auto-size off keeps these widths.
    ''' </summary>
    Private Sub Columns_Setup()
        With ServerDataView.Columns(0)
            .HeaderText = Nothing
            .Width = 24
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        With ServerDataView.Columns(1)
            .HeaderText = Nothing
            .Width = 24
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        With ServerDataView.Columns(2)
            .HeaderText = Nothing
            .Width = 24
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        With ServerDataView.Columns(3)
            .Width = 180
        End With
        With ServerDataView.Columns(4)
            .Width = 128
        End With
        With ServerDataView.Columns(5)
            .Width = 72
        End With
        With ServerDataView.Columns(6)
            .Width = 48
        End With
        With ServerDataView.Columns(7)
            .Width = 80
        End With
        With ServerDataView.Columns(8)
            .Width = 40
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        With ServerDataView.Columns(9)
            .Width = 48
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        With ServerDataView.Columns(10)
            .Width = 40
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        With ServerDataView.Columns(11)
            .Width = 88
        End With
        With ServerDataView.Columns(12)
            .Width = 40
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        With ServerDataView.Columns(13)
            .Width = 40
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        With ServerDataView.Columns(14)
            .Width = 64
        End With
        With ServerDataView.Columns(15)
            .Width = 52
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        ServerDataView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        ServerDataView.Refresh()
    End Sub

    Private Sub SearchButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchButton.Click
        ' A search needs rows and search text; VB treats the empty string as equal to Nothing, so
        ' an empty box does nothing. Matching is a case-insensitive substring test over the grid's
        ' current display order.
        If ServerDataView.Rows.Count > 0 And SearchBox.Text <> Nothing Then
            ' With no row selected the search starts at the first row.
            Dim searchstart As Integer = 0
            ' Starting below the selected row lets repeated clicks step from match to match. The
            ' search only runs downward and stops silently at the last row without wrapping.
            If ServerDataView.SelectedRows.Count > 0 Then searchstart = ServerDataView.SelectedRows(0).Index + 1
            ' Combo indices map to grid columns as follows: 1 to 3 (name), 2 to 4 (mission), 3 to
            ' 5 (map), 4 to 6 (game type), 5 to 7 (mods), 6 to 11 (address) and 7 to 14 (version).
            ' Index 0 or no selection searches all text columns.
            Select Case SearchFieldCombo.SelectedIndex
                Case 1 'Server Name
                    For i = searchstart To ServerDataView.Rows.Count - 1
                        Dim searchstring As String = ServerDataView.Item(3, i).Value
                        If searchstring.ToLower.Contains(SearchBox.Text.ToLower) Then
                            ServerDataView.ClearSelection()
                            ServerDataView.Rows(i).Selected = True
                            ' Scrolls so the matched row becomes the first one shown.
                            ServerDataView.FirstDisplayedScrollingRowIndex = ServerDataView.SelectedRows(0).Index
                            Exit Sub
                        End If
                    Next
                Case 2 'Mission
                    For i = searchstart To ServerDataView.Rows.Count - 1
                        Dim searchstring As String = ServerDataView.Item(4, i).Value
                        If searchstring.ToLower.Contains(SearchBox.Text.ToLower) Then
                            ServerDataView.ClearSelection()
                            ServerDataView.Rows(i).Selected = True
                            ServerDataView.FirstDisplayedScrollingRowIndex = ServerDataView.SelectedRows(0).Index
                            Exit Sub
                        End If
                    Next
                Case 3 'Map
                    For i = searchstart To ServerDataView.Rows.Count - 1
                        Dim searchstring As String = ServerDataView.Item(5, i).Value
                        If searchstring.ToLower.Contains(SearchBox.Text.ToLower) Then
                            ServerDataView.ClearSelection()
                            ServerDataView.Rows(i).Selected = True
                            ServerDataView.FirstDisplayedScrollingRowIndex = ServerDataView.SelectedRows(0).Index
                            Exit Sub
                        End If
                    Next
                Case 4 'Game Type
                    For i = searchstart To ServerDataView.Rows.Count - 1
                        Dim searchstring As String = ServerDataView.Item(6, i).Value
                        If searchstring.ToLower.Contains(SearchBox.Text.ToLower) Then
                            ServerDataView.ClearSelection()
                            ServerDataView.Rows(i).Selected = True
                            ServerDataView.FirstDisplayedScrollingRowIndex = ServerDataView.SelectedRows(0).Index
                            Exit Sub
                        End If
                    Next
                Case 5 'Mods
                    For i = searchstart To ServerDataView.Rows.Count - 1
                        Dim searchstring As String = ServerDataView.Item(7, i).Value
                        If searchstring.ToLower.Contains(SearchBox.Text.ToLower) Then
                            ServerDataView.ClearSelection()
                            ServerDataView.Rows(i).Selected = True
                            ServerDataView.FirstDisplayedScrollingRowIndex = ServerDataView.SelectedRows(0).Index
                            Exit Sub
                        End If
                    Next
                Case 6 'Ip Address
                    For i = searchstart To ServerDataView.Rows.Count - 1
                        Dim searchstring As String = ServerDataView.Item(11, i).Value
                        If searchstring.ToLower.Contains(SearchBox.Text.ToLower) Then
                            ServerDataView.ClearSelection()
                            ServerDataView.Rows(i).Selected = True
                            ServerDataView.FirstDisplayedScrollingRowIndex = ServerDataView.SelectedRows(0).Index
                            Exit Sub
                        End If
                    Next
                Case 7 'Version
                    For i = searchstart To ServerDataView.Rows.Count - 1
                        Dim searchstring As String = ServerDataView.Item(14, i).Value
                        If searchstring.ToLower.Contains(SearchBox.Text.ToLower) Then
                            ServerDataView.ClearSelection()
                            ServerDataView.Rows(i).Selected = True
                            ServerDataView.FirstDisplayedScrollingRowIndex = ServerDataView.SelectedRows(0).Index
                            Exit Sub
                        End If
                    Next
                Case Else 'Search All fields
                    For i = searchstart To ServerDataView.Rows.Count - 1
                        ' Skipping 8, 9, 10, 12 and 13 leaves columns 3, 4, 5, 6, 7, 11 and 14;
                        ' Country at 15 lies outside the range. A row is selected at its first
                        ' matching column.
                        For j = 3 To 14 'Search the text fields only
                            If j = 8 Or j = 9 Or j = 10 Or j = 12 Or j = 13 Then

                            Else
                                Dim searchstring As String = ServerDataView.Item(j, i).Value
                                If searchstring.ToLower.Contains(SearchBox.Text.ToLower) Then
                                    ServerDataView.ClearSelection()
                                    ServerDataView.Rows(i).Selected = True
                                    ServerDataView.FirstDisplayedScrollingRowIndex = ServerDataView.SelectedRows(0).Index
                                    Exit Sub
                                End If
                            End If
                        Next
                    Next
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Like the other filter handlers, this only stores the control's value in GlobalDeclarations
    ''' and leaves the grid as it is. Loading a filter set sets the controls, so it also passes
    ''' through these handlers.
    ''' </summary>
    Private Sub PublicOnlyCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PublicOnlyCheck.CheckedChanged
        GlobalDeclarations.f_publicserver = PublicOnlyCheck.Checked
    End Sub

    Private Sub DediOnlyCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DediOnlyCheck.CheckedChanged
        GlobalDeclarations.f_dediserver = DediOnlyCheck.Checked
    End Sub

    Private Sub PlatformCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlatformCombo.SelectedIndexChanged
        ' "win" and "linux" are the same strings the parser compares against the platform field.
        Select Case PlatformCombo.SelectedIndex
            Case 1
                GlobalDeclarations.f_platform = "win"
            Case 2
                GlobalDeclarations.f_platform = "linux"
            Case Else
                GlobalDeclarations.f_platform = "Any Platform"
        End Select

    End Sub

    Private Sub CountryCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CountryCombo.SelectedIndexChanged
        ' countryabbr.txt is read again on every change, and its line order must match the combo's
        ' item order.
        Dim countryabbrs() As String = IO.File.ReadAllLines(IO.Path.GetDirectoryName(Application.ExecutablePath) & "\countryabbr.txt")
        ' No selection (-1) counts as the first entry, "Any Country".
        GlobalDeclarations.f_country = countryabbrs(Math.Max(CountryCombo.SelectedIndex, 0))
    End Sub

    Private Sub HideFullServersCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HideFullServersCheck.CheckedChanged
        GlobalDeclarations.f_fullservers = HideFullServersCheck.Checked
    End Sub

    Private Sub HideEmptyServersCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HideEmptyServersCheck.CheckedChanged
        GlobalDeclarations.f_emptyservers = HideEmptyServersCheck.Checked
    End Sub

    Private Sub HideWaitingCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HideWaitingCheck.CheckedChanged
        GlobalDeclarations.f_waiting = HideWaitingCheck.Checked
    End Sub

    ''' <summary>
    ''' Scrolls back to the first row in the current sort order.
    ''' </summary>
    Private Sub BackToTopButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackToTopButton.Click
        ServerDataView.Rows(0).Selected = True
        ServerDataView.FirstDisplayedScrollingRowIndex = 0
    End Sub

    ''' <summary>
    ''' Works on the first selected row rather than the clicked cell's row in e. Main_Form's mod
    ''' indicators are reset first, so a server without mods leaves none shown.
    ''' </summary>
    Private Sub ServerDataView_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles ServerDataView.CellDoubleClick
        Main_Form.ServerModsClearButton.Visible = False
        Main_Form.ModsMissingLabel.Visible = False
        Main_Form.ModsMissingLabel.ToolTipText = Nothing
        If ServerDataView.SelectedRows.Count > 0 Then
            ' A Mods value without ";", including a single mod name, skips the mod prompt; only
            ' the address and port are taken.
            If ServerDataView.Item(7, ServerDataView.SelectedRows(0).Index).Value.ToString.Contains(";") Then
                GlobalDeclarations.servermods = ServerDataView.Item(7, ServerDataView.SelectedRows(0).Index).Value.ToString.Split(";")
                If MsgBox("Activate Server Mods?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    For i = 0 To GlobalDeclarations.servermods.Length - 1
                        ' "ca" and "beta" are skipped case-insensitively. Other names are looked
                        ' up as keys in Main_Form.AddonsList with "/" turned into "\" and
                        ' lowercased, so "@Mod/Sub" becomes "@mod\sub". Each missing name gets a
                        ' message and a line in the missing-mods tooltip.
                        If Not GlobalDeclarations.servermods(i).ToLower = "ca" And Not GlobalDeclarations.servermods(i).ToLower = "beta" Then
                            If Not Main_Form.AddonsList.Items.ContainsKey(GlobalDeclarations.servermods(i).Replace("/", "\").ToLower) Then
                                MsgBox(GlobalDeclarations.servermods(i) & " Not Found")
                                Main_Form.ModsMissingLabel.ToolTipText += GlobalDeclarations.servermods(i) & vbNewLine
                                Main_Form.ModsMissingLabel.Visible = True
                            End If
                        End If
                    Next
                    GlobalDeclarations.usingservermods = True
                    Main_Form.ServerModsClearButton.Visible = True
                    ' The first addon group node's check state is saved before the node is forced
                    ' on and the tree disabled. Update_ParameterString is called here only when
                    ' that node was already checked.
                    GlobalDeclarations.addonscheckstatus = Main_Form.AddonGroupTree.Nodes(0).Checked
                    Main_Form.AddonGroupTree.Nodes(0).Checked = True
                    Main_Form.AddonGroupTree.Enabled = False
                    If GlobalDeclarations.addonscheckstatus Then
                        Main_Form.Update_ParameterString()
                    End If
                End If
            End If

            ' Address and port come from columns 11 and 12 of the selected row.
            Main_Form.IPBox.Text = ServerDataView.Item(11, ServerDataView.SelectedRows(0).Index).Value
            Main_Form.PortBox.Text = ServerDataView.Item(12, ServerDataView.SelectedRows(0).Index).Value
            Main_Form.OnlineCheck.Checked = True

        End If
    End Sub

    Private Sub ServerDataView_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ServerDataView.Sorted
        ServerDataView.Refresh()
    End Sub

    Private Sub MissionBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MissionBox.TextChanged
        GlobalDeclarations.f_mission = MissionBox.Text
    End Sub

    Private Sub MapBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MapBox.TextChanged
        GlobalDeclarations.f_map = MapBox.Text
    End Sub

    Private Sub ModsBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModsBox.TextChanged
        GlobalDeclarations.f_mods = ModsBox.Text
    End Sub

    ''' <summary>
    ''' The two radio handlers keep each other opposite. Checking Greater sets Less to False; Less's
    ''' handler then sets Greater to True, which is unchanged and raises no event, and f_lessthan
    ''' ends up False.
    ''' </summary>
    Private Sub LessThanRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LessThanRadioButton.CheckedChanged
        GreaterThanRadioButton.Checked = Not LessThanRadioButton.Checked
        GlobalDeclarations.f_lessthan = LessThanRadioButton.Checked
    End Sub

    Private Sub GreaterThanRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GreaterThanRadioButton.CheckedChanged
        LessThanRadioButton.Checked = Not GreaterThanRadioButton.Checked
        GlobalDeclarations.f_lessthan = LessThanRadioButton.Checked
    End Sub

    Private Sub PlayerCountNumeric_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlayerCountNumeric.ValueChanged
        ' The numeric control holds a Decimal, stored as Int32.
        GlobalDeclarations.f_playercount = Convert.ToInt32(PlayerCountNumeric.Value)
    End Sub

    Private Sub AddToFavoritesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddToFavoritesToolStripMenuItem.Click
        ' A favourite holds the server name, address, port and an empty fourth sub-item; Main_Form
        ' then saves the list.
        Dim item As ListViewItem = Main_Form.FavoritesList.Items.Add(ServerDataView.Item(3, ServerDataView.SelectedRows(0).Index).Value)
        item.SubItems.Add(ServerDataView.Item(11, ServerDataView.SelectedRows(0).Index).Value)
        item.SubItems.Add(ServerDataView.Item(12, ServerDataView.SelectedRows(0).Index).Value)
        item.SubItems.Add("")

        Main_Form.savefavoriteservers()

    End Sub

    Private Sub NameBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NameBox.TextChanged
        GlobalDeclarations.f_servername = NameBox.Text
    End Sub

    Private Sub ViewPlayersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewPlayersToolStripMenuItem.Click
        ' DownloadFile with only a source and a target does not overwrite an existing file, so any
        ' previous list is deleted first.
        If My.Computer.FileSystem.FileExists(Main_Form.savepath & "\playerslist.xml") Then
            My.Computer.FileSystem.DeleteFile(Main_Form.savepath & "\playerslist.xml")
        End If
        ' A server that cannot be reached, or answers with bad data, gives a message instead of a list.
        Try
            ' Queries the service for the selected row's address:port; any download, XML or
            ' parsing error lands in the Catch.
            My.Computer.Network.DownloadFile("http://xmllive.hlsw.org:25000/xml/serverquery/ARMA2/" & ServerDataView.Item(11, ServerDataView.SelectedRows(0).Index).Value & ":" & ServerDataView.Item(12, ServerDataView.SelectedRows(0).Index).Value, Main_Form.savepath & "\playerslist.xml")

            Dim playerxml As XmlDocument = New XmlDocument()
            ' With no resolver, loading does not fetch external resources such as a DTD.
            playerxml.XmlResolver = Nothing
            playerxml.Load(Main_Form.savepath & "\playerslist.xml")
            Dim playernodes As XmlNodeList = playerxml.SelectNodes("/hlsw/serverstatus/players/player")
            Dim playerentry As XmlNode
            Dim playerclan As String
            Dim playername, playerdeaths, playerkills As String
            PlayersList_Form.PlayerListView.Items.Clear()
            playerclan = Nothing
            ' The name is the first child, deaths the second-to-last and kills the last. With four
            ' children, child 1 is the clan: name 0, clan 1, deaths 2, kills 3. With three
            ' children there is no clan: name 0, deaths 1, kills 2.
            For Each playerentry In playernodes
                playername = playerentry.ChildNodes.Item(0).InnerText
                If playerentry.ChildNodes.Count = 4 Then
                    playerclan = playerentry.ChildNodes.Item(playerentry.ChildNodes.Count - 3).InnerText
                Else
                    playerclan = Nothing
                End If
                playerdeaths = playerentry.ChildNodes.Item(playerentry.ChildNodes.Count - 2).InnerText
                playerkills = playerentry.ChildNodes.Item(playerentry.ChildNodes.Count - 1).InnerText
                ' Entries with an empty name are left out of the list.
                If Not playername = Nothing Then
                    Dim addplayer As ListViewItem
                    If Not playerclan = Nothing Then
                        addplayer = PlayersList_Form.PlayerListView.Items.Add(playername & " [" & playerclan & "]")
                    Else
                        addplayer = PlayersList_Form.PlayerListView.Items.Add(playername)
                    End If
                    ' Sub-items are added kills first, then deaths.
                    addplayer.SubItems.Add(playerkills)
                    addplayer.SubItems.Add(playerdeaths)
                End If
            Next

            PlayersList_Form.Text = "Player List - " & ServerDataView.Item(3, ServerDataView.SelectedRows(0).Index).Value
            PlayersList_Form.Show()
        Catch ex As Exception
            MsgBox("Server Not Available")
        End Try
    End Sub

    ''' <summary>
    ''' A name already in the list is rejected before any file is written.
    ''' </summary>
    Private Sub AddFiltersetButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddFiltersetButton.Click
        If FilterSet_Dialog.ShowDialog = DialogResult.OK Then
            If FilterSetList.Items.Contains(FilterSet_Dialog.FiltersetName) Then
                MsgBox("Name already exists in the list")
            Else
                FilterSetList.Items.Add(FilterSet_Dialog.FiltersetName)
                If Not My.Computer.FileSystem.DirectoryExists(Main_Form.savepath & "\FilterSets\") Then My.Computer.FileSystem.CreateDirectory(Main_Form.savepath & "\FilterSets\")
                ' The first write, with append False, creates or empties the file, and each later
                ' call appends one line. The twelve lines are: name, platform index, country
                ' index, public, dedicated, mission, map, hide waiting, hide full, hide empty,
                ' less-than and player count. Booleans are written as "True" or "False".
                My.Computer.FileSystem.WriteAllText(Main_Form.savepath & "\FilterSets\" & FilterSet_Dialog.FiltersetName & ".fsf", Nothing, False)
                My.Computer.FileSystem.WriteAllText(Main_Form.savepath & "\FilterSets\" & FilterSet_Dialog.FiltersetName & ".fsf", NameBox.Text & vbNewLine, True)
                My.Computer.FileSystem.WriteAllText(Main_Form.savepath & "\FilterSets\" & FilterSet_Dialog.FiltersetName & ".fsf", PlatformCombo.SelectedIndex & vbNewLine, True)
                My.Computer.FileSystem.WriteAllText(Main_Form.savepath & "\FilterSets\" & FilterSet_Dialog.FiltersetName & ".fsf", CountryCombo.SelectedIndex & vbNewLine, True)
                My.Computer.FileSystem.WriteAllText(Main_Form.savepath & "\FilterSets\" & FilterSet_Dialog.FiltersetName & ".fsf", PublicOnlyCheck.Checked & vbNewLine, True)
                My.Computer.FileSystem.WriteAllText(Main_Form.savepath & "\FilterSets\" & FilterSet_Dialog.FiltersetName & ".fsf", DediOnlyCheck.Checked & vbNewLine, True)
                My.Computer.FileSystem.WriteAllText(Main_Form.savepath & "\FilterSets\" & FilterSet_Dialog.FiltersetName & ".fsf", MissionBox.Text & vbNewLine, True)
                My.Computer.FileSystem.WriteAllText(Main_Form.savepath & "\FilterSets\" & FilterSet_Dialog.FiltersetName & ".fsf", MapBox.Text & vbNewLine, True)
                My.Computer.FileSystem.WriteAllText(Main_Form.savepath & "\FilterSets\" & FilterSet_Dialog.FiltersetName & ".fsf", HideWaitingCheck.Checked & vbNewLine, True)
                My.Computer.FileSystem.WriteAllText(Main_Form.savepath & "\FilterSets\" & FilterSet_Dialog.FiltersetName & ".fsf", HideFullServersCheck.Checked & vbNewLine, True)
                My.Computer.FileSystem.WriteAllText(Main_Form.savepath & "\FilterSets\" & FilterSet_Dialog.FiltersetName & ".fsf", HideEmptyServersCheck.Checked & vbNewLine, True)
                My.Computer.FileSystem.WriteAllText(Main_Form.savepath & "\FilterSets\" & FilterSet_Dialog.FiltersetName & ".fsf", LessThanRadioButton.Checked & vbNewLine, True)
                My.Computer.FileSystem.WriteAllText(Main_Form.savepath & "\FilterSets\" & FilterSet_Dialog.FiltersetName & ".fsf", PlayerCountNumeric.Value & vbNewLine, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected set's file if it exists, then removes the entry from the list either
    ''' way.
    ''' </summary>
    Private Sub RemoveFiltersetButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveFiltersetButton.Click
        If FilterSetList.SelectedItems.Count > 0 Then
            If My.Computer.FileSystem.FileExists(Main_Form.savepath & "\FilterSets\" & FilterSetList.SelectedItem & ".fsf") Then
                My.Computer.FileSystem.DeleteFile(Main_Form.savepath & "\FilterSets\" & FilterSetList.SelectedItem & ".fsf")
            End If
            FilterSetList.Items.RemoveAt(FilterSetList.SelectedIndex)
        Else
            MsgBox("No filterset selected.")
        End If
    End Sub

    Private Sub FilterSetList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles FilterSetList.DoubleClick
        If FilterSetList.SelectedItems.Count > 0 Then
            ' Reads the twelve lines by position, so a shorter file throws. Empty index lines
            ' leave the combos unchanged, and "True"/"False" text converts back to Boolean. Each
            ' control change raises its handler, which updates GlobalDeclarations.
            Dim loadfilterset() As String = IO.File.ReadAllLines(Main_Form.savepath & "\FilterSets\" & FilterSetList.SelectedItem & ".fsf")
            NameBox.Text = loadfilterset(0)
            If Not loadfilterset(1) = Nothing Then PlatformCombo.SelectedIndex = loadfilterset(1)
            If Not loadfilterset(2) = Nothing Then CountryCombo.SelectedIndex = loadfilterset(2)
            PublicOnlyCheck.Checked = loadfilterset(3)
            DediOnlyCheck.Checked = loadfilterset(4)
            MissionBox.Text = loadfilterset(5)
            MapBox.Text = loadfilterset(6)
            HideWaitingCheck.Checked = loadfilterset(7)
            HideFullServersCheck.Checked = loadfilterset(8)
            HideEmptyServersCheck.Checked = loadfilterset(9)
            LessThanRadioButton.Checked = loadfilterset(10)
            ' Sets the partner radio directly so the pair matches the loaded value.
            GreaterThanRadioButton.Checked = Not LessThanRadioButton.Checked
            PlayerCountNumeric.Value = CInt(loadfilterset(11))
        End If

    End Sub

    ''' <summary>
    ''' Overwrites the selected set with the current control values in the same twelve-line layout
    ''' that FilterSetList_DoubleClick reads, recreating the folder if it is missing.
    ''' </summary>
    Private Sub SaveFilterSetButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveFilterSetButton.Click
        If FilterSetList.SelectedItems.Count > 0 Then
            If Not My.Computer.FileSystem.DirectoryExists(Main_Form.savepath & "\FilterSets\") Then My.Computer.FileSystem.CreateDirectory(Main_Form.savepath & "\FilterSets\")
            My.Computer.FileSystem.WriteAllText(Main_Form.savepath & "\FilterSets\" & FilterSetList.SelectedItem & ".fsf", Nothing, False)
            My.Computer.FileSystem.WriteAllText(Main_Form.savepath & "\FilterSets\" & FilterSetList.SelectedItem & ".fsf", NameBox.Text & vbNewLine, True)
            My.Computer.FileSystem.WriteAllText(Main_Form.savepath & "\FilterSets\" & FilterSetList.SelectedItem & ".fsf", PlatformCombo.SelectedIndex & vbNewLine, True)
            My.Computer.FileSystem.WriteAllText(Main_Form.savepath & "\FilterSets\" & FilterSetList.SelectedItem & ".fsf", CountryCombo.SelectedIndex & vbNewLine, True)
            My.Computer.FileSystem.WriteAllText(Main_Form.savepath & "\FilterSets\" & FilterSetList.SelectedItem & ".fsf", PublicOnlyCheck.Checked & vbNewLine, True)
            My.Computer.FileSystem.WriteAllText(Main_Form.savepath & "\FilterSets\" & FilterSetList.SelectedItem & ".fsf", DediOnlyCheck.Checked & vbNewLine, True)
            My.Computer.FileSystem.WriteAllText(Main_Form.savepath & "\FilterSets\" & FilterSetList.SelectedItem & ".fsf", MissionBox.Text & vbNewLine, True)
            My.Computer.FileSystem.WriteAllText(Main_Form.savepath & "\FilterSets\" & FilterSetList.SelectedItem & ".fsf", MapBox.Text & vbNewLine, True)
            My.Computer.FileSystem.WriteAllText(Main_Form.savepath & "\FilterSets\" & FilterSetList.SelectedItem & ".fsf", HideWaitingCheck.Checked & vbNewLine, True)
            My.Computer.FileSystem.WriteAllText(Main_Form.savepath & "\FilterSets\" & FilterSetList.SelectedItem & ".fsf", HideFullServersCheck.Checked & vbNewLine, True)
            My.Computer.FileSystem.WriteAllText(Main_Form.savepath & "\FilterSets\" & FilterSetList.SelectedItem & ".fsf", HideEmptyServersCheck.Checked & vbNewLine, True)
            My.Computer.FileSystem.WriteAllText(Main_Form.savepath & "\FilterSets\" & FilterSetList.SelectedItem & ".fsf", LessThanRadioButton.Checked & vbNewLine, True)
            My.Computer.FileSystem.WriteAllText(Main_Form.savepath & "\FilterSets\" & FilterSetList.SelectedItem & ".fsf", PlayerCountNumeric.Value & vbNewLine, True)
        Else
            MsgBox("No filterset selected.")
        End If
    End Sub
End Class
