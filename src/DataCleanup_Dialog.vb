' Lets the user choose per-version folders of saved data and delete them. On load, it lists the
' top-level subfolders of the parent of the current user's application data folder and marks the
' one named after the running version. On OK, after a Yes/No confirmation, each checked folder is
' deleted with all its contents. Both handlers rebuild the same parent path on their own.
Imports Microsoft.VisualBasic.FileIO

Public Class DataCleanup_Dialog

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim startFolder As String
        startFolder = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData
        Dim d As System.IO.DirectoryInfo
        d = System.IO.Directory.GetParent(startFolder)
        Dim folderToBrowse As String = d.FullName

        Dim c As Object

        If MsgBox("Warning! Saved data will be deleted permanently. All settings will be lost. Proceed?", MsgBoxStyle.YesNo, "Delete Saved Data") = MsgBoxResult.Yes Then
            For Each c In VersionList.CheckedItems
                If c.ToString.Contains(" ") Then
                    My.Computer.FileSystem.DeleteDirectory(folderToBrowse & "\" & c.ToString.Split(" ")(0), FileIO.DeleteDirectoryOption.DeleteAllContents)
                Else
                    My.Computer.FileSystem.DeleteDirectory(folderToBrowse & "\" & c, FileIO.DeleteDirectoryOption.DeleteAllContents)
                End If
            Next
            ' if yes, delete all
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
        ' Runs whether or not the user confirmed, and only the Yes branch sets DialogResult to OK,
        ' so the caller can tell whether a deletion took place.
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub DataCleanup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim startFolder As String
        startFolder = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData
        Dim d As System.IO.DirectoryInfo
        d = System.IO.Directory.GetParent(startFolder)
        Dim folderToBrowse As String = d.FullName

        Dim folders As System.Collections.ObjectModel.ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetDirectories(folderToBrowse, Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly)
        VersionList.Items.Clear()
        Dim subFolder As String
        For Each subFolder In folders
            VersionList.Items.Add(System.IO.Path.GetFileName(subFolder))
            ' The bare folder name is compared with the running version, and on a match the item
            ' just added is replaced by its marked form.
            If System.IO.Path.GetFileName(subFolder) = Application.ProductVersion Then
                VersionList.Items(VersionList.Items.Count - 1) += " - Current"
            End If
        Next
    End Sub

End Class
