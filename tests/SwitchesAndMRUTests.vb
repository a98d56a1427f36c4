' Jobs 4 and 5: the Startup Switches and MRU tabs.
Public Class SwitchesAndMRUTests
    <Fact>
    Public Sub ChosenSwitch_IsCopiedAndStartsOutlook()
        Dim form = StartedForm()
        ' Checking the button sets the label through Switch_CheckedChanged.
        form.RadioButton218.Checked = True
        Assert.Equal("restore", form.Label3.Text)
        Assert.Equal("outlook.exe /restore", LoggedBy(Sub() Press(form.btnStartOutlook)))
        Press(form.btnCopyCommandLine)
        Assert.Equal(DetermineOutlookPath() & "outlook.exe /restore", Clipboard.GetText())

        ' RadioButton101 means no switch, so only the trailing space follows the program name.
        form.RadioButton101.Checked = True
        Assert.Equal("outlook.exe ", LoggedBy(Sub() Press(form.btnStartOutlook)))
    End Sub

    <Fact>
    Public Sub DisableItemsTab3_HidesTheSwitchesTheVersionLacks()
        Dim form = StartedForm()
        ' The tab is shown first, as Visible reads False for controls on a hidden tab page.
        form.TabControl1.SelectedTab = form.TabStartupSwitches
        Assert.False(form.RadioButton209.Visible)
        Assert.False(form.RadioButton204.Visible)
        Assert.True(form.RadioButton309.Visible)

        ' For version 12.0 the check hides RadioButton309 and leaves RadioButton204 shown, the
        ' reverse of 16.0.
        OutlookTools.Version = "12.0"
        Try
            form.RadioButton204.Visible = True
            DisableItemsTab3()
            Assert.False(form.RadioButton309.Visible)
            Assert.True(form.RadioButton204.Visible)
        Finally
            ' Version and visibility are restored for the tests sharing the form.
            OutlookTools.Version = "16.0"
            form.RadioButton309.Visible = True
            form.RadioButton204.Visible = False
        End Try
    End Sub

    <Fact>
    Public Sub MRUButton_DeletesItsValueOnceThenSaysCleared()
        Dim form = StartedForm()
        Assert.Equal("outlook", form.ComboBox3.SelectedItem)
        Dim profile = Registry.CurrentUser.CreateSubKey(Office & "Outlook\Profiles\outlook\0a0d020000000000c000000000000046")
        ' Recreates the value the first press is to delete.
        profile.SetValue("101f0449", New Byte() {1}, RegistryValueKind.Binary)

        ' When the value exists it is deleted without any message box.
        Assert.Empty(Answering(DialogResult.OK, Sub() Press(form.Button50)))
        Assert.Null(profile.GetValue("101f0449"))
        ' A second press finds nothing to delete and reports it in a "Clear MRU" box.
        Assert.Equal({"Clear MRU"}, Answering(DialogResult.OK, Sub() Press(form.Button50)))
    End Sub

    <Fact>
    Public Sub NoProfiles_ShowsTheErrorAndDisablesTheLists()
        Dim form = StartedForm()
        ' No profiles key exists under 15.0, so the lookup finds no profiles and shows the error.
        OutlookTools.Version = "15.0"
        Try
            Assert.Equal({"Mail Profiles"}, Answering(DialogResult.OK, AddressOf Profiles))
            Assert.Equal("No profiles detected", form.ComboBox3.Text)
            Assert.False(form.ComboBox3.Enabled)
        Finally
            OutlookTools.Version = "16.0"
            ' The list is enabled and reselected so later tests find the outlook profile.
            form.ComboBox3.Enabled = True
            form.ComboBox3.SelectedItem = "outlook"
        End Try
    End Sub
End Class
