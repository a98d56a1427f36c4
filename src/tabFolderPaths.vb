Imports System
Imports Microsoft.Win32

Module tabFolderPaths
    Public Sub GetFolders()
        ' GetFolderPath returns no trailing separator, hence the appended "\Microsoft\".
        Dim folderroamoffice As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Microsoft\"
        Dim folderlocaloffice As String = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\Microsoft\"
        Dim FoldersRegistry As String = RegistryLocations("FolderNamesRegistry")
        ' These values are folder names relative to the roaming Microsoft folder, not full paths.
        ' A missing value gives the default folder name, which is the value's own name.
        Dim foldersignatures As String = My.Computer.Registry.GetValue(FoldersRegistry, "Signatures", "Signatures")
        Dim folderstationery As String = My.Computer.Registry.GetValue(FoldersRegistry, "Stationery", "Stationery")
        Dim foldertemplates As String = My.Computer.Registry.GetValue(FoldersRegistry, "Templates", "Templates")
        Dim foldersecuretemp As String = My.Computer.Registry.GetValue(RegistryLocations("OutlookSecureTempFolder"), "OutlookSecureTempFolder", "")
        Form1.txtFolderOutlook.Text = OutlookTools.DetermineOutlookPath()
        Form1.txtFolderRoaming.Text = folderroamoffice & "Outlook\"
        Form1.txtFolderLocal.Text = folderlocaloffice & "Outlook\"
        Form1.txtFolderForms.Text = folderlocaloffice & "Forms\"
        Form1.txtFolderSignatures.Text = folderroamoffice & foldersignatures & "\"
        Form1.txtFolderStationery.Text = folderroamoffice & folderstationery & "\"
        Form1.txtFolderTemplates.Text = folderroamoffice & foldertemplates & "\"
        ' An empty or missing value gets a placeholder text instead of an empty path.
        If foldersecuretemp = "" Then
            Form1.txtFolderSecureTemp.Text = "No location appears to have been set yet."
        Else
            Form1.txtFolderSecureTemp.Text = foldersecuretemp
        End If
    End Sub
    Public Sub OpenOutlookFolder()
        Try
            ' Opens Explorer with outlook.exe selected. This relies on GetFolders having filled
            ' txtFolderOutlook with a path that ends in a separator.
            Shell("explorer /select," & Form1.txtFolderOutlook.Text & "outlook.exe", AppWinStyle.NormalFocus)
        Catch ex As Exception
            MsgBox("Error: Could not open the Outlook installation folder.", MsgBoxStyle.Critical, "Open Outlook installation folder")
        End Try
    End Sub
    Public Sub EmptySecureTempFolder()
        'delete all files from the SecureTempFolder
        Try
            Dim msgboxitems As MsgBoxStyle
            Dim msgboxoutput As String = "Continuing will permanently delete all files from the SecureTemp folder."
            Dim msgboxtitle As String = "Delete files?"
            msgboxitems = MsgBoxStyle.OkCancel +
                MsgBoxStyle.Critical +
                MsgBoxStyle.DefaultButton2

            If MsgBox(msgboxoutput, msgboxitems, msgboxtitle) = MsgBoxResult.Ok Then
                ' The folder path is read from the registry again at this point rather than taken
                ' from the text box.
                FilesAndFolders.RecursiveDeleteDirectory(My.Computer.Registry.GetValue(RegistryLocations("OutlookSecureTempFolder"), "OutlookSecureTempFolder", ""), True, True)
            End If
        Catch ex As Exception
            MsgBox("Error: Could not delete all files. Makes sure you don't have any files open.", MsgBoxStyle.Critical, "Empty SecureTempFolder")
        End Try
    End Sub
End Module
