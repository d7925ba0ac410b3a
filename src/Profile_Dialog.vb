''' <summary>
''' Keeps a list box of profile names in step with the top-level folders under the user's
''' application data "Profiles" folder. Load fills the box from those folders and creates Profiles
''' and Default when none exist. New, Rename, Duplicate and Remove each change a folder and its list
''' entry, taking names from ProfileName_Dialog. OK creates a folder for any listed name that lacks
''' one, sets the OK result and calls Main_Form.Save_Options. ProfileName lets the caller read the
''' selected entry after the dialog returns.
''' </summary>
Public Class Profile_Dialog
    Public ReadOnly Property ProfileName() As String
        Get
            ' SelectedItem is Nothing when no entry is selected, so callers get Nothing then.
            Return ProfilesBox.SelectedItem
        End Get
    End Property

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Creates a folder for any listed name that has none, so each entry has a directory by the
        ' time OK is reported.
        For i As Integer = 0 To ProfilesBox.Items.Count - 1
            If Not My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles\" & ProfilesBox.Items(i)) Then
                My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles\" & ProfilesBox.Items(i))
            End If
        Next
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Main_Form.Save_Options()
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub NewButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewButton.Click
        ' The shared name dialog is retitled and emptied here, so text from an earlier rename or
        ' duplicate does not carry over.
        ProfileName_Dialog.Text = "New Profile"
        ProfileName_Dialog.NameBox.Clear()
        If ProfileName_Dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Names already listed, in any letter case, are ignored, so no folder is created or
            ' overwritten.
            If ProfilesBox.FindStringExact(ProfileName_Dialog.NameProp) = ListBox.NoMatches Then
                ProfilesBox.Items.Add(ProfileName_Dialog.NameProp)
                My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles\" & ProfileName_Dialog.NameProp)
            End If
        End If
    End Sub

    Private Sub RemoveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveButton.Click
        If ProfilesBox.SelectedItems.Count > 0 Then
            If MsgBox("Are you sure you want to delete this profile?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' The existence check lets an entry whose folder is already gone still be removed
                ' from the list below.
                If My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles\" & ProfilesBox.SelectedItem) Then
                    ' DeleteAllContents removes files and subfolders too; a plain delete would
                    ' fail on a profile folder that holds data.
                    My.Computer.FileSystem.DeleteDirectory(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles\" & ProfilesBox.SelectedItem, FileIO.DeleteDirectoryOption.DeleteAllContents)
                End If
                ProfilesBox.Items.RemoveAt(ProfilesBox.SelectedIndex)
            End If
        End If
    End Sub

    Private Sub ProfileDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Clearing first keeps a repeated load from listing the same folders twice.
        ProfilesBox.Items.Clear()
        If My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles") Then
            Dim folders As ObjectModel.ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetDirectories(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles", FileIO.SearchOption.SearchTopLevelOnly)
            Dim count As Integer = folders.Count
            If count > 0 Then
                Dim i As Integer
                For i = 0 To count - 1
                    ' Keeps only the text after the last separator, e.g. "...\Profiles\Work" has
                    ' its last "\" at index n, so Remove(0, n + 1) leaves "Work".
                    ProfilesBox.Items.Add(folders(i).Remove(0, folders(i).LastIndexOf(IO.Path.DirectorySeparatorChar) + 1))
                Next
                ' Preselects the profile that settings record as current.
                ProfilesBox.SelectedItem = My.Settings.profilename
            Else
                ' Profiles exists but is empty, so Default is created and selected, and the list
                ' never opens empty.
                My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles\Default")
                ProfilesBox.Items.Add("Default")
                ProfilesBox.SelectedIndex = 0
            End If

        Else
            ' Neither level exists yet, so Profiles is created before Default inside it.
            My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles")
            My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles\Default")
            ProfilesBox.Items.Add("Default")
            ProfilesBox.SelectedIndex = 0
        End If
    End Sub

    Private Sub RenameButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RenameButton.Click
        If ProfilesBox.SelectedItems.Count > 0 Then
            ' With no selection the name box keeps whatever text it last held; the dialog still
            ' opens, but the index check below then skips the rename.
            ProfileName_Dialog.NameBox.Text = ProfilesBox.SelectedItem
        End If
        If ProfileName_Dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Items.Contains matches with Equals and so is case sensitive, unlike the
            ' FindStringExact checks in New and Duplicate, so a name differing only in case is
            ' accepted here.
            If ProfilesBox.SelectedIndex >= 0 AndAlso ProfilesBox.Items.Contains(ProfileName_Dialog.NameProp) = False Then
                ' RenameDirectory takes only the new folder name, not a full path, so the folder
                ' stays under Profiles.
                My.Computer.FileSystem.RenameDirectory(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles\" & ProfilesBox.Items(ProfilesBox.SelectedIndex), ProfileName_Dialog.NameProp)
                ' The current profile's data is saved under its new name from now on.
                If ProfilesBox.Items(ProfilesBox.SelectedIndex) = My.Settings.profilename Then
                    My.Settings.profilename = ProfileName_Dialog.NameProp
                    Main_Form.savepath = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles\" & My.Settings.profilename
                End If
                ' The entry is replaced only after the comparison above, which needs the old name
                ' to detect the current profile.
                ProfilesBox.Items(ProfilesBox.SelectedIndex) = ProfileName_Dialog.NameProp
            End If
        End If
    End Sub

    Private Sub DuplicateButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DuplicateButton.Click
        ProfileName_Dialog.NameBox.Clear()
        If ProfilesBox.SelectedItems.Count > 0 Then
            If ProfileName_Dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' As in New, a name already listed in any letter case is ignored, so no existing
                ' profile folder is copied over.
                If ProfilesBox.FindStringExact(ProfileName_Dialog.NameProp) = ListBox.NoMatches Then
                    Dim source As String = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles\" & ProfilesBox.Items(ProfilesBox.SelectedIndex)
                    Dim dest As String = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles\" & ProfileName_Dialog.NameProp
                    ' The destination's parent is Profiles, which exists, so CopyDirectory creates
                    ' the new folder and copies into it without overwriting.
                    CopyDirectory(source, dest)
                    ProfilesBox.Items.Add(ProfileName_Dialog.NameProp)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies a folder tree recursively, files first and then each subfolder. It throws
    ''' DirectoryNotFoundException when the source is missing or when the destination's parent is
    ''' missing, so only the last level is ever created here.
    ''' </summary>
    Public Sub CopyDirectory(ByVal SourcePath As String, ByVal DestPath As String, Optional ByVal Overwrite As Boolean = False)
        Dim SourceDir As New System.IO.DirectoryInfo(SourcePath)
        Dim DestDir As New System.IO.DirectoryInfo(DestPath)
        'If the source directory exists, then
        If SourceDir.Exists Then
            'Check if the parent of the destination directory exists
            If DestDir.Parent.Exists Then
                'Try to create the directory.
                If Not DestDir.Exists Then
                    ' Creating only when absent lets copies merge into a folder that already
                    ' exists.
                    DestDir.Create()
                End If
                'Now loop through
                For Each fi As System.IO.FileInfo In SourceDir.GetFiles
                    ' Overwrite is passed down unchanged to every level of the recursion.
                    If Overwrite Then
                        'Allow overwrite
                        fi.CopyTo(System.IO.Path.Combine(DestDir.FullName, fi.Name), True)
                    Else
                        'overwrite is false; check if the file already exists
                        If Not System.IO.File.Exists(System.IO.Path.Combine(DestDir.FullName, fi.Name)) Then
                            ' With Overwrite off, files that already exist are skipped instead of
                            ' letting CopyTo throw an IOException.
                            fi.CopyTo(System.IO.Path.Combine(DestDir.FullName, fi.Name), False)
                        End If
                    End If
                Next
                'Copy subdir
                For Each SubDir As System.IO.DirectoryInfo In SourceDir.GetDirectories
                    'recursion- subs that call themselves
                    CopyDirectory(SubDir.FullName, System.IO.Path.Combine(DestDir.FullName, SubDir.Name), Overwrite)
                Next
            Else
                'Could not find the parent of the destination directory
                Throw New System.IO.DirectoryNotFoundException("Destination directory does not exist: " & DestDir.Parent.FullName)
            End If
        Else
            'Could not find the source directory
            Throw New System.IO.DirectoryNotFoundException("Source directory does not exist: " & SourceDir.FullName)
        End If
    End Sub
End Class
