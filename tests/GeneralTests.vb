' Jobs 1 and 2: version detection on start, and the General tab's tools.
Public Class GeneralTests
    Const AppPaths As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\OUTLOOK.EXE"

    <Fact>
    Public Sub Start_FillsGeneralTabFromTheInstalledOutlook()
        Dim form = StartedForm()
        Assert.Equal("You are running Outlook 2016", form.lblFamily.Text)
        Assert.Equal("Outlook 2016", form.Label39.Text)
        Assert.StartsWith("16.0.", form.Label40.Text)
        Assert.Equal("Office 365 / Click-to-Run based installation", form.Label42.Text)
        Assert.Equal("64-bit (x64)", form.Label43.Text)
        Assert.NotNull(form.PicIcon.Image)
        ' Differing from ErrorImage shows a real icon was loaded, not the fallback.
        Assert.NotSame(form.PicIcon.ErrorImage, form.PicIcon.Image)
    End Sub

    <Fact>
    Public Sub NoOutlook_ShowsTheVersionErrorAndLeavesTheWindowOpen()
        Dim form = StartedForm()
        Dim key = Registry.LocalMachine.OpenSubKey(AppPaths, True)
        Dim folder = key.GetValue("Path")
        ' Without the Path value the version cannot be found; a box titled "Outlook Version"
        ' appears and the window stays open.
        key.DeleteValue("Path")
        Try
            Assert.Equal({"Outlook Version"}, Answering(DialogResult.OK, AddressOf DetermineOutlookVersion))
            Assert.True(form.Visible)
        Finally
            key.SetValue("Path", folder)
        End Try
    End Sub

    <Fact>
    Public Sub MsiInstallAnd32BitOffice_FollowTheRegistry()
        Dim form = StartedForm()
        Dim virtualKey = Office & "Common\InstallRoot\Virtual"
        Dim outlookKey = Registry.LocalMachine.CreateSubKey(Office & "Outlook")
        ' Removing the Virtual key makes the installation count as MSI based.
        Registry.LocalMachine.DeleteSubKey(virtualKey)
        outlookKey.SetValue("Bitness", "x86")
        Try
            Assert.Equal("MSI based installation", DetermineInstallationType())
            Assert.Equal("32-bit (x86)", DetermineBitnessOffice())
            ' Without Click-to-Run, mail setup opens mlcfg32.cpl itself instead of through AppVLP.
            Assert.Equal("mlcfg32.cpl ", LoggedBy(Sub() Press(form.btnMailSetup)))
        Finally
            ' Recreated and closed at once so no open handle is left on the key.
            Registry.LocalMachine.CreateSubKey(virtualKey).Close()
            outlookKey.SetValue("Bitness", "x64")
        End Try
    End Sub

    <Fact>
    Public Sub ToolButtons_StartTheirPrograms()
        Dim form = StartedForm()
        ' Under Click-to-Run the control panel applet is started through AppVLP and rundll32 from
        ' the Office16 folder.
        Assert.Matches("^AppVLP\.exe rundll32\.exe shell32\.dll,Control_RunDLL .*\\Office16\\mlcfg32\.cpl$", LoggedBy(Sub() Press(form.btnMailSetup)))
        Assert.Equal("scanpst.exe ", LoggedBy(Sub() Press(form.btnScanpst)))
        Assert.Equal("eventvwr.exe /c:application", LoggedBy(Sub() Press(form.btnEventViewer)))
        Assert.Equal("regedit.exe ", LoggedBy(Sub() Press(form.btnRegedit)))
        Assert.Equal("outlook.exe /safe", LoggedBy(Sub() Press(form.btnSafeMode)))
        ' scanost gets a message box rather than a started program.
        Assert.Equal({"ScanOst"}, Answering(DialogResult.OK, Sub() Press(form.btnScanost)))
    End Sub
End Class
