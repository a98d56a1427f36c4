' Stand-in for the registry part of an Outlook 2016 Click-to-Run installation and of one user's
' profile: writes, with Mono's registry (HOME and MONO_REGISTRY_PATH decide where it lives), only
' the values that OutlookTools reads. Argument: the install tree that install.sh laid out.
Imports System.IO
Imports Microsoft.Win32

Module Install
    Sub Main(args As String())
        Dim tree As String = Path.GetFullPath(args(0))
        Dim office As String = "SOFTWARE\Microsoft\Office\16.0\"
        Using appPath = Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\OUTLOOK.EXE")
            ' As on Windows: backslashes and a trailing backslash; MONO_IOMAP=all maps them.
            appPath.SetValue("Path", Path.Combine(tree, "Program Files/Microsoft Office/root/Office16/").Replace("/", "\"))
        End Using
        Registry.LocalMachine.CreateSubKey(office & "Outlook").SetValue("Bitness", "x64")
        Registry.LocalMachine.CreateSubKey(office & "Common\InstallRoot\Virtual").Close()

        Dim profiles = Registry.CurrentUser.CreateSubKey(office & "Outlook\Profiles")
        ' Lower case: Mono's registry gives key names back in lower case.
        profiles.SetValue("DefaultProfile", "outlook")
        Dim profile = profiles.CreateSubKey("outlook\0a0d020000000000c000000000000046")
        For Each name In {"101f035e", "101f031e", "101f0449"}
            profile.SetValue(name, New Byte() {1, 0, 0, 0}, RegistryValueKind.Binary)
        Next
        Registry.CurrentUser.CreateSubKey(office & "Outlook\Preferences").SetValue("LocationMRU", tree)
        Registry.CurrentUser.CreateSubKey(office & "Outlook\Office Finder").SetValue("MRU 1", "Inbox")
        Dim general = Registry.CurrentUser.CreateSubKey(office & "Common\General")
        For Each name In {"Signatures", "Stationery", "Templates"}
            general.SetValue(name, name)
        Next
        Registry.CurrentUser.CreateSubKey(office & "Outlook\Security").SetValue("OutlookSecureTempFolder", Path.Combine(tree, "SecureTemp/"))
    End Sub
End Module
