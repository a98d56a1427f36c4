Imports Microsoft.Win32
Imports System.Security
Imports System.Security.AccessControl
Imports System.Text

Module ReadWriteRegistry
    ''' <summary>
    ''' This is copied once, when the module is first used. DetermineOutlookVersion must have set
    ''' OutlookTools.Version by then, because later changes are not seen here.
    ''' </summary>
    Dim Version As String = OutlookTools.Version

    Public Function ReadRegBinary(keyname As String)
        ' This reverses SetRegBinary. UTF-16 bytes 61 00 62 00 00 00 become ASCII 61 62 00, and
        ' dropping the last byte removes the null, giving "ab".
        Dim binvalue As Byte() = Encoding.Convert(Encoding.Unicode, Encoding.ASCII, My.Computer.Registry.GetValue(RegistryLocations(keyname), keyname, False))
        Array.Resize(binvalue, binvalue.Length - 1)
        Dim regvalue As String = Encoding.ASCII.GetString(binvalue)
        Return regvalue
    End Function
    Public Function ReadRegString(keyname As String)
        ' "" is returned when the value is absent, but a missing key gives Nothing instead.
        Dim regvalue As String = My.Computer.Registry.GetValue(RegistryLocations(keyname), keyname, "")
        Return regvalue
    End Function
    Public Function ReadRegDWord(keyname As String)
        Dim regvalue As Integer = My.Computer.Registry.GetValue(RegistryLocations(keyname), keyname, 0)
        Return regvalue
    End Function
    Public Sub SetRegBinary(keyname As String, stringvalue As String)
        ' The extra space reserves the last character, whose two UTF-16 bytes are zeroed below to
        ' act as the terminating null. For example, "ab" becomes 61 00 62 00 20 00 and then 61 00
        ' 62 00 00 00.
        Dim MSWordInput As String = stringvalue & " "

        ' The UTF-8 bytes are then read as ASCII, so only ASCII text round-trips and any other
        ' character turns into "?".
        Dim mybytearray As Byte() = New UTF8Encoding().GetBytes(MSWordInput)
        mybytearray = Encoding.Convert(Encoding.ASCII, Encoding.Unicode, mybytearray)
        Dim i As Integer = mybytearray.GetLength(0)
        mybytearray(i - 1) = 0
        mybytearray(i - 2) = 0

        My.Computer.Registry.SetValue(RegistryLocations(keyname), keyname, mybytearray, RegistryValueKind.Binary)
    End Sub
    Public Sub SetRegDWord(keyname As String, keyvalue As Integer)
        My.Computer.Registry.SetValue(RegistryLocations(keyname), keyname, keyvalue, RegistryValueKind.DWord)
    End Sub
    Public Sub SetRegString(valuename As String, keyvalue As String)
        My.Computer.Registry.SetValue(RegistryLocations(valuename), valuename, keyvalue, RegistryValueKind.String)
    End Sub

    ''' <summary>
    ''' Maps a value name to its full key path. Names not listed return Nothing.
    ''' </summary>
    Public Function RegistryLocations(valuename As String)
        Dim regkey As String = Nothing
        Select Case valuename
            'General tab
            Case "FolderNamesRegistry"
                regkey = "HKEY_CURRENT_USER\Software\Microsoft\Office\" & Version & "\Common\General"
            'Security tab
            Case "Level1Add", "Level1Remove"
                regkey = "HKEY_CURRENT_USER\Software\Microsoft\Office\" & Version & "\Outlook\Security"
            'Mail tab
            Case "MarkComments", "MarkCommentsWith"
                regkey = "HKEY_CURRENT_USER\Software\Microsoft\Office\" & Version & "\Common\MailSettings"
            'Preferences tab
            Case "MinToTray", "ShowBcc", "ShowFrom", "ShowContactField"
                regkey = "HKEY_CURRENT_USER\Software\Microsoft\Office\" & Version & "\Outlook\Preferences"
            Case "SendPersonalCategories"
                regkey = "HKEY_CURRENT_USER\Software\Policies\Microsoft\Office\" & Version & "\Outlook\Preferences"
            Case "Theme"
                regkey = "HKEY_CURRENT_USER\Software\Microsoft\Office\" & Version & "\Common"
            Case "Opacity", "TimeOn"
                regkey = "HKEY_CURRENT_USER\Software\Microsoft\Office\" & Version & "\Common\DesktopAlerts"
            Case "OutlookSecureTempFolder"
                regkey = "HKEY_CURRENT_USER\Software\Microsoft\Office\" & Version & "\Outlook\Security"
            Case "SharingOptionsCount"
                regkey = "HKEY_CURRENT_USER\Software\Microsoft\Office\" & Version & "\Common\MailSettings"
            Case "PONT_STRING"
                regkey = "HKEY_CURRENT_USER\Software\Microsoft\Office\" & Version & "\Outlook\Options\General\"
            Case "ReadAsPlain", "ShadeGroupHeaders"
                regkey = "HKEY_CURRENT_USER\Software\Microsoft\Office\" & Version & "\Outlook\Options\Mail"
            Case "Send Pictures With Document"
                regkey = "HKEY_CURRENT_USER\Software\Microsoft\Office\" & Version & "\Outlook\Options\Mail"
            ' Unlike the other paths, this one has no version segment.
            Case "001f6000", "UserInitials", "UserName"
                regkey = "HKEY_CURRENT_USER\Software\Microsoft\Office\Common\UserInfo"
        End Select
        Return regkey
    End Function
End Module
