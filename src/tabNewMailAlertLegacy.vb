' Keeps Outlook's desktop-alert display time ("TimeOn") and opacity in the current user's Office
' DesktopAlerts registry key, for the version in OutlookTools.Version, in step with Form1's
' controls. The raw time value lives in nudNMARegsetting. CalcTime2Reg and CalcReg2Time convert
' between that value and the day/hour/minute/second/millisecond boxes, with the boxes always
' showing the value plus 3000 ms. DetermineTimeOn loads the value and SetTimeOnValue saves it,
' while MaxTime and TimeNotEmpty keep the boxes in range and non-blank. SetTransparency and
' GetTransparency map opacity to TrackBar1's percentage.
Imports Microsoft.Win32
Module tabNewMailAlertLegacy
    
    Public Sub SetTimeOnValue()
        Dim TimeOnKeyPath As String
        TimeOnKeyPath = "HKEY_CURRENT_USER\Software\Microsoft\Office\" + OutlookTools.Version + "\Common\DesktopAlerts"

        Dim TimeOnValueName As String
        TimeOnValueName = "TimeOn"

        Dim TimeOnValue As Integer
        ' The DWORD is passed as a signed Integer, so values above Integer.MaxValue are wrapped by
        ' subtracting 2^32, keeping the same 32 bits, e.g. 4294967295 becomes -1.
        If Form1.nudNMARegsetting.Value > Integer.MaxValue Then
            TimeOnValue = Form1.nudNMARegsetting.Value - 4294967296
        Else
            TimeOnValue = Form1.nudNMARegsetting.Value
        End If

        'Save value to the registry
        Try
            ' My.Computer.Registry.SetValue needs the full HKEY_CURRENT_USER path, unlike the
            ' relative path opened under Registry.CurrentUser elsewhere.
            My.Computer.Registry.SetValue(TimeOnKeyPath, TimeOnValueName, TimeOnValue, RegistryValueKind.DWord)
        Catch ex As Exception
            MsgBox("Error: Could not save settings.", MsgBoxStyle.Critical, "Save settings")
        End Try

        'Gray out tool
        Form1.Button22.Enabled = False

    End Sub

    Public Sub CalcTime2Reg()
        Dim days As Long
        Dim hours, minutes, seconds, millis As Integer
        days = Form1.nudNMADays.Value * 24 * 60 * 60 * 1000
        hours = Form1.nudNMAHours.Value * 60 * 60 * 1000
        minutes = Form1.nudNMAMinutes.Value * 60 * 1000
        seconds = Form1.nudNMASeconds.Value * 1000
        millis = Form1.nudNMAMilliseconds.Value
        Try
            ' The 3000 ms offset means 7 s in the boxes stores 7000 - 3000 = 4000, the default
            ' used by DetermineTimeOn; a result outside the control's Minimum to Maximum makes the
            ' assignment throw.
            Form1.nudNMARegsetting.Value = days + hours + minutes + seconds + millis - 3000
        Catch ex As Exception 'There is an overflow. put to 0 seconds
            Form1.nudNMARegsetting.Value = 0
            ' Redisplays the reset value, so the boxes then show 0 plus 3000 ms, i.e. 3 seconds.
            CalcReg2Time()
        End Try
    End Sub

    Public Sub CalcReg2Time()
        ' Inverse of CalcTime2Reg: units are peeled off largest first by integer division, with
        ' Mod keeping the remainder, e.g. 4000 + 3000 = 7000 gives 0 d, 0 h, 0 min, 7 s, 0 ms.
        Dim temp As Long = Form1.nudNMARegsetting.Value + 3000

        Form1.nudNMADays.Value = temp \ (24 * 60 * 60 * 1000)
        temp = temp Mod (24 * 60 * 60 * 1000)

        Form1.nudNMAHours.Value = temp \ (60 * 60 * 1000)
        temp = temp Mod (60 * 60 * 1000)

        Form1.nudNMAMinutes.Value = temp \ (60 * 1000)
        temp = temp Mod (60 * 1000)

        Form1.nudNMASeconds.Value = temp \ 1000
        temp = temp Mod 1000

        Form1.nudNMAMilliseconds.Text = temp
    End Sub

    Public Sub DetermineTimeOn()
        'get values from registry
        Try
            'Definition of registry paths
            Dim TimeOnKeyPath As String
            TimeOnKeyPath = "Software\Microsoft\Office\" + OutlookTools.Version + "\Common\DesktopAlerts"

            'definition of value names
            Dim TimeOnValueName As String
            TimeOnValueName = "TimeOn"

            'Open registry keys
            Dim TimeOnSubKey As RegistryKey
            TimeOnSubKey = Registry.CurrentUser.OpenSubKey(TimeOnKeyPath)

            ' A missing key or value makes this line throw, which falls through to the 4000
            ' default.
            Dim TimeOnValue As Integer = CInt(TimeOnSubKey.GetValue(TimeOnValueName).ToString())
            TimeOnSubKey.Close()
            ' Undoes the signed wrap done before saving, so -1 reads back as 4294967295.
            If TimeOnValue < 0 Then
                Form1.nudNMARegsetting.Value = TimeOnValue + 4294967296
            Else
                Form1.nudNMARegsetting.Value = TimeOnValue
            End If
        Catch ex As Exception 'registry value not there. put to default value
            Form1.nudNMARegsetting.Value = 4000
        End Try
    End Sub

    ''' <summary>
    ''' The caps stop the boxes at 49 d 17 h 2 min 50 s 295 ms, which is 4294970295 ms; minus the
    ''' 3000 offset, that is 4294967295, the largest DWORD. Each cap applies only while every larger
    ''' unit sits at its own limit.
    ''' </summary>
    Public Sub MaxTime()
        If Form1.nudNMADays.Value = 49 Then
            Form1.nudNMAHours.Maximum = 17
        Else
            Form1.nudNMAHours.Maximum = 23
        End If
        If Form1.nudNMADays.Value = 49 And Form1.nudNMAHours.Value = 17 Then
            Form1.nudNMAMinutes.Maximum = 2
        Else
            Form1.nudNMAMinutes.Maximum = 59
        End If
        If Form1.nudNMADays.Value = 49 And Form1.nudNMAHours.Value = 17 And Form1.nudNMAMinutes.Value = 2 Then
            Form1.nudNMASeconds.Maximum = 50
        Else
            Form1.nudNMASeconds.Maximum = 59
        End If
        If Form1.nudNMADays.Value = 49 And Form1.nudNMAHours.Value = 17 And Form1.nudNMAMinutes.Value = 2 And Form1.nudNMASeconds.Value = 50 Then
            Form1.nudNMAMilliseconds.Maximum = 295
        Else
            Form1.nudNMAMilliseconds.Maximum = 999
        End If
    End Sub

    ''' <summary>
    ''' Blank text in a box is put back to 0 so that the conversions never read an empty entry.
    ''' </summary>
    Public Sub TimeNotEmpty()
        If Form1.nudNMADays.Controls.Item(1).Text = "" Then
            Form1.nudNMADays.Controls.Item(1).Text = "0"
            Form1.nudNMADays.Value = 0
        End If
        If Form1.nudNMAHours.Controls.Item(1).Text = "" Then
            Form1.nudNMAHours.Controls.Item(1).Text = 0
            Form1.nudNMAHours.Value = 0
        End If
        If Form1.nudNMAMinutes.Controls.Item(1).Text = "" Then
            Form1.nudNMAMinutes.Controls.Item(1).Text = 0
            Form1.nudNMAMinutes.Value = 0
        End If
        If Form1.nudNMASeconds.Controls.Item(1).Text = "" Then
            Form1.nudNMASeconds.Controls.Item(1).Text = 0
            Form1.nudNMASeconds.Value = 0
        End If
        If Form1.nudNMAMilliseconds.Controls.Item(1).Text = "" Then
            Form1.nudNMAMilliseconds.Controls.Item(1).Text = 0
            Form1.nudNMAMilliseconds.Value = 0
        End If
    End Sub

    Public Sub SetTransparency()
        ' Percent transparent p maps to 2.5 * (100 - p) + 5, truncated by Int: 0% gives 255, 20%
        ' gives 205 and 100% gives 5.
        Dim temp As Integer = Int(2.5 * (100 - Form1.TrackBar1.Value) + 5)
        Try
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Office\" + OutlookTools.Version + "\Common\DesktopAlerts", "Opacity", temp)
        Catch ex As Exception
            MsgBox("Error: Could not save settings.", MsgBoxStyle.Critical, "Save settings")
        End Try
    End Sub

    Public Sub GetTransparency()
        Dim temp As Decimal = 0

        'get values from registry
        Try
            'Definition of registry paths
            Dim OpacityKeyPath As String
            OpacityKeyPath = "Software\Microsoft\Office\" + OutlookTools.Version + "\Common\DesktopAlerts"

            'definition of value names

            Dim OpacityValueName As String
            OpacityValueName = "Opacity"

            'Open registry keys
            Dim OpacitySubKey As RegistryKey
            OpacitySubKey = Registry.CurrentUser.OpenSubKey(OpacityKeyPath)

            ' If this read fails, the empty catch leaves temp at 0, and the second Try then
            ' decides what the trackbar shows.
            Dim OpacityValue As Integer = CInt(OpacitySubKey.GetValue(OpacityValueName).ToString())
            OpacitySubKey.Close()
            If OpacityValue < 0 Then
                temp = OpacityValue + 4294967296
            Else
                temp = OpacityValue
            End If
        Catch ex As Exception
        End Try
        Try
            If temp > 255 Then
                ' Keeps only the low byte of a larger stored value.
                temp = temp Mod 256
            End If
            ' Inverts SetTransparency, so 205 becomes 80 and the trackbar shows 20; a result the
            ' trackbar rejects falls back to 20%.
            temp = (temp - 5) / 2.5
            Form1.TrackBar1.Value = Int(100 - temp)
            Form1.Label24.Text = Form1.TrackBar1.Value & "% transparent"
        Catch ex As Exception
            Form1.TrackBar1.Value = 20
            Form1.Label24.Text = Form1.TrackBar1.Value & "% transparent"
        End Try
    End Sub

End Module
