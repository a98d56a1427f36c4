Imports Microsoft.Win32

Module tabBlockedAttachments
    Public Sub GetBlockedAttachments()
        Dim level1 As String
        'reads Outlook's Level1Remove key (unblock these)
        'http://msdn.microsoft.com/en-us/library/office/ff867258(v=office.14).aspx

        ' This key contains a semicolon-separated list of file types that you want to unblock. 
        ' Within these file types, you can specify the weaker blocking level to be used if the Outlook administrator forces Level 1 blocking. 
        ' For example, you can specify to use Level 1 blocking even though a file type is normally blocked at Level 2 by default.
        ' This key works only if the Outlook administrator has forced Level 1 blocking. This key does not work for File Types that are 
        ' blocked at Level 2 by default. Files for which Outlook blocks access are displayed as disabled (unavailable) links in a message.

        Try
            level1 = ReadWriteRegistry.ReadRegString("Level1Remove")
        Catch ex As Exception
            level1 = ""
        End Try

        ' This is also false when ReadRegString returned Nothing, because VB treats Nothing as
        ' equal to "".
        If level1 <> "" Then
            Dim blockedtypes() As String = level1.Split(";")
            Dim nonstandardfiletype As Boolean = False
            For Each blockedtype As String In blockedtypes
                ' Skips empty entries, such as the one before the leading semicolon that
                ' SetUnblockAttachments writes.
                If blockedtype <> Nothing Then
                    Try
                        ' FindString matches by prefix and ignores case. It returns -1 for a type
                        ' not in the list, and SetItemChecked(-1) throws, so the Catch marks the
                        ' type as non-standard without stopping the loop.
                        Form1.clbBlocked.SetItemChecked(Form1.clbBlocked.FindString(blockedtype), True)
                    Catch ex As Exception
                        nonstandardfiletype = True
                    End Try
                End If
            Next
            If nonstandardfiletype Then
                MsgBox("Non default Level 1 file types were detected in the registry and are not being displayed." & vbNewLine _
                  & "When you choose to Save these will be removed from the registry", _
                  MsgBoxStyle.Information, "Level1Remove")
            End If
        End If
        Dim level2 As String
        'reads Outlook's Level1Add key (block these files)

        ' Note: Files added with this key can not be unblocked by using this key.
        ' This value is of type Reg_SZ and can contain a list of file types (for example, ".w3p") that you want to add 
        ' to the Level 1 file extension list. Outlook will then block these file types. This key only works if the Outlook 
        ' administrator has forced Level 1 blocking.
        Try
            level2 = ReadWriteRegistry.ReadRegString("Level1Add")
            ' When the value is missing, level2 is Nothing and Length throws. The empty Catch
            ' treats that as no Level1Add.
            If level2.Length > 0 Then
                If MsgBox("Level1Add registry key detected. File types added to Level1Add cannot be unblocked individually." & vbNewLine & vbNewLine _
                          & "The following file types are currently blocked by Level1Add;" & vbNewLine & level2 & vbNewLine & vbNewLine _
                          & "Do you want to remove this key to unblock these file types?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Level1Add key detected") = MsgBoxResult.Yes Then
                    Try
                        Using regkey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Office\" & OutlookTools.Version & "\Outlook\Security", True)
                            ' Deleting the whole value unblocks every type it listed at once.
                            regkey.DeleteValue("Level1Add")
                        End Using
                    Catch ex As Exception
                        MsgBox("Error: Could not remove the Level1Add key.", MsgBoxStyle.Critical, "Level1Add key detected")
                    End Try
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    Public Sub SetUnblockAttachments()
        'Setting blockedonly to "" means nothing is blocked
        'http://msdn.microsoft.com/en-us/library/office/ff867258(v=office.14).aspx
        Dim blockedonly As String = ""
        Dim messageboxmessage As String = "You'll need to restart Outlook for changes to take effect."
        Dim item As Object
        For Each item In Form1.clbBlocked.CheckedItems
            ' Builds the list with a leading separator, for example ";.exe;.bat". Only checked
            ' items are written, so non-standard types found on load are dropped, as the load
            ' message warns.
            blockedonly = blockedonly & ";" & item.ToString
        Next

        If blockedonly IsNot "" Then
            messageboxmessage = "Be careful with unblocking file types. Make sure the file is safe and that you are running an up-to-date virus scanner." & vbNewLine _
              & "It is recommended that once you've saved the file you block the file type again. " & vbNewLine _
              & vbNewLine & messageboxmessage
        End If
        Try
            ' The whole Level1Remove value is replaced. With nothing checked, this writes an empty
            ' list, which unblocks nothing.
            ReadWriteRegistry.SetRegString("Level1Remove", blockedonly)
            MsgBox(messageboxmessage, MsgBoxStyle.Information, "Unblock Attachments")
        Catch ex As Exception
            MsgBox("Error: Could not save settings.", MsgBoxStyle.Critical, "Save settings")
        End Try
        Form1.Button20.Enabled = False
    End Sub
End Module
