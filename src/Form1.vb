''' <summary>
''' Main window of the tool: each handler hands its tab's work to module procedures, passing at most
''' its sender or the clicked control's Name. Load fills every tab from the registry, then disables
''' Button20 and Button22, the save buttons of the Blocked Attachments and New Mail Alert tabs, and
''' any later edit on those tabs enables them again. The five time fields and the registry-value
''' field are kept in step through TimeBusy, so the values one side writes into the other do not
''' start the reverse conversion.
''' </summary>
Public Class Form1
    ' Set while one side of the time fields is being written from the other.
    Private TimeBusy As Boolean

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' ReadWriteRegistry copies OutlookTools.Version on its first use, so the version comes first.
        DetermineOutlookVersion()
        Ico2Bmp()
        GetFolders()
        DisableItemsTab3()
        Profiles()
        GetBlockedAttachments()
        DetermineTimeOn()
        GetTransparency()
        ' Disabled last because filling the tabs already fired ItemCheck and ValueChanged, whose
        ' handlers enable these buttons; after Load they show only the user's own edits.
        Button20.Enabled = False
        Button22.Enabled = False
    End Sub

    'General tab
    Private Sub btnMailSetup_Click(sender As Object, e As EventArgs) Handles btnMailSetup.Click
        OpenMlcfg32()
    End Sub
    Private Sub btnScanpst_Click(sender As Object, e As EventArgs) Handles btnScanpst.Click
        OpenScanpst()
    End Sub
    Private Sub btnScanost_Click(sender As Object, e As EventArgs) Handles btnScanost.Click
        OpenScanost()
    End Sub
    Private Sub btnEventViewer_Click(sender As Object, e As EventArgs) Handles btnEventViewer.Click
        OpenEventViewer()
    End Sub
    Private Sub btnRegedit_Click(sender As Object, e As EventArgs) Handles btnRegedit.Click
        OpenRegedit()
    End Sub
    Private Sub btnSafeMode_Click(sender As Object, e As EventArgs) Handles btnSafeMode.Click
        OpenOutlookSafeMode()
    End Sub

    'Folder Paths tab
    Private Sub btnOpenOutlookFolder_Click(sender As Object, e As EventArgs) Handles btnOpenOutlookFolder.Click
        OpenOutlookFolder()
    End Sub
    Private Sub btnEmptySecureTemp_Click(sender As Object, e As EventArgs) Handles btnEmptySecureTemp.Click
        EmptySecureTempFolder()
    End Sub

    'Startup Switches tab
    Private Sub Switch_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton105.CheckedChanged, RadioButton106.CheckedChanged, RadioButton107.CheckedChanged, RadioButton115.CheckedChanged, RadioButton119.CheckedChanged, RadioButton120.CheckedChanged, RadioButton121.CheckedChanged, RadioButton204.CheckedChanged, RadioButton205.CheckedChanged, RadioButton209.CheckedChanged, RadioButton218.CheckedChanged, RadioButton219.CheckedChanged, RadioButton220.CheckedChanged, RadioButton309.CheckedChanged
        Dim switch As RadioButton = DirectCast(sender, RadioButton)
        ' CheckedChanged fires on the button being unchecked too, so only the newly checked one
        ' writes the label; TrimStart drops every leading slash, e.g. "/restore" becomes
        ' "restore".
        If switch.Checked Then Label3.Text = switch.Text.TrimStart("/"c)
    End Sub
    Private Sub btnCopyCommandLine_Click(sender As Object, e As EventArgs) Handles btnCopyCommandLine.Click
        CopyCommandLineToClipboard()
    End Sub
    Private Sub btnStartOutlook_Click(sender As Object, e As EventArgs) Handles btnStartOutlook.Click
        ' The click's own sender and arguments are passed through unchanged.
        StartOutlookCommandLine(sender, e)
    End Sub

    'MRU tab
    Private Sub MRUButton_Click(sender As Object, e As EventArgs) Handles Button9.Click, Button10.Click, Button11.Click, Button12.Click, Button25.Click, Button27.Click, Button28.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button45.Click, Button39.Click, Button3.Click, Button38.Click, Button35.Click, Button36.Click, Button48.Click, Button47.Click, Button46.Click, Button40.Click, Button57.Click, Button55.Click, Button51.Click, Button50.Click, Button52.Click, Button61.Click, Button62.Click, Button63.Click, Button64.Click, Button59.Click, Button58.Click, Button56.Click, Button54.Click
        ' The button's Name, not its caption, is what MRUButtons receives, so renaming a button in
        ' the designer changes which entry it acts on.
        MRUButtons(DirectCast(sender, Control).Name)
    End Sub

    'Blocked Attachments tab
    Private Sub clbBlocked_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles clbBlocked.ItemCheck
        ' ItemCheck also fires for checks made in code, which is why Load disables Button20 again
        ' after filling the list.
        Button20.Enabled = True
    End Sub
    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        SetUnblockAttachments()
    End Sub

    'New Mail Alert tab
    Private Sub TimeFields_ValueChanged(sender As Object, e As EventArgs) Handles nudNMADays.ValueChanged, nudNMAHours.ValueChanged, nudNMAMinutes.ValueChanged, nudNMASeconds.ValueChanged, nudNMAMilliseconds.ValueChanged
        ' Writing the other side raises ValueChanged on the fields being written; while TimeBusy
        ' is set those nested events return here at once instead of converting back.
        If TimeBusy Then Return
        TimeBusy = True
        TimeNotEmpty()
        ' Limits are applied before converting, so the registry value never exceeds what a DWORD
        ' holds; at 49 days the hours top out at 17, since 4294967295 ms is 49 d 17 h 2 min 47.295
        ' s.
        MaxTime()
        CalcTime2Reg()
        ' Cleared only after the conversion, so the writes it made into nudNMARegsetting were all
        ' ignored by its handler.
        TimeBusy = False
        Button22.Enabled = True
    End Sub
    Private Sub nudNMARegsetting_ValueChanged(sender As Object, e As EventArgs) Handles nudNMARegsetting.ValueChanged
        If TimeBusy Then Return
        TimeBusy = True
        ' Converts the other way, from milliseconds into the five fields, under the same guard.
        CalcReg2Time()
        TimeBusy = False
        Button22.Enabled = True
    End Sub
    Private Sub TrackBar1_ValueChanged(sender As Object, e As EventArgs) Handles TrackBar1.ValueChanged
        Label24.Text = TrackBar1.Value & "% transparent"
        Button22.Enabled = True
    End Sub
    Private Sub Button22_Click(sender As Object, e As EventArgs) Handles Button22.Click
        ' One button saves both settings of the tab: the alert time, then the transparency.
        SetTimeOnValue()
        SetTransparency()
    End Sub

    'Links tab
    Private Sub Link_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkHTO1.LinkClicked, LinkHTO2.LinkClicked, LinkHTO3.LinkClicked, LinkHTO4.LinkClicked, LinkHTO5.LinkClicked, LinkHTO6.LinkClicked, LinkHTO7.LinkClicked, LinkHTO8.LinkClicked, LinkHTO9.LinkClicked, LinkHTO10.LinkClicked, LinkMSO1.LinkClicked, LinkMSO2.LinkClicked, LinkMSO3.LinkClicked, LinkMSO4.LinkClicked, LinkMSO5.LinkClicked, LinkMSO6.LinkClicked, LinkAddin1.LinkClicked, LinkAddin2.LinkClicked, LinkAddin3.LinkClicked, LinkAddin4.LinkClicked, LinkAddin5.LinkClicked, LinkAddin6.LinkClicked, LinkAddin7.LinkClicked, LinkAddin8.LinkClicked, LinkAddin9.LinkClicked, LinkAddin10.LinkClicked, LinkAddin11.LinkClicked, LinkAddin12.LinkClicked, LinkAddin13.LinkClicked, LinkAddin14.LinkClicked, LinkAddin15.LinkClicked
        ' A page that cannot be opened throws from the launch; the error is reported in a box
        ' instead of reaching the caller.
        Try
            LinkActions(DirectCast(sender, Control).Name)
        Catch ex As Exception
            MsgBox("Error: Could not open the page.", MsgBoxStyle.Critical, "Open link")
        End Try
    End Sub
End Class
