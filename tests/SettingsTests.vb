' Jobs 6 to 9: Blocked Attachments, New Mail Alert, Links and the registry helpers.
Public Class SettingsTests
    <Fact>
    Public Sub CheckedTypes_AreSavedAndReadBack()
        Dim form = StartedForm()
        ' .exe is checked before .bat, yet the saved list below follows the list's own order.
        form.clbBlocked.SetItemChecked(form.clbBlocked.FindStringExact(".exe"), True)
        form.clbBlocked.SetItemChecked(form.clbBlocked.FindStringExact(".bat"), True)
        Assert.True(form.Button20.Enabled)
        Assert.Equal({"Unblock Attachments"}, Answering(DialogResult.OK, Sub() Press(form.Button20)))
        ' Saved as one string, each type preceded by a semicolon.
        Assert.Equal(";.bat;.exe", ReadRegString("Level1Remove"))

        ' The indices are copied first because CheckedIndices changes as items are unchecked.
        For Each index In form.clbBlocked.CheckedIndices.Cast(Of Integer)().ToList()
            form.clbBlocked.SetItemChecked(index, False)
        Next
        ' Rereading the registry checks the saved types again.
        GetBlockedAttachments()
        Assert.Equal({".bat", ".exe"}, form.clbBlocked.CheckedItems.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub NonStandardTypeAndLevel1Add_AreReportedAndLevel1AddRemoved()
        StartedForm()
        SetRegString("Level1Remove", ";.exe;.xyz")
        SetRegString("Level1Add", ".w3p")
        ' .xyz is not in the list, so a "Level1Remove" box reports it; a Level1Add value raises a
        ' second box, and Yes removes its content.
        Assert.Equal({"Level1Remove", "Level1Add key detected"}, Answering(DialogResult.Yes, AddressOf GetBlockedAttachments))
        ' After the Yes answer Level1Add reads back as an empty string.
        Assert.Equal("", ReadRegString("Level1Add"))
    End Sub

    <Fact>
    Public Sub AlertTime_IsShownEditedSavedAndReadBack()
        Dim form = StartedForm()
        form.nudNMARegsetting.Value = 4000
        ' The shown time is 3 seconds more than the registry value: 4000 gives 7 seconds.
        Assert.Equal({0D, 0D, 0D, 7D, 0D}, {form.nudNMADays.Value, form.nudNMAHours.Value, form.nudNMAMinutes.Value, form.nudNMASeconds.Value, form.nudNMAMilliseconds.Value})
        form.nudNMASeconds.Value = 10
        ' Likewise 10 seconds is stored as 7000.
        Assert.Equal(7000D, form.nudNMARegsetting.Value)
        form.nudNMADays.Value = 49
        Assert.Equal(17D, form.nudNMAHours.Maximum)

        ' The largest DWORD value, which is stored and read back below.
        form.nudNMARegsetting.Value = 4294967295D
        form.TrackBar1.Value = 20
        Assert.Equal("20% transparent", form.Label24.Text)
        Press(form.Button22)
        Dim alerts = Registry.CurrentUser.OpenSubKey(Office & "Common\DesktopAlerts")
        ' A DWORD of 4294967295 reads back as the signed value -1.
        Assert.Equal(-1, alerts.GetValue("TimeOn"))
        ' 20% transparent is stored as an Opacity of 205.
        Assert.Equal(205, alerts.GetValue("Opacity"))

        ' Both controls are zeroed first, so the values read back must come from the registry.
        form.nudNMARegsetting.Value = 0
        form.TrackBar1.Value = 0
        DetermineTimeOn()
        GetTransparency()
        Assert.Equal(4294967295D, form.nudNMARegsetting.Value)
        Assert.Equal(20, form.TrackBar1.Value)
    End Sub

    <Fact>
    Public Sub Link_ThatCannotOpen_ShowsTheLinkError()
        Dim form = StartedForm()
        ' OnLinkClicked is protected, so it is reached by reflection to raise LinkClicked as a
        ' real click would.
        Dim click = GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        ' Mono 6.8 cannot open a URL here, so the launch throws and the handler reports it.
        Assert.Equal({"Open link"}, Answering(DialogResult.OK, Sub() click.Invoke(form.LinkHTO1, {New LinkLabelLinkClickedEventArgs(form.LinkHTO1.Links(0))})))
    End Sub

    <Fact>
    Public Sub RegistryHelpers_RoundTripUnderTheirLocations()
        StartedForm()
        ' Each value name maps to the full path of its key, and an unknown name maps to Nothing.
        Assert.Equal("HKEY_CURRENT_USER\Software\Microsoft\Office\16.0\Outlook\Security", RegistryLocations("Level1Remove"))
        Assert.Equal("HKEY_CURRENT_USER\Software\Microsoft\Office\Common\UserInfo", RegistryLocations("UserName"))
        Assert.Null(RegistryLocations("Unknown"))
        SetRegBinary("PONT_STRING", "ab")
        Assert.Equal("ab", ReadRegBinary("PONT_STRING"))
        SetRegBinary("001f6000", "JD")
        Assert.Equal("JD", ReadRegBinary("001f6000"))
        SetRegDWord("MinToTray", 1)
        Assert.Equal(1, CInt(ReadRegDWord("MinToTray")))
        ' The 32-bit registry branch is named only on a 64-bit system.
        Assert.Equal(If(Environment.Is64BitOperatingSystem, "Wow6432Node", ""), regkey32vs64())
    End Sub
End Class
