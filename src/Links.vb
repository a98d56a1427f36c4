''' <summary>
''' Maps the name of a clicked link label to a fixed web address and opens it. Callers pass only
''' their control's name, so the whole address table lives in this one routine.
''' </summary>
Module Links

    ''' <summary>
    ''' Launches the URL associated with the specified LinkLabel
    ''' </summary>
    ''' <param name="UsedLinkLabelName">Name of the Forms-LinkLabel wich launched the routine</param>
    Public Sub LinkActions(ByVal UsedLinkLabelName As String)
        'Outlook info sites
        Dim URL As String = ""
        ' Each Case compares the whole name as a literal string. A renamed control, a misspelled
        ' name or Nothing matches no Case and leaves URL empty.
        Select Case UsedLinkLabelName
            ' The LinkHTO names run from 1 to 10. Adding a link means adding a Case whose text
            ' equals the new control's Name exactly.
            Case "LinkHTO1" : URL = "http://www.mailtips.example/howto/backupandrestore.htm"
            Case "LinkHTO2" : URL = "http://www.mailtips.example/howto/signatures.htm"
            Case "LinkHTO3" : URL = "http://www.mailtips.example/faq/outlookdoesntstart.htm"
            Case "LinkHTO4" : URL = "http://www.mailtips.example/faq/outlookdoesntclose.htm"
            Case "LinkHTO5" : URL = "http://www.mailtips.example/faq/usingscanpst.htm"
            Case "LinkHTO6" : URL = "http://www.mailtips.example/howto/mailmerge.htm"
            Case "LinkHTO7" : URL = "http://www.mailtips.example/howto/accountsettings.htm"
            Case "LinkHTO8" : URL = "http://www.mailtips.example/howto/cleanmailbox.htm"
            Case "LinkHTO9" : URL = "http://www.mailtips.example/howto/fontsizecolor.htm"
            Case "LinkHTO10" : URL = "http://www.mailtips.example/faq/oooa.htm"
            ' The LinkMSO names run from 1 to 6 and point to numbered question pages on a second
            ' site.
            Case "LinkMSO1" : URL = "http://www.mailfaq.example/question/250"
            Case "LinkMSO2" : URL = "http://www.mailfaq.example/question/598"
            Case "LinkMSO3" : URL = "http://www.mailfaq.example/question/47"
            Case "LinkMSO4" : URL = "http://www.mailfaq.example/question/444"
            Case "LinkMSO5" : URL = "http://www.mailfaq.example/question/88"
            Case "LinkMSO6" : URL = "http://www.mailfaq.example/question/74"
            'addins
            Case "LinkAddin1" : URL = "http://addins.mailtips.example/sperry_attachsave"
            Case "LinkAddin2" : URL = "http://addins.mailtips.example/sperry_duplicateemail"
            Case "LinkAddin3" : URL = "http://addins.mailtips.example/sperry_saveaspdf"
            Case "LinkAddin4" : URL = "http://addins.mailtips.example/sperry_vcardconverter"
            ' Entries 5, 10 and 15 in this group point to broader listing pages rather than single
            ' add-ins.
            Case "LinkAddin5" : URL = "http://addins.mailtips.example/sperry"
            Case "LinkAddin6" : URL = "http://addins.mailtips.example/mapilab_addcontacts"
            Case "LinkAddin7" : URL = "http://addins.mailtips.example/mapilab_followup"
            Case "LinkAddin8" : URL = "http://addins.mailtips.example/mapilab_mailmerge"
            Case "LinkAddin9" : URL = "http://addins.mailtips.example/mapilab_toolbox"
            Case "LinkAddin10" : URL = "http://addins.mailtips.example/mapilab"
            Case "LinkAddin11" : URL = "http://addins.mailtips.example/codetwo_office365migration"
            Case "LinkAddin12" : URL = "http://addins.mailtips.example/codetwo_outlooksync"
            Case "LinkAddin13" : URL = "http://addins.mailtips.example/datanumen_outlookrepair"
            Case "LinkAddin14" : URL = "http://addins.mailtips.example/dimastr_proxymanager"
            Case "LinkAddin15" : URL = "http://www.mailtips.example/addins"
        End Select

        ' An unmatched name falls back to the site's home page, so the code never passes an empty
        ' address to Process.Start.
        If URL = "" Then URL = "http://www.mailtips.example"
        ' Nothing here catches an exception from Process.Start, so any failure to launch reaches
        ' the caller.
        System.Diagnostics.Process.Start(URL)
    End Sub

End Module
