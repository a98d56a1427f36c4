' Job 3: the Folder Paths tab.
Public Class FolderPathsTests
    <Fact>
    Public Sub Start_FillsTheFolderBoxes()
        Dim form = StartedForm()
        ' The Outlook box holds exactly the App Paths value, which ends with a backslash.
        Assert.Equal(DetermineOutlookPath(), form.txtFolderOutlook.Text)
        Assert.EndsWith("\Microsoft\Signatures\", form.txtFolderSignatures.Text)
        Assert.EndsWith("\Microsoft\Forms\", form.txtFolderForms.Text)
        ' The SecureTemp path is shown as stored, so its forward slash stays.
        Assert.EndsWith("SecureTemp/", form.txtFolderSecureTemp.Text)
    End Sub

    <Fact>
    Public Sub EmptySecureTempValue_ShowsThePlaceholder()
        Dim form = StartedForm()
        ' The stored value is kept so the Finally block can put it back for the tests that follow.
        Dim key = Registry.CurrentUser.OpenSubKey(Office & "Outlook\Security", True)
        Dim folder = key.GetValue("OutlookSecureTempFolder")
        key.SetValue("OutlookSecureTempFolder", "")
        Try
            GetFolders()
            Assert.Equal("No location appears to have been set yet.", form.txtFolderSecureTemp.Text)
        Finally
            key.SetValue("OutlookSecureTempFolder", folder)
            ' Refills the box, since the other tests share this form.
            GetFolders()
        End Try
    End Sub

    <Fact>
    Public Sub OpenOutlookFolder_SelectsOutlookExeInExplorer()
        Dim form = StartedForm()
        ' The box text already ends in a separator, so the file name is appended straight after
        ' it.
        Assert.Equal("explorer /select," & form.txtFolderOutlook.Text & "outlook.exe", LoggedBy(Sub() Press(form.btnOpenOutlookFolder)))
    End Sub

    <Fact>
    Public Sub EmptySecureTemp_DeletesOnlyWhenConfirmedAndKeepsTheFolder()
        Dim form = StartedForm()
        Dim folder = form.txtFolderSecureTemp.Text
        Directory.CreateDirectory(Path.Combine(folder, "sub"))
        File.WriteAllText(Path.Combine(folder, "a.txt"), "a")
        File.WriteAllText(Path.Combine(folder, "sub", "b.txt"), "b")

        ' Cancel on the single "Delete files?" box leaves every file in place.
        Assert.Equal({"Delete files?"}, Answering(DialogResult.Cancel, Sub() Press(form.btnEmptySecureTemp)))
        Assert.True(File.Exists(Path.Combine(folder, "sub", "b.txt")))

        Answering(DialogResult.OK, Sub() Press(form.btnEmptySecureTemp))
        ' Files and the subfolder with its contents are gone, but the SecureTemp folder itself
        ' remains.
        Assert.True(Directory.Exists(folder))
        Assert.Empty(Directory.GetFileSystemEntries(folder))
    End Sub
End Class
