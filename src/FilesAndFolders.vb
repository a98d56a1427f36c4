Module FilesAndFolders
    ''' <summary>
    ''' Empties a folder and keeps the folder itself: its files when deleteFiles is set, its
    ''' subfolders with all they hold when deleteSubfolders is set. A failure throws to the caller.
    ''' </summary>
    Public Sub RecursiveDeleteDirectory(folderPath As String, deleteFiles As Boolean, deleteSubfolders As Boolean)
        Dim folder As New DirectoryInfo(folderPath)
        If deleteFiles Then
            For Each file As FileInfo In folder.GetFiles()
                file.Delete()
            Next
        End If
        If deleteSubfolders Then
            For Each subfolder As DirectoryInfo In folder.GetDirectories()
                RecursiveDeleteDirectory(subfolder.FullName, True, True)
                subfolder.Delete()
            Next
        End If
    End Sub
End Module
