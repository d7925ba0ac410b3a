' Keeps a list box in step with the subfolders of the current user's application-data Profiles
' folder, where each list entry names one folder. Load fills the list from the folder names and
' creates Profiles and a Default folder when none exist. The New, Rename, Duplicate and Remove
' buttons change the list and the folders together, taking names from a separate name dialog.
' Duplicate copies the folder tree through CopyDirectory. OK makes sure each listed name has a
' folder before closing, and ProfileName then gives the caller the selected entry.
Imports System.IO

Public Class ProfileDialog

	''' <summary>
	''' Returns the selected entry as a string, or Nothing when no entry is selected.
	''' </summary>
	Public ReadOnly Property ProfileName As String
		Get
			Return ProfilesBox.SelectedItem
		End Get
	End Property

	Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
		Dim i As Integer
		' Recreates any listed folder that is missing on disk, so each name handed back maps to an
		' existing folder.
		For i = 0 To ProfilesBox.Items.Count - 1
			If Not My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles\" & ProfilesBox.Items(i)) Then
				My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles\" & ProfilesBox.Items(i))
			End If
		Next

		' The result is set before Close so that the ShowDialog caller reads OK.
		DialogResult = Windows.Forms.DialogResult.OK
		saveoptions()
		Close()
	End Sub

	Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
		DialogResult = Windows.Forms.DialogResult.Cancel
		Close()
	End Sub

	Private Sub NewButton_Click(sender As System.Object, e As System.EventArgs) Handles NewButton.Click
		ProfileName_Dialog.Text = "New Profile"
		' The name box is emptied so that text typed earlier does not reappear.
		ProfileName_Dialog.NameBox.Clear()
	If ProfileName_Dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
			' A name already in the list, in any letter case, is ignored, with no folder created, so
			' each name appears once.
			If ProfilesBox.FindStringExact(ProfileName_Dialog.NameProp) = ListBox.NoMatches Then
				ProfilesBox.Items.Add(ProfileName_Dialog.NameProp)
				My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles\" & ProfileName_Dialog.NameProp)
			End If
		End If
	End Sub

	Private Sub RemoveButton_Click(sender As System.Object, e As System.EventArgs) Handles RemoveButton.Click
		If ProfilesBox.SelectedItems.Count > 0 Then
			If MsgBox("Are you sure you want to delete this profile?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
				' The list entry is removed even when its folder is already gone, and
				' DeleteAllContents removes the folder together with everything inside it.
				If My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles\" & ProfilesBox.SelectedItem) Then
					My.Computer.FileSystem.DeleteDirectory(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles\" & ProfilesBox.SelectedItem, FileIO.DeleteDirectoryOption.DeleteAllContents)
				End If
				ProfilesBox.Items.RemoveAt(ProfilesBox.SelectedIndex)
			End If
		End If
	End Sub

	Private Sub ProfileDialog_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
		' Clearing first stops entries from doubling when the dialog is loaded again.
		ProfilesBox.Items.Clear()
		If My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles") Then
			Dim dirs As ObjectModel.ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetDirectories(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles", FileIO.SearchOption.SearchTopLevelOnly)
			Dim i As Integer = dirs.Count
			If i > 0 Then
				Dim j As Integer
				For j = 0 To i - 1
					' Keeps only the text after the last backslash, for example
					' "...\Profiles\Work" becomes "Work".
					ProfilesBox.Items.Add(dirs(j).Remove(0, dirs(j).LastIndexOf("\") + 1))
				Next
				' Selects the entry that matches the profile name stored in settings.
				ProfilesBox.SelectedItem = My.Settings.profilename
			Else
				' The Profiles folder exists but has no subfolders, so a Default profile is
				' created to keep the list from being empty.
				My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles\" & "Default")
				ProfilesBox.Items.Add("Default")
				ProfilesBox.SelectedIndex = 0
			End If
		Else
			My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles")
			My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles\" & "Default")
			ProfilesBox.Items.Add("Default")
			ProfilesBox.SelectedIndex = 0
		End If
	End Sub

	Private Sub RenameButton_Click(sender As System.Object, e As System.EventArgs) Handles RenameButton.Click
		If ProfilesBox.SelectedItems.Count > 0 Then
			ProfileName_Dialog.NameBox.Text = ProfilesBox.SelectedItem
		End If
		' The dialog opens even with nothing selected, but the SelectedIndex check below then
		' skips the rename.
		If ProfileName_Dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
			' Items.Contains compares with string equality, so a name that differs only in letter
			' case passes this check.
			If ProfilesBox.SelectedIndex >= 0 AndAlso Not ProfilesBox.Items.Contains(ProfileName_Dialog.NameProp) Then
				' RenameDirectory takes the new folder name alone, not a full path. The folder is
				' renamed before the list entry is updated.
				My.Computer.FileSystem.RenameDirectory(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles\" & ProfilesBox.Items(ProfilesBox.SelectedIndex), ProfileName_Dialog.NameProp)
				ProfilesBox.Items(ProfilesBox.SelectedIndex) = ProfileName_Dialog.NameProp
			End If
		End If
	End Sub

	Private Sub DuplicateButton_Click(sender As System.Object, e As System.EventArgs) Handles DuplicateButton.Click
		ProfileName_Dialog.NameBox.Clear()
		If ProfilesBox.SelectedItems.Count > 0 Then
			If ProfileName_Dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
				If ProfilesBox.FindStringExact(ProfileName_Dialog.NameProp) = ListBox.NoMatches Then
					Dim sourcePath, destPath As String
					sourcePath = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles\" & ProfilesBox.Items(ProfilesBox.SelectedIndex)
					destPath = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles\" & ProfileName_Dialog.NameProp
					' The copy runs before the entry is added, so if the copy throws, the list
					' does not gain the name.
					CopyDirectory(sourcePath, destPath)
					ProfilesBox.Items.Add(ProfileName_Dialog.NameProp)
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Copies the files and then recurses into each subfolder. Throws DirectoryNotFoundException
	''' when the source is missing or when the destination's parent is missing.
	''' </summary>
	Sub CopyDirectory(ByVal SourcePath As String, ByVal DestPath As String, Optional ByVal Overwrite As Boolean = False)

		Dim SourceDir As New DirectoryInfo(SourcePath)
		Dim DestDir As New DirectoryInfo(DestPath)

		' the source directory must exist, otherwise throw an exception
		If SourceDir.Exists Then

			' the parent of the destination must exist, otherwise throw an exception
			If Not DestDir.Parent.Exists Then
				Throw New DirectoryNotFoundException("Destination directory does not exist: " + DestDir.Parent.FullName)
			End If
			If Not DestDir.Exists Then
				DestDir.Create()
			End If
			' copy all the files into the new destination
			For Each sourceFile As FileInfo In SourceDir.GetFiles
				' When Overwrite is False, files already in the destination are kept and skipped,
				' so no error is raised.
				If Overwrite Then
					sourceFile.CopyTo(Path.Combine(DestDir.FullName, sourceFile.Name), True)
				ElseIf Not File.Exists(Path.Combine(DestDir.FullName, sourceFile.Name)) Then
					sourceFile.CopyTo(Path.Combine(DestDir.FullName, sourceFile.Name), False)
				End If
			Next

			' copy all the sub directories using recursion
			For Each subDir As DirectoryInfo In SourceDir.GetDirectories
				' Overwrite is passed down so every level treats existing files the same way.
				CopyDirectory(subDir.FullName, Path.Combine(DestDir.FullName, subDir.Name), Overwrite)
			Next

		Else
			' if the SourceDir does not exist throw an exception
			Throw New DirectoryNotFoundException("Source directory does not exist: " + SourceDir.FullName)
		End If  ' sourcedir.exists

	End Sub
End Class
