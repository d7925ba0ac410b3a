''' <summary>
''' Saves a launcher profile's settings as plain-text files in a per-profile folder under the user's
''' application data, and loads them back into Form1's controls. saveoptions builds Form1.savepath
''' from My.Settings.profilename. The other save and load routines only read that shared path, so it
''' must already point at the right profile before they run. loadoptions first refills the profile
''' combo, then reads each file by line or field position, clearing or defaulting controls when a
''' file is absent. Helpers reconcile the addon order with the found addons, percent-encode and
''' decode strings, list game profiles, start Fraps and write a desktop shortcut.
''' </summary>
Module GlobalModule
#Region "Save and load"
    Sub saveoptions()
        ' savepath is assigned here among the shown code, and the writes below and every other
        ' save and load routine use it, so they all target the profile named in My.Settings at the
        ' last call.
        Form1.savepath = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData + "\Profiles\" + My.Settings.profilename
        Dim opts As New Collections.ObjectModel.Collection(Of String)
        ' Twenty-three slots, indexes 0 to 22, each bound to a fixed line position that
        ' loadoptions reads back; a new option needs the same index on both sides.
        For i = 0 To 22
            opts.Add(vbNullString)
        Next
        ' Values become strings by implicit conversion, so a checked box is written as "True" and
        ' a selected index of 2 as "2"; a SelectedItem of Nothing ends up as an empty line.
        opts.Item(0) = Form1.XPCheck.Checked
        opts.Item(1) = Form1.MemCheck.Checked
        opts.Item(2) = Form1.MemCombo.SelectedItem
        opts.Item(3) = Form1.CPUCheck.Checked
        opts.Item(4) = Form1.CPUCombo.SelectedIndex
        opts.Item(5) = Form1.SplashCheck.Checked
        opts.Item(6) = Form1.WindowCheck.Checked
        opts.Item(7) = Form1.PauseCheck.Checked
        opts.Item(8) = Form1.FilePatchCheck.Checked
        opts.Item(9) = Form1.WorldCheck.Checked
        opts.Item(10) = Form1.WorldCombo.SelectedItem
        opts.Item(11) = Form1.ScriptErrorsCheck.Checked
        opts.Item(12) = Form1.exepath
        opts.Item(13) = Form1.AddonsCheck.Checked
        opts.Item(14) = Form1.AddParametersBox.Text
        opts.Item(15) = Form1.betapath
        opts.Item(16) = Form1.BetaCheck.Checked
        opts.Item(17) = Form1.GameStartCombo.SelectedIndex
        opts.Item(18) = Form1.CommsComboBox.SelectedIndex
        opts.Item(19) = Form1.ProfileCheck.Checked
        opts.Item(20) = Form1.ProfileCombo.SelectedItem
        opts.Item(21) = Form1.FrapsCheck.Checked
        opts.Item(22) = Form1.DelayBox.Value

        ' Writing Nothing without append empties or creates the file, so the loop appends onto a
        ' blank file rather than the previous save; each line is a separate write.
        My.Computer.FileSystem.WriteAllText(Form1.savepath + "\options.opt", Nothing, False)
        For i = 0 To opts.Count - 1
            My.Computer.FileSystem.WriteAllText(Form1.savepath + "\options.opt", opts(i) + vbCrLf, True)
        Next


        ' The same truncate-then-append pattern keeps the list order, one item per line, which
        ' loadoptions restores in the same order.
        My.Computer.FileSystem.WriteAllText(Form1.savepath + "\addonorder.ord", Nothing, False)
        For i = 0 To Form1.AddonOrderList.Items.Count - 1
            My.Computer.FileSystem.WriteAllText(Form1.savepath + "\addonorder.ord", Form1.AddonOrderList.Items.Item(i) & vbCrLf, True)
        Next

        My.Computer.FileSystem.WriteAllText(Form1.savepath + "\addondirs.aad", Nothing, False)
        For i = 0 To Form1.AddonDirList.Items.Count - 1
            My.Computer.FileSystem.WriteAllText(Form1.savepath + "\addondirs.aad", Form1.AddonDirList.Items.Item(i) & vbCrLf, True)
        Next

    End Sub

    Sub savefavoriteservers()
        My.Computer.FileSystem.WriteAllText(Form1.savepath + "\favoriteservers.fsl", Nothing, False)
        ' Each favorite must carry at least three subitems after its text, or SubItems(3) throws
        ' and the file is left with only the servers already written.
        For Servers = 0 To Form1.FavoritesList.Items.Count - 1
            ' Four fields per server: the item text and subitems 1 to 3. The fields are percent-encoded,
            ' joined by commas and split on commas when loaded, so a comma in a field stays in it.
            My.Computer.FileSystem.WriteAllText(Form1.savepath + "\favoriteservers.fsl", Uri.EscapeDataString(Form1.FavoritesList.Items.Item(Servers).Text) + "," + Uri.EscapeDataString(Form1.FavoritesList.Items.Item(Servers).SubItems(1).Text) + "," + Uri.EscapeDataString(Form1.FavoritesList.Items.Item(Servers).SubItems(2).Text) + "," + Uri.EscapeDataString(Form1.FavoritesList.Items.Item(Servers).SubItems(3).Text) + vbCrLf, True)
        Next
    End Sub

    Sub saveventinfo()
        ' Seven percent-encoded, comma-joined fields with no line ending. ventinfo(0) to ventinfo(6) in
        ' loadoptions read them back by position.
        My.Computer.FileSystem.WriteAllText(Form1.savepath + "\ventconfig.cfg", Uri.EscapeDataString(Form1.VentPathBox.Text) + "," + Uri.EscapeDataString(Form1.VentServerNameBox.Text) + "," + Uri.EscapeDataString(Form1.VentServerBox.Text) + "," + Uri.EscapeDataString(Form1.VentPortBox.Text) + "," + Uri.EscapeDataString(Form1.VentPassBox.Text) + "," + Uri.EscapeDataString(Form1.VentChanBox.Text) + "," + Uri.EscapeDataString(Form1.VentChanPassBox.Text), False)
    End Sub

    Sub savetsinfo()
        ' Eight percent-encoded, comma-joined fields, read back by position into tsinfo(0) to tsinfo(7).
        My.Computer.FileSystem.WriteAllText(Form1.savepath + "\tsconfig.cfg", Uri.EscapeDataString(Form1.TSPathBox.Text) + "," + Uri.EscapeDataString(Form1.TSLoginBox.Text) + "," + Uri.EscapeDataString(Form1.TSPassBox.Text) + "," + Uri.EscapeDataString(Form1.TSNickBox.Text) + "," + Uri.EscapeDataString(Form1.TSServerBox.Text) + "," + Uri.EscapeDataString(Form1.TSPortBox.Text) + "," + Uri.EscapeDataString(Form1.TSChanBox.Text) + "," + Uri.EscapeDataString(Form1.TSChanPassBox.Text), False)
    End Sub


    Sub savefrapsinfo()
        ' A single value is written without encoding and overwrites the previous file.
        My.Computer.FileSystem.WriteAllText(Form1.savepath + "\frapsconfig.cfg", Form1.FrapsPathBox.Text, False)
    End Sub
    Sub loadoptions()
        ' The profile list is refilled before options are applied so that the saved ProfileCombo
        ' item at position 20 can match an entry.
        populate_profilecombo()
#Region "Optional parameters loaded"
        ' The Try covers only this options block; a conversion or index error (for example a file
        ' with fewer than 23 lines) stops at that line, leaving earlier controls set and later
        ' ones untouched, and loading continues with the addon sections.
        Try
            If My.Computer.FileSystem.FileExists(Form1.savepath + "\options.opt") = True Then
                ' ReadAllLines drops the CRLF endings that saveoptions appended, so line n here is
                ' opts.Item(n) there.
                Dim alltext() As String = System.IO.File.ReadAllLines(Form1.savepath + "\options.opt")
                Dim LineByLine As New Collections.ObjectModel.Collection(Of String)
                For i = 0 To alltext.Length - 1
                    LineByLine.Add(alltext(i))
                Next
                ' The string "True" or "False" is converted back to Boolean on assignment.
                Form1.XPCheck.Checked = LineByLine.Item(0)
                Form1.MemCheck.Checked = LineByLine.Item(1)
                Form1.MemCombo.SelectedItem = LineByLine.Item(2)
                Form1.CPUCheck.Checked = LineByLine.Item(3)
                ' The text is compared numerically, so a saved "-1" (no selection) or "0" selects
                ' the first entry, and "3" selects index 3.
                If LineByLine.Item(4) <= 0 Then
                    Form1.CPUCombo.SelectedIndex = 0
                Else
                    Form1.CPUCombo.SelectedIndex = LineByLine.Item(4)
                End If
                Form1.SplashCheck.Checked = LineByLine.Item(5)
                Form1.WindowCheck.Checked = LineByLine.Item(6)
                Form1.PauseCheck.Checked = LineByLine.Item(7)
                Form1.FilePatchCheck.Checked = LineByLine.Item(8)
                Form1.WorldCheck.Checked = LineByLine.Item(9)
                Form1.WorldCombo.SelectedItem = LineByLine.Item(10)
                Form1.ScriptErrorsCheck.Checked = LineByLine.Item(11)
                ' The path is kept both in the Form1 field and shown in its text box.
                Form1.exepath = LineByLine.Item(12)
                Form1.GamePathBox.Text = Form1.exepath
                Form1.AddonsCheck.Checked = LineByLine.Item(13)
                Form1.AddParametersBox.Text = LineByLine.Item(14)
                Form1.betapath = LineByLine.Item(15)
                Form1.BetaPathBox.Text = Form1.betapath
                Form1.BetaCheck.Checked = LineByLine.Item(16)
                Form1.GameStartCombo.SelectedIndex = LineByLine.Item(17)
                ' In VB an empty string equals Nothing, so an empty line selects the first entry;
                ' any other text, including "-1", goes straight to SelectedIndex.
                If LineByLine.Item(18) = Nothing Then
                    Form1.CommsComboBox.SelectedIndex = 0
                Else
                    Form1.CommsComboBox.SelectedIndex = LineByLine.Item(18)
                End If

                Form1.ProfileCheck.Checked = LineByLine.Item(19)
                Form1.ProfileCombo.SelectedItem = LineByLine.Item(20)
                Form1.FrapsCheck.Checked = LineByLine.Item(21)
                ' The text is converted to Decimal, and a value outside the control's range
                ' throws, which the Catch absorbs.
                Form1.DelayBox.Value = LineByLine.Item(22)
            Else
                ' Defaults for a profile with no options file. exepath, betapath and GamePathBox
                ' are left as they were.
                Form1.XPCheck.Checked = False
                Form1.MemCheck.Checked = False
                Form1.MemCombo.SelectedItem = Nothing
                Form1.CPUCheck.Checked = False
                Form1.CPUCombo.SelectedIndex = 0
                Form1.SplashCheck.Checked = False
                Form1.WindowCheck.Checked = False
                Form1.PauseCheck.Checked = False
                Form1.FilePatchCheck.Checked = False
                Form1.WorldCheck.Checked = False
                Form1.WorldCombo.SelectedItem = Nothing
                Form1.ScriptErrorsCheck.Checked = False
                Form1.AddonsCheck.Checked = False
                Form1.AddParametersBox.Text = Nothing
                Form1.BetaCheck.Checked = False
                Form1.BetaPathBox.Text = Nothing
                Form1.GameStartCombo.SelectedIndex = 0
                Form1.CommsComboBox.SelectedIndex = 0
                Form1.ProfileCheck.Checked = False
                Form1.ProfileCombo.SelectedIndex = 0
                Form1.FrapsCheck.Checked = False
                Form1.DelayBox.Value = 0
            End If
        Catch ex As Exception

        End Try
#End Region

#Region "Addon order loaded"
        ' Clearing first makes the list reflect only this profile's file; with no file it stays
        ' empty until orderlist adds the found addons.
        Form1.AddonOrderList.Items.Clear()
        If My.Computer.FileSystem.FileExists(Form1.savepath + "\addonorder.ord") = True Then
            Dim addons() As String = System.IO.File.ReadAllLines(Form1.savepath + "\addonorder.ord")
            For i = 0 To addons.Length - 1
                Form1.AddonOrderList.Items.Add(addons(i))
            Next
        End If
#End Region

#Region "Addon dirs"
        Form1.AddonDirList.Items.Clear()
        If My.Computer.FileSystem.FileExists(Form1.savepath + "\addondirs.aad") = True Then
            Dim addondirs() As String = System.IO.File.ReadAllLines(Form1.savepath + "\addondirs.aad")
            For i = 0 To addondirs.Length - 1
                Form1.AddonDirList.Items.Add(addondirs(i))
            Next
        End If

#End Region

#Region "Servers"
        Form1.FavoritesList.Items.Clear()
        If My.Computer.FileSystem.FileExists(Form1.savepath + "\favoriteservers.fsl") = True Then
            Dim favservers() As String = System.IO.File.ReadAllLines(Form1.savepath + "\favoriteservers.fsl")
            For i = 0 To favservers.Length - 1
                ' Saved fields are percent-encoded, so every comma here is a separator, and each
                ' piece is decoded back; a line with fewer than four fields raises an exception
                ' out of loadoptions.
                Dim favorites() As String = Array.ConvertAll(favservers(i).Split(","), Function(field) Uri.UnescapeDataString(field))
                With Form1.FavoritesList
                    ' Items.Add returns the new row, which the inner With uses to append subitems
                    ' 1 to 3 in saved order.
                    With .Items.Add(favorites(0))
                        .SubItems.Add(favorites(1))
                        .SubItems.Add(favorites(2))
                        .SubItems.Add(favorites(3))
                    End With
                End With
            Next
        End If

#End Region

#Region "Comms"
        'Vent
        Form1.VentPathBox.Text = Nothing
        ' Boxes are cleared first so a profile without ventconfig.cfg shows empty fields rather
        ' than the previous profile's values.
        Form1.VentServerNameBox.Text = Nothing
        Form1.VentServerBox.Text = Nothing
        Form1.VentPortBox.Text = Nothing
        Form1.VentPassBox.Text = Nothing
        Form1.VentChanBox.Text = Nothing
        Form1.VentChanPassBox.Text = Nothing
        If My.Computer.FileSystem.FileExists(Form1.savepath + "\ventconfig.cfg") = True Then
            ' ReadAllText fits because savevent info writes one line with no ending; fields come
            ' back in the order they were written.
            Dim ventinfo() As String = Array.ConvertAll(System.IO.File.ReadAllText(Form1.savepath + "\ventconfig.cfg").Split(","), Function(field) Uri.UnescapeDataString(field))
            Form1.VentPathBox.Text = ventinfo(0)
            Form1.VentServerNameBox.Text = ventinfo(1)
            Form1.VentServerBox.Text = ventinfo(2)
            Form1.VentPortBox.Text = ventinfo(3)
            Form1.VentPassBox.Text = ventinfo(4)
            Form1.VentChanBox.Text = ventinfo(5)
            Form1.VentChanPassBox.Text = ventinfo(6)
        End If
        'TS
        Form1.TSPathBox.Text = Nothing
        Form1.TSLoginBox.Text = Nothing
        Form1.TSPassBox.Text = Nothing
        Form1.TSNickBox.Text = Nothing
        Form1.TSServerBox.Text = Nothing
        Form1.TSPortBox.Text = Nothing
        Form1.TSChanBox.Text = Nothing
        Form1.TSChanPassBox.Text = Nothing
        If My.Computer.FileSystem.FileExists(Form1.savepath + "\tsconfig.cfg") = True Then
            ' Same approach for the eight TeamSpeak fields.
            Dim tsinfo() As String = Array.ConvertAll(System.IO.File.ReadAllText(Form1.savepath + "\tsconfig.cfg").Split(","), Function(field) Uri.UnescapeDataString(field))
            Form1.TSPathBox.Text = tsinfo(0)
            Form1.TSLoginBox.Text = tsinfo(1)
            Form1.TSPassBox.Text = tsinfo(2)
            Form1.TSNickBox.Text = tsinfo(3)
            Form1.TSServerBox.Text = tsinfo(4)
            Form1.TSPortBox.Text = tsinfo(5)
            Form1.TSChanBox.Text = tsinfo(6)
            Form1.TSChanPassBox.Text = tsinfo(7)
        End If

#End Region

#Region "Fraps"
        Form1.FrapsPathBox.Text = Nothing

        If My.Computer.FileSystem.FileExists(Form1.savepath + "\frapsconfig.cfg") = True Then
            ' Only the text before the first comma is used as the path.
            Dim fpath() As String = System.IO.File.ReadAllText(Form1.savepath + "\frapsconfig.cfg").Split(",")
            Form1.FrapsPathBox.Text = fpath(0)
        End If

#End Region

    End Sub


#End Region

    ''' <summary>
    ''' Two passes. The first appends any found addon missing from the order list, keeping the
    ''' existing order. The second removes order entries no longer found. Example: order [A,B,C]
    ''' with addons [C,D,A] becomes [A,B,C,D], then [A,C,D].
    ''' </summary>
    Sub orderlist()
        For i = 0 To Form1.AddonsList.Items.Count - 1
            If Form1.AddonOrderList.Items.Contains(Form1.AddonsList.Items(i)) = False Then
                Form1.AddonOrderList.Items.Add(Form1.AddonsList.Items(i))
            End If
        Next

        ' A snapshot is taken because removing from AddonOrderList while indexing it would shift
        ' later items and skip some.
        Dim orderitems As New Collections.ObjectModel.Collection(Of String)
        For i = 0 To Form1.AddonOrderList.Items.Count - 1
            orderitems.Add(Form1.AddonOrderList.Items(i))
        Next

        For i = 0 To orderitems.Count - 1
            With orderitems
                If Form1.AddonsList.Items.Contains(orderitems.Item(i)) = False Then
                    Form1.AddonOrderList.Items.Remove(orderitems.Item(i))
                End If
            End With

        Next
    End Sub

    ''' <summary>
    ''' ASCII letters and digits are copied; a space becomes "+" or "%20" depending on the flag; any
    ''' other character becomes "%" plus the hex of its Asc code. Example: "a b!" gives "a+b%21".
    ''' </summary>
    Function UrlEncode(ByVal s As String, _
  Optional ByVal use_plus_for_space As Boolean = True) As String
        ' Encode the given string.
        Dim result As String = ""
        Dim ch As String
        For i As Integer = 0 To s.Length - 1
            ch = s(i)
            Dim ch_ord As Integer = Asc(ch)
            ' AndAlso binds tighter than OrElse, so this reads as three ranges: 48 to 57 digits,
            ' 65 to 90 upper case, 97 to 122 lower case.
            If ch_ord >= 48 AndAlso ch_ord <= 57 OrElse _
               ch_ord >= 65 AndAlso ch_ord <= 90 OrElse _
               ch_ord >= 97 AndAlso ch_ord <= 122 Then
                ' A letter or digit. Leave unchanged.
                result &= ch
            ElseIf ch_ord = 32 Then
                ' Encode a space as + or %20.
                If use_plus_for_space Then
                    result &= "+"
                Else
                    result &= "%20"
                End If
            Else
                ' Encode this character.
                result &= "%" & Hex(Asc(ch)).PadLeft(2, "0")
            End If
        Next i
        Return result
    End Function

    ' Decode a string encoded for a URL.
    Function UrlDecode(ByVal s As String, _
    Optional ByVal use_plus_for_space As Boolean = True) As String
        ' Walks the string with a manual index: "+" becomes a space when the flag is set, "%"
        ' consumes the next two characters as a hex code, and anything else is copied. Example:
        ' "a+b%21" gives "a b!".
        Dim result As String = ""
        Dim i As Integer = 0
        While i < s.Length
            Dim ch As String = s.Substring(i, 1)
            Select Case ch
                Case "+"
                    If use_plus_for_space Then result &= " " Else result &= "+"
                    i += 1
                Case "%"
                    ' Val reads the "&H" prefix as hexadecimal, so "%2F" yields 47 and Chr gives
                    ' "/"; a "%" with fewer than two characters after it makes Substring throw.
                    Dim value As Integer = Val("&H" & s.Substring(i + 1, 2))
                    result &= Chr(value)
                    i += 3
                Case Else
                    result &= ch
                    i += 1
            End Select
        End While
        Return result
    End Function

    Sub populate_profilecombo()
        Form1.ProfileCombo.Items.Clear()
        Dim profilefiles As Collections.ObjectModel.ReadOnlyCollection(Of String)
        Dim profilefolders As Collections.ObjectModel.ReadOnlyCollection(Of String)
        Dim profilename As String = Nothing
        ' Only the last .arma2profile file in the folder is kept, so this folder adds at most one
        ' entry; an empty name also equals Nothing and is skipped.
        If My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\ArmA 2") = True Then
            profilefiles = My.Computer.FileSystem.GetFiles(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\ArmA 2")
            For Each foundfile As String In profilefiles
                If System.IO.Path.GetExtension(foundfile).ToLower = ".arma2profile" Then
                    profilename = System.IO.Path.GetFileNameWithoutExtension(foundfile)
                End If
            Next
            If profilename <> Nothing Then
                Form1.ProfileCombo.Items.Add(profilename)
            End If
        End If
        If My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\ArmA 2 Other Profiles") = True Then
            profilefolders = My.Computer.FileSystem.GetDirectories(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\ArmA 2 Other Profiles")
            If profilefolders.Count > 0 Then
                For Each folder As String In profilefolders
                    ' Each subfolder name is shown decoded, for example "My%20Name" as "My Name",
                    ' with everything up to the last backslash removed.
                    Form1.ProfileCombo.Items.Add(UrlDecode(folder).Remove(0, folder.LastIndexOf("\") + 1))
                Next
            End If
        End If
    End Sub

    Sub fraps_launch()
        ' The path text is started as given; an empty or missing path throws to the caller.
        System.Diagnostics.Process.Start(Form1.FrapsPathBox.Text)
    End Sub

    'Creates a shortcut on the desktop
    Public Function CreateShortCutOnDesktop(ByVal shortcutlocation As String, ByVal ShortcutName As String, ByVal Targetpath As String, ByVal arguments As String, ByVal workingdirectory As String) As Boolean
        Dim wsh As New IWshRuntimeLibrary.WshShell

        Dim s As IWshRuntimeLibrary.IWshShortcut
        Try
            'building the shortcut path and creating it
            s = DirectCast(wsh.CreateShortcut(shortcutlocation + "\" + ShortcutName + ".lnk"), IWshRuntimeLibrary.IWshShortcut)
            With s
                'Sets various properties to define and output the shortcut
                .TargetPath = Targetpath
                .Arguments = arguments
                .WindowStyle = 1 'Normal window
                ' The description always names the current My.Settings profile, not anything
                ' passed in.
                .Description = "Launch ArmA 2 using launcher profile: " + My.Settings.profilename
                .WorkingDirectory = workingdirectory
                ' ", 0" selects the first icon in the launcher's own executable.
                .IconLocation = System.Reflection.Assembly.GetExecutingAssembly.Location + ", 0" 'Uses launchers icon on shortcut
                .Save() 'Saves the new shortcut
            End With
            Return True 'returns confirmation of shortcut creation
        Catch ex As Exception
            ' Any failure is shown to the user and reported to the caller through the False
            ' result.
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function

End Module
