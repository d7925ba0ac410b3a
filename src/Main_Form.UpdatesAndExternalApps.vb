Imports System.Xml.XPath
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.Collections.ObjectModel

Partial Public Class Main_Form
    Inherits System.Windows.Forms.Form

#Region "Main Form Functions"

    Private Sub VersionSelect_combo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles VersionSelect_combo.SelectedIndexChanged
        ' Changes made while the form is hidden skip validation and do not rebuild the parameter
        ' string.
        If Me.Visible = True Then
            ' Index 0 needs only the ArmA II path, index 1 only the Operation Arrowhead path, and
            ' index 2 needs both. If a needed path is blank, the user sees a message and the
            ' parameter string is left as it was.
            Select Case VersionSelect_combo.SelectedIndex
                Case 0
                    If A2Path_tb.Text = String.Empty Then
                        MsgBox("ArmA II executable path not specified.")
                        Exit Sub
                    Else
                        Update_ParameterString()
                    End If
                Case 1
                    If OAPath_tb.Text = String.Empty Then
                        MsgBox("Operation Arrowhead executable path not specified.")
                        Exit Sub
                    Else
                        Update_ParameterString()
                    End If
                Case 2
                    If A2Path_tb.Text = String.Empty Then
                        MsgBox("ArmA II executable path not specified.")
                        Exit Sub
                    ElseIf OAPath_tb.Text = String.Empty Then
                        MsgBox("Operation Arrowhead executable path not specified.")
                        Exit Sub
                    Else
                        Update_ParameterString()
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Adds both lists for the total; for example, 10 visible and 3 hidden give "Addons: 13 Total
    ''' (3 Hidden)".
    ''' </summary>
    Public Sub CountAddons()
        AddonCountStatusLabel.Text = "Addons: " + CStr(VisibleAddons_lv.Items.Count + HiddenAddons_lv.Items.Count) + " Total (" + CStr(HiddenAddons_lv.Items.Count) + " Hidden)"
    End Sub

    ''' <summary>
    ''' The chosen path goes into both the oabetapath field and the text box, so the parameter
    ''' string rebuilt next can use it.
    ''' </summary>
    Private Sub SelectOABetaPath_btn_Click(sender As Object, e As EventArgs) Handles SelectOABetaPath_btn.Click
        If GamePathDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            oabetapath = GamePathDialog.FileName
            OABetaPath_tb.Text = oabetapath
            Update_ParameterString()
        End If
    End Sub

    ''' <summary>
    ''' Options are saved before the parameter string is rebuilt, so the stored beta setting matches
    ''' the new string.
    ''' </summary>
    Private Sub BetaCheck_CheckedChanged(sender As Object, e As EventArgs) Handles BetaCheck.CheckedChanged
        Save_Options()
        Update_ParameterString()
    End Sub

    Public Sub saveadddirs()
        ' Writing Nothing with append off empties the file, so the loop below appends one folder
        ' per line to an empty file instead of to the old contents.
        My.Computer.FileSystem.WriteAllText(savepath + "\addondirs.aad", Nothing, False)
        For i = 0 To AddonDirList.Items.Count - 1
            My.Computer.FileSystem.WriteAllText(savepath + "\addondirs.aad", AddonDirList.Items(i).Text + vbNewLine, True)
        Next i
    End Sub

    ''' <summary>
    ''' Uses the same truncate-then-append pattern as saveadddirs, with one line for each favourite
    ''' holding four comma-separated columns.
    ''' </summary>
    Public Sub savefavoriteservers()
        My.Computer.FileSystem.WriteAllText(savepath + "\favoriteservers.fsl", Nothing, False)
        For i = 0 To FavoritesList.Items.Count - 1
            ' Each field is percent-encoded, so a comma in a description or password stays in its field.
            My.Computer.FileSystem.WriteAllText(savepath + "\favoriteservers.fsl", Uri.EscapeDataString(FavoritesList.Items(i).Text) + "," + Uri.EscapeDataString(FavoritesList.Items(i).SubItems(1).Text) + "," + Uri.EscapeDataString(FavoritesList.Items(i).SubItems(2).Text) + "," + Uri.EscapeDataString(FavoritesList.Items(i).SubItems(3).Text) + vbNewLine, True)
        Next
    End Sub

    Public Function UrlEncode(ByVal s As String, _
        Optional ByVal use_plus_for_space As Boolean = True) _
        As String
        ' Builds the result one character at a time. For example, "a b/" becomes "a+b%2F" by
        ' default, or "a%20b%2F" when use_plus_for_space is False.
        UrlEncode = ""
        For i As Integer = 0 To s.Length - 1
            Dim ch As String = s(i)
            Select Case Asc(ch)
                ' Only ASCII digits and letters pass through unchanged.
                Case 48 To 57, 65 To 90, 97 To 122
                    UrlEncode &= ch
                Case 32
                    If use_plus_for_space Then
                        UrlEncode &= "+"
                    Else
                        UrlEncode &= "%20"
                    End If
                Case Else
                    ' Every other character becomes its code in hex, padded to two digits, so a
                    ' tab (code 9) becomes "%09".
                    UrlEncode &= "%" & Hex(Asc(ch)).PadLeft(2, "0")
            End Select
        Next i
    End Function

    Public Function UrlDecode(ByVal s As String, _
        Optional ByVal use_plus_for_space As Boolean = True) _
        As String

        ' Reverses UrlEncode. For example, "a%2Fb+c" becomes "a/b c". Each '%' is expected to be
        ' followed by two hex digits.
        UrlDecode = ""

        Dim i As Integer = 0
        Do While i < s.Length
            Dim ch As String = s.Substring(i, 1)
            Select Case ch
                Case "+"
                    If use_plus_for_space Then
                        UrlDecode &= " "
                    Else
                        UrlDecode &= "+"
                    End If
                    i += 1
                Case "%"
                    ' The two characters after '%' are read as a hex number, and the index then
                    ' skips all three characters.
                    Dim chrcode As Integer = Val("&H" & s.Substring(i + 1, 2))
                    UrlDecode &= Chr(chrcode)
                    i += 3
                Case Else
                    UrlDecode &= ch
                    i += 1
            End Select
        Loop
    End Function

    Public Sub populate_profilecombo()
        ' The list is cleared first, so calling this again does not add duplicates.
        ProfileCombo.Items.Clear()

        If My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\ArmA 2") = True Then
            Dim myFiles As ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetFiles(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\ArmA 2")
            Dim sMyFile As String = Nothing

            ' The loop overwrites sMyFile on each match, so at most one name from the "ArmA 2"
            ' folder is added: the last .arma2profile file found.
            For Each foundFile As String In myFiles
                If IO.Path.GetExtension(foundFile).ToLower = ".arma2profile" Then
                    sMyFile = IO.Path.GetFileNameWithoutExtension(foundFile)
                End If
            Next foundFile

            If sMyFile <> Nothing Then
                ProfileCombo.Items.Add(sMyFile)
            End If
        End If

        If My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\ArmA 2 Other Profiles") = True Then
            Dim myFolders As ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetDirectories(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\ArmA 2 Other Profiles")
            If myFolders.Count > 0 Then
                For Each Folder In myFolders
                    ' Each folder under "ArmA 2 Other Profiles" is one profile. Its path is
                    ' percent-decoded and only the text after the last separator is kept, so
                    ' ".../My%20Squad" shows as "My Squad".
                    ProfileCombo.Items.Add(UrlDecode(Folder).Remove(0, Folder.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1))
                Next
            End If
        End If
    End Sub

    Public Function CreateShortCutOnDesktop(ByVal shortcutlocation As String, ByVal ShortcutName As String, ByVal Targetpath As String, ByVal arguments As String, ByVal workingdirectory As String) As Boolean
        Dim WshShell As New IWshRuntimeLibrary.WshShell
        Dim MyShortcut As IWshRuntimeLibrary.IWshShortcut
        Try
            ' The shortcut is written to shortcutlocation\ShortcutName.lnk. An existing file of
            ' that name is overwritten.
            MyShortcut = WshShell.CreateShortcut(shortcutlocation + "\" + ShortcutName + ".lnk")
            With MyShortcut
                .TargetPath = Targetpath
                .Arguments = arguments
                ' In Windows Script Host, window style 1 opens the target in a normal window.
                .WindowStyle = 1
                .Description = "Launch ArmA 2 using launcher profile: " & My.Settings.profilename
                .WorkingDirectory = workingdirectory
                ' ", 0" selects the first icon in the launcher's own executable.
                .IconLocation = Reflection.Assembly.GetExecutingAssembly.Location & ", 0"
                .Save()
            End With
            Return True
        Catch ex As Exception
            ' Any failure shows the full exception and returns False, so the caller can tell
            ' whether the shortcut was made.
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function

    Private Sub DonateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DonateToolStripMenuItem.Click
        System.Diagnostics.Process.Start("https://www.paypal.com/cgi-bin/webscr?cmd=_s-xclick&hosted_button_id=YOUR_BUTTON_ID")
    End Sub

    Private Sub ResetWindowPositionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ResetWindowPositionToolStripMenuItem.Click
        ' Centres the form in the working area. The Double results are rounded to Integer, so a
        ' 1920-wide area and an 801-wide form give X = 960 - 400.5 = 559.5, which rounds to 560.
        ' The new position is saved at once.
        Me.Location = New Point((My.Computer.Screen.WorkingArea.Width / 2) - (Me.Width / 2), (My.Computer.Screen.WorkingArea.Height / 2) - (Me.Height / 2))
        My.Settings.winposx = Me.Location.X
        My.Settings.winposy = Me.Location.Y
    End Sub

    Private Sub AllowDuplicatesInTreeviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AllowDuplicatesInTreeviewToolStripMenuItem.Click
        ' The menu item toggles itself, and the settings value always follows its check state.
        AllowDuplicatesInTreeviewToolStripMenuItem.Checked = Not (AllowDuplicatesInTreeviewToolStripMenuItem.Checked)
        My.Settings.treeviewduplicates = AllowDuplicatesInTreeviewToolStripMenuItem.Checked
    End Sub

    Public Sub UpdateAutoCheck()
        Try
            ' DownloadFile does not create a missing target folder on every platform.
            My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData + "\Updates")
            ' Downloads the version file into the user's application-data Updates folder, reads
            ' it, then deletes it. The text read stays in currentversion for the update download.
            My.Computer.Network.DownloadFile("http://download.example/software/arma2launcher/currentversion.cvf", My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData + "\Updates\currentversion.cvf")
            currentversion = My.Computer.FileSystem.ReadAllText(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData + "\Updates\currentversion.cvf")
            My.Computer.FileSystem.DeleteFile(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData + "\Updates\currentversion.cvf")

            ' Compared part by part, so 1.10 is newer than 1.9.
            If New Version(Application.ProductVersion) < New Version(currentversion) Then
                UpdateToolStripButton.Visible = True
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' This button is shown only by UpdateAutoCheck, so currentversion is already set when it is
    ''' clicked.
    ''' </summary>
    Private Sub UpdateToolStripButton_Click(sender As Object, e As EventArgs) Handles UpdateToolStripButton.Click
        Try
            DownloadStatus_Dialog.Show()
            downloader = New WebFileDownloader
            ' A version such as "1.2.3" becomes "1_2_3.msi". Downloader_FileDownloadComplete
            ' builds the same path to start the installer. The download runs on this thread, and
            ' its events fire inside this call.
            downloader.DownloadFileWithProgress("http://download.example/software/arma2launcher/versions/" + currentversion.Replace(".", "_") + ".msi", My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData + "\Updates\" + currentversion.Replace(".", "_") + ".msi")
        Catch ex As Exception
            MessageBox.Show("Error: " + ex.Message)
            DownloadStatus_Dialog.Close()
        End Try
    End Sub

    Private Sub Downloader_FileDownloadSizeObtained(ByVal iFileSize As Long) Handles downloader.FileDownloadSizeObtained
        ' Value is reset before Maximum is set to the reported size, so progress left over from an
        ' earlier download is cleared.
        DownloadStatus_Dialog.StatusProgBar.Value = 0
        DownloadStatus_Dialog.StatusProgBar.Maximum = Convert.ToInt32(iFileSize)
    End Sub

    Private Sub Downloader_FileDownloadComplete() Handles downloader.FileDownloadComplete
        ' The bar is filled before the question is asked.
        DownloadStatus_Dialog.StatusProgBar.Value = DownloadStatus_Dialog.StatusProgBar.Maximum
        If MsgBox("File Download Complete. Install Now?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            DownloadStatus_Dialog.StatusProgBar.Value = 0
            ' Starts the downloaded installer and then closes the form, so the launcher is not
            ' left running alongside it.
            Process.Start(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData + "\Updates\" + currentversion.Replace(".", "_") + ".msi")
            Me.Close()
        End If
        DownloadStatus_Dialog.Close()
    End Sub

    Private Sub Downloader_FileDownloadFailed(ByVal ex As Exception) Handles downloader.FileDownloadFailed
        MsgBox("An error has occured during download: " + ex.Message)
        DownloadStatus_Dialog.Close()
    End Sub

    Private Sub Downloader_AmountDownloadedChanged(ByVal iNewProgress As Long) Handles downloader.AmountDownloadedChanged
        DownloadStatus_Dialog.StatusProgBar.Value = Convert.ToInt32(iNewProgress)
        ' The download runs on the UI thread, so DoEvents lets the dialog repaint between chunks.
        Application.DoEvents()
    End Sub

    Private Sub CheckForUpdatesOnStartupToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CheckForUpdatesOnStartupToolStripMenuItem.Click
        ' The menu item toggles itself and the setting stores the result, which decides whether
        ' the check runs at start-up.
        CheckForUpdatesOnStartupToolStripMenuItem.Checked = Not (CheckForUpdatesOnStartupToolStripMenuItem.Checked)
        My.Settings.startup_updatecheck = CheckForUpdatesOnStartupToolStripMenuItem.Checked
    End Sub

    Private Sub CheckForUpdatesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CheckForUpdatesToolStripMenuItem.Click
        ' Runs the same check as at start-up. If no update is found, nothing is shown.
        UpdateAutoCheck()
    End Sub

#End Region

#Region "Auto Scrolling"


    Private Sub tmrLVScroll_Tick(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles tmrlvscroll.Tick
        ' On each tick, the list view in Current_ListView scrolls one step in the direction held
        ' in mintScrollDirection.
        ScrollControl(Current_ListView, mintScrollDirection)
    End Sub

    Private Sub ScrollControl(ByRef objControl As Control, _
        ByRef intDirection As Integer)
        Dim intHwnd As Integer
        intHwnd = objControl.Handle.ToInt32()
        ' The direction is passed as the message's wParam to the control's window handle.
        SendMessage(intHwnd, 277, intDirection, vbNull)
    End Sub

    ''' <summary>
    ''' Resets every item to the system window colours, which clears any highlight set by other
    ''' code.
    ''' </summary>
    Private Sub ClearLVHighlight(ByVal objLV As ListView)
        For intIndex As Integer = 0 To objLV.Items.Count - 1
            objLV.Items(intIndex).ForeColor = Color.FromKnownColor(KnownColor.WindowText)
            objLV.Items(intIndex).BackColor = Color.FromKnownColor(KnownColor.Window)
        Next
    End Sub

#End Region

#Region "External Apps List"

    Private Sub ExtAppAdd_btn_Click(sender As Object, e As EventArgs) Handles ExtAppAdd_btn.Click
        Dim extapp_dlg = New ExtApp_dialog
        If extapp_dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            With extapp_dlg
                ' In VB, comparing a String with Nothing treats Nothing as "", so blank fields
                ' fail this check.
                If .Description_tb.Text <> Nothing AndAlso .Path_tb.Text <> Nothing Then
                    Dim extapp_item As ListViewItem = ExtApps_lv.Items.Add(.Description_tb.Text)
                    extapp_item.SubItems.Add(.Path_tb.Text)
                    extapp_item.SubItems.Add(.Parameters_tb.Text)
                    ' Tag holds the start mode as a string and ImageKey holds the matching icon.
                    ' The buttons below set the same pairs. If the selection matches none of these
                    ' cases, the item gets no Tag and no icon.
                    Select Case .Startup_combo.SelectedItem
                        Case "Enable"
                            extapp_item.Tag = "enabled"
                            extapp_item.ImageKey = "enable.png"
                        Case "Singleplayer Only"
                            extapp_item.Tag = "singleplayer"
                            extapp_item.ImageKey = "singleplayer.png"
                        Case "Multiplayer Only"
                            extapp_item.Tag = "multiplayer"
                            extapp_item.ImageKey = "multiplayer.png"
                        Case "Disable"
                            extapp_item.Tag = "disabled"
                            extapp_item.ImageKey = "disable.png"
                    End Select
                    ' Options are saved after every change to the list, so the stored list follows
                    ' the one on screen.
                    Save_Options()
                Else
                    MessageBox.Show("Missing required information. Description and Path cannot be blank.")
                End If
            End With
        End If
    End Sub

    Private Sub ExtAppEdit_btn_Click(sender As Object, e As EventArgs) Handles ExtAppEdit_btn.Click
        ' Editing works only when exactly one item is selected. It changes the three text columns,
        ' and the start mode is kept.
        If ExtApps_lv.SelectedItems.Count = 1 Then
            Dim extapp_edit As ListViewItem = ExtApps_lv.SelectedItems.Item(0)
            Dim extapp_dlg As New ExtApp_dialog
            If extapp_dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                With extapp_dlg
                    If .Description_tb.Text <> Nothing AndAlso .Path_tb.Text <> Nothing Then
                        extapp_edit.SubItems(0).Text = .Description_tb.Text
                        extapp_edit.SubItems(1).Text = .Path_tb.Text
                        extapp_edit.SubItems(2).Text = .Parameters_tb.Text
                        Save_Options()
                    Else
                        MessageBox.Show("Missing required information. Description and Path cannot be blank.")
                    End If
                End With
            End If
        End If
    End Sub

    Private Sub ExtAppDelete_btn_Click(sender As Object, e As EventArgs) Handles ExtAppDelete_btn.Click
        If ExtApps_lv.SelectedItems.Count > 0 Then
            ' All selected items are removed, then options are saved once.
            For Each lvi As ListViewItem In ExtApps_lv.SelectedItems
                lvi.Remove()
            Next
            Save_Options()
        End If
    End Sub

    Private Sub ExtAppEnable_btn_Click(sender As Object, e As EventArgs) Handles ExtAppEnable_btn.Click
        If ExtApps_lv.SelectedItems.Count > 0 Then
            For Each lvi As ListViewItem In ExtApps_lv.SelectedItems
                ' This uses the same Tag and icon pair as the "Enable" case in
                ' ExtAppAdd_btn_Click. Save_Options then stores it for every selected item.
                lvi.Tag = "enabled"
                lvi.ImageKey = "enable.png"
            Next
            Save_Options()
        End If
    End Sub

    Private Sub ExtAppSingle_btn_Click(sender As Object, e As EventArgs) Handles ExtAppSingle_btn.Click
        If ExtApps_lv.SelectedItems.Count > 0 Then
            For Each lvi As ListViewItem In ExtApps_lv.SelectedItems
                lvi.Tag = "singleplayer"
                lvi.ImageKey = "singleplayer.png"
            Next
            Save_Options()
        End If
    End Sub

    Private Sub ExtAppMulti_btn_Click(sender As Object, e As EventArgs) Handles ExtAppMulti_btn.Click
        If ExtApps_lv.SelectedItems.Count > 0 Then
            For Each lvi As ListViewItem In ExtApps_lv.SelectedItems
                lvi.Tag = "multiplayer"
                lvi.ImageKey = "multiplayer.png"
            Next
            Save_Options()
        End If
    End Sub

    Private Sub ExtAppDisable_btn_Click(sender As Object, e As EventArgs) Handles ExtAppDisable_btn.Click
        If ExtApps_lv.SelectedItems.Count > 0 Then
            For Each lvi As ListViewItem In ExtApps_lv.SelectedItems
                lvi.Tag = "disabled"
                lvi.ImageKey = "disable.png"
            Next
            Save_Options()
        End If
    End Sub
#End Region
End Class
