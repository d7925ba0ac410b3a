Imports System.IO
Imports System.Xml
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Variables"
#End Region

#Region "Controls"
#End Region

#Region "Player List Tab"
  
    ''' <summary>
    ''' Downloads the status of the server selected in the favorites list from a web query service
    ''' and fills the player list window with one row per named player, in the columns name, ping
    ''' and score.
    ''' </summary>
    Private Sub GetPlayerListToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GetPlayerListToolStripMenuItem.Click
        Dim player As XmlNode
        Dim listofplayers As XmlNodeList
        Dim xml_playerslist As XmlDocument
        Dim score As String
        Dim ping As String
        Dim id As String
        Dim lvi As ListViewItem
        Dim curplayer As String
        Dim modelpath As String
        ' DownloadFile below is called without its overwrite flag, so it would throw if an earlier
        ' list were still on disk; deleting first lets each query start fresh.
        If My.Computer.FileSystem.FileExists(savepath & "\playerslist.xml") Then
            My.Computer.FileSystem.DeleteFile(savepath & "\playerslist.xml")
        End If
        If FavoritesList.SelectedItems.Count > 0 Then
            ' A server that cannot be reached, or answers with bad data, gives a message instead of a list.
            Try
                ' The query address ends in the selected row's second and third columns, read as
                ' host and port, so "host" and "2302" give ".../host:2302".
                My.Computer.Network.DownloadFile("http://xmllive.hlsw.org:25000/xml/serverquery/ARMA2/" & FavoritesList.SelectedItems.Item(0).SubItems.Item(1).Text & ":" & FavoritesList.SelectedItems.Item(0).SubItems.Item(2).Text, savepath & "\playerslist.xml")
                xml_playerslist = New XmlDocument
                xml_playerslist.Load(savepath & "\playerslist.xml")
                listofplayers = xml_playerslist.SelectNodes("/hlsw/serverstatus/players/player")
                ' Rows from any earlier query are cleared so the window only shows the current
                ' server.
                PlayersList_Form.PlayerListView.Items.Clear()
                For Each player In listofplayers
                    modelpath = Nothing '// clean old values
                    curplayer = player.ChildNodes.Item(0).InnerText
                    ' The first child node is the name and the last two are score then ping; only
                    ' a four-child player has an extra node at index 1, shown in brackets. With
                    ' four children, indexes 0 to 3 are name, extra, score, ping; with three they
                    ' are name, score, ping.
                    If player.ChildNodes.Count = 4 Then
                        modelpath = player.ChildNodes.Item(player.ChildNodes.Count - 3).InnerText
                    End If
                    score = player.ChildNodes.Item(player.ChildNodes.Count - 2).InnerText
                    ping = player.ChildNodes.Item(player.ChildNodes.Count - 1).InnerText
                    ' A string compared to Nothing in VB is equal when empty, so players with a
                    ' blank name are skipped.
                    If Not curplayer = Nothing Then '//Don't list blank spots
                        If Not modelpath = Nothing Then
                            lvi = PlayersList_Form.PlayerListView.Items.Add((curplayer) & " [" & modelpath & "]")
                        Else
                            lvi = PlayersList_Form.PlayerListView.Items.Add((curplayer))
                        End If
                        ' Ping is added before score, so column order is name, ping, score even
                        ' though the XML holds score first.
                        lvi.SubItems.Add(ping)
                        lvi.SubItems.Add(score)
                    End If
                Next
                ' The window title uses the first column of the selected favorite row.
                PlayersList_Form.Text = "Player List - " & FavoritesList.SelectedItems.Item(0).Text
                PlayersList_Form.Show()
            Catch ex As Exception
                MsgBox("Server Not Available")
            End Try
        Else
            MsgBox("No server selected.")
        End If
    End Sub
#End Region

#Region "Ventrilo / Teamspeak"
    ''' <summary>
    ''' The settings are saved even when the file dialog is cancelled, which just stores the
    ''' unchanged path.
    ''' </summary>
    Private Sub VentPathButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VentPathButton.Click
        If AddAppDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            VentPathBox.Text = AddAppDialog.FileName
        End If
        saveventinfo()
    End Sub
    Private Sub TSPathButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSPathButton.Click
        If AddAppDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TSPathBox.Text = AddAppDialog.FileName
        End If
        savetsinfo()
    End Sub

    ''' <summary>
    ''' Starts the voice client only when a path is set and that file exists, by handing a URI to
    ''' the shell, which opens it with whichever program is registered for the scheme.
    ''' </summary>
    Private Sub Vent_Launch()
        Dim ventstring As String
        If Not VentPathBox.Text = Nothing And My.Computer.FileSystem.FileExists(VentPathBox.Text) Then
            ventstring = "ventrilo://"
            ventstring = ventstring & VentServerBox.Text & ":" & VentPortBox.Text & "/servername=" & VentServerNameBox.Text
            If Not VentPassBox.Text = Nothing Then
                ventstring = ventstring + "&serverpassword=" & VentPassBox.Text
            End If
            If Not VentChanBox.Text = Nothing Then
                ventstring = ventstring + "&channelname=" & VentChanBox.Text
            End If
            If Not VentChanPassBox.Text = Nothing Then
                ventstring = ventstring + "&channelpassword=" & VentChanPassBox.Text
            End If
            System.Diagnostics.Process.Start(ventstring)
        End If
    End Sub
    ''' <summary>
    ''' Runs the program in the path box directly with one argument string built only from the boxes
    ''' that are filled.
    ''' </summary>
    Private Sub TS_Launch()
        Dim tsstring As String
        Dim p As New System.Diagnostics.Process
        ' Every part is optional, so the string starts empty and each filled box adds its own
        ' separator; server "host", port "8767" and nickname "nick" give
        ' "host:8767?nickname=nick".
        tsstring = Nothing
        p.StartInfo.FileName = TSPathBox.Text
        If Not TSServerBox.Text = Nothing Then
            tsstring = tsstring + TSServerBox.Text
        End If
        If Not TSPortBox.Text = Nothing Then
            tsstring = tsstring + ":" & TSPortBox.Text
        End If
        If Not TSLoginBox.Text = Nothing Then
            tsstring = tsstring + "?loginname=" & TSLoginBox.Text
        End If
        If Not TSPassBox.Text = Nothing Then
            tsstring = tsstring + "?password=" & TSPassBox.Text
        End If
        If Not TSNickBox.Text = Nothing Then
            tsstring = tsstring + "?nickname=" & TSNickBox.Text
        End If
        If Not TSChanBox.Text = Nothing Then
            tsstring = tsstring + "?channel=" & TSChanBox.Text
        End If
        If Not TSChanPassBox.Text = Nothing Then
            tsstring = tsstring + "?channelpassword=" & TSChanPassBox.Text
        End If
        ' If no box is filled the arguments stay empty and the program starts with no connection
        ' details.
        p.StartInfo.Arguments = tsstring
        p.Start()
    End Sub
    ''' <summary>
    ''' Each field saves the whole voice client settings when focus leaves it and validation passes,
    ''' so edits persist without a save button.
    ''' </summary>
    Private Sub VentServerBox_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VentServerBox.Validated
        saveventinfo()
    End Sub
    Private Sub VentPortBox_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VentPortBox.Validated
        saveventinfo()
    End Sub
    Private Sub VentPassBox_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VentPassBox.Validated
        saveventinfo()
    End Sub
    Private Sub VentChanBox_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VentChanBox.Validated
        saveventinfo()
    End Sub
    ''' <summary>
    ''' The same save-on-leave pattern applies to each field of the second voice client.
    ''' </summary>
    Private Sub TSLoginBox_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSLoginBox.Validated
        savetsinfo()
    End Sub
    Private Sub TSPassBox_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSPassBox.Validated
        savetsinfo()
    End Sub
    Private Sub TSNickBox_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSNickBox.Validated
        savetsinfo()
    End Sub
    Private Sub TSServerBox_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSServerBox.Validated
        savetsinfo()
    End Sub
    Private Sub TSPortBox_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSPortBox.Validated
        savetsinfo()
    End Sub
    Private Sub TSChanBox_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSChanBox.Validated
        savetsinfo()
    End Sub
    Private Sub TSChanPassBox_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSChanPassBox.Validated
        savetsinfo()
    End Sub
#End Region

#Region "Tab Updates"
    ''' <summary>
    ''' Reuses the menu handler so the button and the menu item follow the same query and error
    ''' path.
    ''' </summary>
    Private Sub btnPlayerList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlayerList.Click
        GetPlayerListToolStripMenuItem_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Changing the profile rebuilds the launch string so it matches the selected profile.
    ''' </summary>
    Private Sub ProfileCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProfileCombo.SelectedIndexChanged
        Update_StartString()
    End Sub
#End Region

#Region "Updates"
    Private Sub UpdateToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateToolStripButton.Click
        ' The published version text is fetched into the user's application data Updates folder,
        ' read, and the file deleted, so the next check can download it again.
        My.Computer.Network.DownloadFile("http://download.example/software/arma2launcher/currentversion.cvf", My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Updates\currentversion.cvf")
        currentversion = My.Computer.FileSystem.ReadAllText(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Updates\currentversion.cvf")
        My.Computer.FileSystem.DeleteFile(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Updates\currentversion.cvf")
        ' Versions are compared as plain text against the running product version, so any
        ' difference, newer or older, offers a download.
        If currentversion = Application.ProductVersion Then
            MsgBox("You are running the latest version.")
        Else
            If MsgBox("Version " & currentversion & " available. Download?", MsgBoxStyle.YesNo, "Update Available") = MsgBoxResult.Yes Then
                ''// download file
                Try
                    DownloadStatus_Dialog.Show()
                    downloader = New WebFileDownloader()
                    ' The installer name is the version with dots turned into underscores, so
                    ' "1.2.3" fetches "1_2_3.msi" into the same Updates folder.
                    downloader.DownloadFileWithProgress("http://download.example/software/arma2launcher/versions/" & currentversion.Replace(".", "_") & ".msi", My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Updates\" & (currentversion.Replace(".", "_") & ".msi"))
                Catch ex As Exception
                    ' On failure the progress dialog opened above is closed so it does not stay on
                    ' screen.
                    MessageBox.Show("Error: " & ex.Message)
                    DownloadStatus_Dialog.Close()
                End Try
            End If
        End If
    End Sub

#End Region

#Region " Fraps"
    ''' <summary>
    ''' Same pattern as the voice client path buttons: pick a file, then save the capture tool
    ''' settings whatever the dialog result.
    ''' </summary>
    Private Sub FrapsSelPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrapsSelPath.Click
        If AddAppDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            FrapsPathBox.Text = AddAppDialog.FileName
        End If
        savefrapsinfo()
    End Sub
#End Region

#Region "Shortcuts"
    Private Sub CreateShortcutToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateShortcutToolStripButton.Click
        Dim gameexe As String
        Dim shortcutdesktopret As Boolean
        ' The beta checkbox chooses between the executable in the beta subfolder and the one in
        ' the game folder.
        If BetaCheck.Checked Then
            gameexe = gamepath & "\beta\arma2.exe"
        Else
            gameexe = gamepath & "\arma2.exe"
        End If
        If Shortcut_Dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The shortcut gets the location and name typed in the dialog, the chosen executable,
            ' the current mod string and the game folder; nothing is created if the dialog is
            ' cancelled.
            shortcutdesktopret = CreateShortCutOnDesktop(Shortcut_Dialog.ShortCutLocBox.Text, Shortcut_Dialog.ShortcutNameBox.Text, gameexe, modstring, gamepath)
        End If
    End Sub
#End Region

#Region "Form Stuff"
    Private Sub Form1_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        '//keep the window from resizing to a size which would cut off the left side gear
        If Me.Width < 494 Then
            Me.Width = 494
        End If
        If Me.Height < 590 Then
            Me.Height = 590
        End If
        ' The clamped size is stored in the user settings after each resize so it can be restored
        ' later.
        My.Settings.winwidth = Me.Width
        My.Settings.winheight = Me.Height

    End Sub
#End Region
End Class
