' Launches Outlook-related and Windows tools and fills Form1 fields about the detected Outlook
' install. Most members build an executable path from DetermineOutlookPath or the windir
' environment variable and start it with Process.Start. Any exception becomes a message box or
' fallback image, so failures never reach the form. Both the version label and the ScanOst choice
' come from the OutlookTools.Version string.
Imports Microsoft.Win32
Imports System.Environment

Module tabGeneral
    Public Sub VersionInfo()
        ' Shows the raw version string, e.g. "16.0", not a product name.
        Form1.Label39.Text = OutlookTools.Version
    End Sub
    Public Sub Ico2Bmp()
        Try
            Dim ico As System.Drawing.Icon
            ' The file name is appended with no separator, so this relies on the returned folder
            ' ending in a backslash.
            ico = Icon.ExtractAssociatedIcon(DetermineOutlookPath() & "outlook.exe")
            Dim bmp As Bitmap = ico.ToBitmap
            Form1.PicIcon.Image = bmp
        Catch ex As Exception
            ' Any failure, including a missing outlook.exe, falls back to the PictureBox's
            ' ErrorImage.
            Form1.PicIcon.Image = Form1.PicIcon.ErrorImage
        End Try
    End Sub
    Public Sub OpenMlcfg32()
        'Opens the Windows Mail control panel
        Try
            If IsO365Install() = True Then
                'In Click-to-run Outlook 2013 and 2016 you need to use AppVLp.exe, which resides in the
                'parent folder of outlook.exe
                Dim LP As Integer = InStrRev(DetermineOutlookPath, "\Office")
                ' Left keeps everything up to and including the backslash before the last
                ' "\Office": for C:\Program Files\Microsoft Office\root\Office16\ that gives
                ' C:\Program Files\Microsoft Office\root\, and then Client\AppVLP.exe is added. If
                ' "\Office" is absent, LP is 0 and Left returns an empty string.
                Dim appvlp As String = Left(DetermineOutlookPath, LP) & "Client\AppVLP.exe"
                ' The .cpl path is wrapped in quotes inside the argument so that a folder with
                ' spaces reaches rundll32 as one argument.
                Dim mlcfg32 As String = "rundll32.exe shell32.dll,Control_RunDLL """ & DetermineOutlookPath() & "mlcfg32.cpl"""
                Process.Start(appvlp, mlcfg32)
            Else
                ' Outside click-to-run, the .cpl is handed straight to the shell to open.
                Process.Start(DetermineOutlookPath() & "mlcfg32.cpl")
            End If
        Catch ex As Exception
            MsgBox("Error: Could not open mail configuration screen.", MsgBoxStyle.Critical, "Open mail configuration")
        End Try
    End Sub
    Public Sub OpenScanpst()
        Try
            Process.Start(DetermineOutlookPath() & "scanpst.exe")
        Catch ex As Exception
            MsgBox("Error: Can't start scanpst.exe for your version of Outlook", MsgBoxStyle.Critical, "ScanPst")
        End Try
    End Sub
    Public Sub OpenScanost()
        Try
            'Only recognized for Outlook 2007 to 2016.
            Select Case OutlookTools.Version
                ' A version that matches no Case, such as 11.0, does nothing and shows no message.
                Case "14.0", "15.0", "16.0" 'Office 2010, 2013 and 2016
                    MsgBox("Outlook 2010 and later no longer have this feature. You can use scanpst.exe for ost-files as " &
                           "well or rebuild your cache by renaming your ost-file to .old when Outlook is closed.",
                           MsgBoxStyle.Information, "ScanOst")
                Case "12.0" 'Office 2007
                    Process.Start(DetermineOutlookPath() & "scanost.exe")
            End Select
        Catch ex As Exception
            MsgBox("Error: Can't start scanost.exe for your version of Outlook", MsgBoxStyle.Critical, "ScanOst")
        End Try
    End Sub
    Public Sub OpenEventViewer()
        Dim winDir As String = GetEnvironmentVariable("windir")
        Try
            Process.Start(winDir + "\system32\eventvwr.exe", "/c:application")
        Catch ex As Exception
            MsgBox("Error: Could not open Event Viewer.", MsgBoxStyle.Critical, "Open Event Viewer")
        End Try
    End Sub
    Public Sub OpenRegedit()
        Dim winDir As String = GetEnvironmentVariable("windir")
        Try
            Process.Start(winDir + "\regedit.exe")
        Catch ex As Exception
            MsgBox("Error: Could not open the Registry Editor.", MsgBoxStyle.Critical, "Open Registry Editor")
        End Try
    End Sub
    Public Sub OpenOutlookSafeMode()
        Try
            ' Uses the same path rule as Ico2Bmp; /safe is passed as the only argument.
            Process.Start(DetermineOutlookPath() & "outlook.exe", "/safe")
        Catch ex As Exception
            MsgBox("Error: Could not open Outlook in safe mode.", MsgBoxStyle.Critical, "Open Outlook Safe Mode")
        End Try

    End Sub
End Module
