' Fills the profile combo box for the detected Outlook version from the current user's registry
' and deletes single MRU values on request. Profiles picks ComboBox1, ComboBox2 or ComboBox3 by
' version (12.0, 14.0, anything else). MRUButtons then reads the selected item of that same box to
' build the profile key path. Each button name maps to one registry value, either under that
' profile key or under the version's Outlook key, and only that value is deleted. ProfilesError is
' the shared failure path: it blanks all three boxes and disables them along with the buttons of
' the 12.0 branch.
Imports Microsoft.Win32

Module tabMRU
    Public Sub Profiles()
        Dim OutlookRegistryPath As String
        'Sets the path for the profile list registry key per Outlook version
        If OutlookTools.Version = "12.0" Or OutlookTools.Version = "14.0" Then
            ' 12.0 and 14.0 keep profiles under the Windows Messaging Subsystem key; every other
            ' version uses the per-version Office key, matching the paths MRUButtons builds.
            OutlookRegistryPath = "Software\Microsoft\Windows NT\CurrentVersion\Windows " &
                "Messaging Subsystem\Profiles"
        Else
            OutlookRegistryPath = "Software\Microsoft\Office\" & OutlookTools.Version & "\Outlook\Profiles"
        End If

        'Reads the profile list from the registry.
        Dim OutlookRegistryKey As RegistryKey = Registry.CurrentUser
        Try
            ' Opened read-only. OpenSubKey returns Nothing for a missing key instead of throwing,
            ' so that case surfaces as an exception in the next Try and ends in ProfilesError.
            OutlookRegistryKey = Registry.CurrentUser.OpenSubKey(OutlookRegistryPath, False)
        Catch ex As Exception
            ProfilesError()
        End Try
        Try
            ' Checks if the registry key has subkeys, if so adds them to the combobox else show error box
            Dim ProfileNames As String() = OutlookRegistryKey.GetSubKeyNames()
            ' A Profiles key that exists but has no subkeys is treated the same as a missing one.
            If OutlookRegistryKey.SubKeyCount = 0 Then
                ProfilesError()
            Else
                Dim substCount As Integer
                ' Each subkey name is one profile. The version picks the single combo box that
                ' receives it, so each call fills only one of the three.
                For substCount = 0 To OutlookRegistryKey.SubKeyCount - 1
                    If OutlookTools.Version = "12.0" Then
                        Form1.ComboBox1.Items.Add(ProfileNames(substCount))
                    ElseIf OutlookTools.Version = "14.0" Then
                        Form1.ComboBox2.Items.Add(ProfileNames(substCount))
                    Else
                        Form1.ComboBox3.Items.Add(ProfileNames(substCount))
                    End If
                Next
                ' DefaultProfile is a value on the Profiles key itself. If it is missing, GetValue
                ' returns Nothing; assigning a name that is not in the list does not select
                ' anything new.
                Dim DefaultProfile As String = OutlookRegistryKey.GetValue("DefaultProfile")
                'Sets the default profile by reading in from the registry
                If OutlookTools.Version = "12.0" Then
                    Form1.ComboBox1.SelectedItem = DefaultProfile
                    ' The box is enabled only here, after filling, because ProfilesError disables
                    ' it.
                    Form1.ComboBox1.Enabled = True
                ElseIf OutlookTools.Version = "14.0" Then
                    Form1.ComboBox2.SelectedItem = DefaultProfile
                    Form1.ComboBox2.Enabled = True
                Else
                    Form1.ComboBox3.SelectedItem = DefaultProfile
                    Form1.ComboBox3.Enabled = True
                End If
            End If
            OutlookRegistryKey.Close()
        Catch ex As Exception
            ' Catches a missing key as well as read failures, so the user always gets the profiles
            ' message rather than an unhandled error.
            ProfilesError()
        End Try
    End Sub
    ''' <summary>
    ''' UsedButtonName is the clicked button's Name. Each version branch recognises its own set of
    ''' names, so a name from another version's set leaves MRUValueName empty.
    ''' </summary>
    Public Sub MRUButtons(UsedButtonName As String)
        'Determines primary key per profile
        Dim OutlookRegistryPath As String = "Software\Microsoft\Office\" & OutlookTools.Version & "\Outlook\"
        Dim MRUKey As String
        ' Stays empty when the button name matches no Case in the active branch.
        Dim MRUValueName As String = ""
        ' The 12.0 profile path embeds ComboBox1.SelectedItem, so it depends on Profiles having
        ' filled and selected that box.
        If OutlookTools.Version = "12.0" Then
            'Profile Path 2007
            MRUKey = "Software\Microsoft\Windows NT\CurrentVersion\Windows Messaging" &
            " Subsystem\Profiles\" & Form1.ComboBox1.SelectedItem & "\0a0d020000000000c000000000000046"

            'Sets the value to delete per button
            Select Case UsedButtonName
                Case "Button9" 'Top level folder MRU
                    MRUValueName = "101f0446"
                Case "Button10" 'Contacts folder MRU
                    MRUValueName = "101f031e"
                Case "Button11" 'Calendar folder MRU
                    MRUValueName = "101f0390"
                Case "Button12" 'Tasks folder MRU
                    MRUValueName = "101f035e"
                Case "Button25"
                    MRUValueName = "101f0445"
                Case "Button27"
                    MRUValueName = "101f042b"
                Case "Button28"
                    MRUValueName = "101f0449"
                ' Buttons 5 to 8 replace the profile key with a key under the version's Outlook
                ' path, so the selected profile does not affect them.
                Case "Button5" 'Clear Quickfind MRU
                    MRUKey = OutlookRegistryPath & "Contact\StripSearchMRU"
                    MRUValueName = "QuickfindMRU"
                Case "Button6" 'Clear attachment location MRU
                    MRUKey = OutlookRegistryPath & "Preferences"
                    MRUValueName = "LocationMRU"
                Case "Button7" 'Clear Quick Navigation MRU
                    MRUKey = OutlookRegistryPath & "Office Finder"
                    MRUValueName = "MRU 1"
                Case "Button8" 'Clear People Search MRU
                    MRUKey = OutlookRegistryPath & "Office Finder"
                    MRUValueName = "MRU 3"
            End Select
        ElseIf OutlookTools.Version = "14.0" Then
            'Profile Path 2010
            MRUKey = "Software\Microsoft\Windows NT\CurrentVersion\Windows Messaging" &
            " Subsystem\Profiles\" & Form1.ComboBox2.SelectedItem & "\0a0d020000000000c000000000000046"

            'Sets the value to delete per button
            Select Case UsedButtonName
                ' Uses the same profile-scoped value names as the 12.0 branch under different
                ' button names, since 14.0 profiles still sit under the Windows Messaging
                ' Subsystem key.
                Case "Button45"
                    MRUValueName = "101f035e"
                Case "Button39"
                    MRUValueName = "101f031e"
                Case "Button3"
                    MRUValueName = "101f0449"
                Case "Button38"
                    MRUValueName = "101f0446"
                Case "Button35"
                    MRUValueName = "101f042b"
                Case "Button36"
                    MRUValueName = "101f0445"
                Case "Button48" 'Clear attachment location MRU
                    MRUKey = OutlookRegistryPath & "Preferences"
                    MRUValueName = "LocationMRU"
                Case "Button47" 'Clear Quick Navigation MRU
                    MRUKey = OutlookRegistryPath & "Office Finder"
                    MRUValueName = "MRU 1"
                Case "Button46" 'Clear People Search MRU
                    MRUKey = OutlookRegistryPath & "Office Finder"
                    MRUValueName = "MRU 3"
                ' Namespaces under Office Explorer is handled only in the 14.0 branch and the
                ' branch for later versions.
                Case "Button40"
                    MRUKey = OutlookRegistryPath & "Office Explorer"
                    MRUValueName = "Namespaces"
            End Select
        Else
            'Profile Path 2013+
            MRUKey = "Software\Microsoft\Office\" & OutlookTools.Version & "\Outlook\Profiles\" & Form1.ComboBox3.SelectedItem & "\0a0d020000000000c000000000000046"

            'Sets the value to delete per button
            Select Case UsedButtonName
                ' Profiles for 13.0 and later live under the version's Office key, as in Profiles.
                ' Only this branch handles the values 101f0460 to 101f0463.
                Case "Button57"
                    MRUValueName = "101f035e"
                Case "Button55"
                    MRUValueName = "101f031e"
                Case "Button51"
                    MRUValueName = "101f042b"
                Case "Button50"
                    MRUValueName = "101f0449"
                Case "Button52"
                    MRUValueName = "101f0445"
                Case "Button61"
                    MRUValueName = "101f0460"
                Case "Button62"
                    MRUValueName = "101f0461"
                Case "Button63"
                    MRUValueName = "101f0462"
                Case "Button64"
                    MRUValueName = "101f0463"
                Case "Button59" 'Clear attachment location MRU
                    MRUKey = OutlookRegistryPath & "Preferences"
                    MRUValueName = "LocationMRU"
                Case "Button58" 'Clear Quick Navigation MRU
                    MRUKey = OutlookRegistryPath & "Office Finder"
                    MRUValueName = "MRU 1"
                Case "Button56" 'Clear People Search MRU
                    MRUKey = OutlookRegistryPath & "Office Finder"
                    MRUValueName = "MRU 3"
                Case "Button54"
                    MRUKey = OutlookRegistryPath & "Office Explorer"
                    MRUValueName = "Namespaces"
            End Select
        End If

        'Deletes the MRU values from the registry
        Try
            ' Opened writable because DeleteValue needs write access; Using disposes the key even
            ' when the delete throws.
            Using MRURegistryKey As RegistryKey = Registry.CurrentUser.OpenSubKey(MRUKey, True)
                ' DeleteValue with one argument throws when the value is absent, and a missing key
                ' yields Nothing here. Both cases end in the message below.
                MRURegistryKey.DeleteValue(MRUValueName)
            End Using
        Catch ex As Exception
            MsgBox("Error: Could not clear the MRU. Most likely it already has been cleared", MsgBoxStyle.Critical, "Clear MRU")
        End Try
    End Sub
    ''' <summary>
    ''' Runs without knowing the version, so it resets all three combo boxes. The buttons it
    ''' disables are the ones the 12.0 branch of MRUButtons uses.
    ''' </summary>
    Private Sub ProfilesError()
        MsgBox("Sorry, I could not find any profiles", MsgBoxStyle.Information, "Mail Profiles")
        Form1.ComboBox1.Text = "No profiles detected"
        Form1.ComboBox2.Text = "No profiles detected"
        Form1.ComboBox3.Text = "No profiles detected"
        Form1.lblProfileKey.Text = "No Key"
        'Since no profiles were detected, cannot choose list and disable all buttons.
        Form1.ComboBox1.Enabled = False
        Form1.ComboBox2.Enabled = False
        Form1.ComboBox3.Enabled = False
        Form1.Button9.Enabled = False
        Form1.Button10.Enabled = False
        Form1.Button11.Enabled = False
        Form1.Button12.Enabled = False
        Form1.Button25.Enabled = False
        Form1.Button27.Enabled = False
        Form1.Button28.Enabled = False

    End Sub
End Module
