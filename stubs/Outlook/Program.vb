' Stand-in for an installed Outlook 2016 (outlook.exe, FileVersion 16.0.x) and for the Windows programs
' that OutlookTools starts (scanpst.exe, mlcfg32.cpl, AppVLP.exe, regedit.exe, eventvwr.exe): install.sh
' copies it under each of those names. It appends its own file name and its arguments as one line to
' calls.log, which sits beside the tree's Windows folder (%windir%), and exits.
Imports System.IO

Module Program
    Sub Main(args As String())
        Dim self As String = Path.GetFileName(Reflection.Assembly.GetEntryAssembly().Location)
        Dim log As String = Path.Combine(Environment.GetEnvironmentVariable("windir"), "..", "calls.log")
        File.AppendAllText(log, self & " " & String.Join(" ", args) & vbLf)
    End Sub
End Module
