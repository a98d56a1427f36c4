Imports Microsoft.Win32
Module tabStartupSwitches

    Public Sub CopyCommandLineToClipboard()
        Try
            'Check if only copy Outlook path or also a switch
            If Form1.RadioButton101.Checked Then 'only Outlook path
                Clipboard.Clear()
                ' The folder is joined to the file name with no separator added, so
                ' DetermineOutlookPath must end with one.
                Clipboard.SetText(DetermineOutlookPath() & "outlook.exe")
            Else
                Clipboard.Clear()
                ' Label3 holds the switch without its slash. The slash is added here.
                Clipboard.SetText(DetermineOutlookPath() & "outlook.exe /" & Form1.Label3.Text)
            End If
        Catch ex As Exception
            MsgBox("Error: Could not copy the command to Clipboard.", MsgBoxStyle.Critical, "Copy to Clipboard")
        End Try
    End Sub

    Public Sub StartOutlookCommandLine(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim runStr As String = DetermineOutlookPath() & "outlook.exe"
        If Form1.RadioButton101.Checked Then
            'No switch is used so just start Outlook
            Try
                Process.Start(runStr)
            Catch ex As Exception
                MsgBox("Error: Could not start Outlook.", MsgBoxStyle.Critical, "Start Outlook")
            End Try
        Else
            'Switches are going to be used
            Try
                ' The switch is passed as a separate argument, not appended to the file path.
                Process.Start(runStr, "/" + Form1.Label3.Text)
            Catch ex As Exception
                MsgBox("Error: Could not start Outlook with the switch.", MsgBoxStyle.Critical, "Start Outlook with switch")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' This only hides buttons and never shows them again. Version 16.0 shares the 15.0 list. Any
    ''' version not listed here leaves every switch visible.
    ''' </summary>
    Public Sub DisableItemsTab3()
        'Disable buttons for switches that dont work on that specific Outlook version.
        If OutlookTools.Version = "15.0" Or OutlookTools.Version = "16.0" Then
            '2013 The below switches are not supported in this version
            Form1.RadioButton105.Visible = False
            Form1.RadioButton106.Visible = False
            Form1.RadioButton107.Visible = False
            Form1.RadioButton115.Visible = False
            Form1.RadioButton204.Visible = False
            Form1.RadioButton205.Visible = False
            Form1.RadioButton209.Visible = False
        ElseIf OutlookTools.Version = "14.0" Then
            '2010 The below switches are not supported in this version
            Form1.RadioButton105.Visible = False
            Form1.RadioButton106.Visible = False
            Form1.RadioButton107.Visible = False
            Form1.RadioButton115.Visible = False
            Form1.RadioButton205.Visible = False
            Form1.RadioButton209.Visible = False
        ElseIf OutlookTools.Version = "12.0" Then
            '2007
            Form1.RadioButton119.Visible = False
            Form1.RadioButton120.Visible = False
            Form1.RadioButton121.Visible = False
            Form1.RadioButton218.Visible = False
            Form1.RadioButton219.Visible = False
            Form1.RadioButton220.Visible = False
            Form1.RadioButton309.Visible = False
        End If
    End Sub

End Module
