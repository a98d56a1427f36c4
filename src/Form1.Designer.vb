' Form1's controls, one tab page per tab of the program.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabGeneral As TabPage
    Friend WithEvents TabFolderPaths As TabPage
    Friend WithEvents TabStartupSwitches As TabPage
    Friend WithEvents TabMRU As TabPage
    Friend WithEvents TabBlockedAttachments As TabPage
    Friend WithEvents TabNewMailAlert As TabPage
    Friend WithEvents TabLinks As TabPage
    Friend WithEvents PicIcon As PictureBox
    Friend WithEvents lblFamily As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label43 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents btnMailSetup As Button
    Friend WithEvents btnScanpst As Button
    Friend WithEvents btnScanost As Button
    Friend WithEvents btnEventViewer As Button
    Friend WithEvents btnRegedit As Button
    Friend WithEvents btnSafeMode As Button
    Friend WithEvents lblFolderOutlook As Label
    Friend WithEvents txtFolderOutlook As TextBox
    Friend WithEvents lblFolderRoaming As Label
    Friend WithEvents txtFolderRoaming As TextBox
    Friend WithEvents lblFolderLocal As Label
    Friend WithEvents txtFolderLocal As TextBox
    Friend WithEvents lblFolderForms As Label
    Friend WithEvents txtFolderForms As TextBox
    Friend WithEvents lblFolderSignatures As Label
    Friend WithEvents txtFolderSignatures As TextBox
    Friend WithEvents lblFolderStationery As Label
    Friend WithEvents txtFolderStationery As TextBox
    Friend WithEvents lblFolderTemplates As Label
    Friend WithEvents txtFolderTemplates As TextBox
    Friend WithEvents lblFolderSecureTemp As Label
    Friend WithEvents txtFolderSecureTemp As TextBox
    Friend WithEvents btnOpenOutlookFolder As Button
    Friend WithEvents btnEmptySecureTemp As Button
    Friend WithEvents RadioButton101 As RadioButton
    Friend WithEvents RadioButton105 As RadioButton
    Friend WithEvents RadioButton106 As RadioButton
    Friend WithEvents RadioButton107 As RadioButton
    Friend WithEvents RadioButton115 As RadioButton
    Friend WithEvents RadioButton119 As RadioButton
    Friend WithEvents RadioButton120 As RadioButton
    Friend WithEvents RadioButton121 As RadioButton
    Friend WithEvents RadioButton204 As RadioButton
    Friend WithEvents RadioButton205 As RadioButton
    Friend WithEvents RadioButton209 As RadioButton
    Friend WithEvents RadioButton218 As RadioButton
    Friend WithEvents RadioButton219 As RadioButton
    Friend WithEvents RadioButton220 As RadioButton
    Friend WithEvents RadioButton309 As RadioButton
    Friend WithEvents Label8 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents btnCopyCommandLine As Button
    Friend WithEvents btnStartOutlook As Button
    Friend WithEvents Label9 As Label
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Button9 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents Button11 As Button
    Friend WithEvents Button12 As Button
    Friend WithEvents Button25 As Button
    Friend WithEvents Button27 As Button
    Friend WithEvents Button28 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents Button8 As Button
    Friend WithEvents Label10 As Label
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents Button45 As Button
    Friend WithEvents Button39 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button38 As Button
    Friend WithEvents Button35 As Button
    Friend WithEvents Button36 As Button
    Friend WithEvents Button48 As Button
    Friend WithEvents Button47 As Button
    Friend WithEvents Button46 As Button
    Friend WithEvents Button40 As Button
    Friend WithEvents Label11 As Label
    Friend WithEvents ComboBox3 As ComboBox
    Friend WithEvents Button57 As Button
    Friend WithEvents Button55 As Button
    Friend WithEvents Button51 As Button
    Friend WithEvents Button50 As Button
    Friend WithEvents Button52 As Button
    Friend WithEvents Button61 As Button
    Friend WithEvents Button62 As Button
    Friend WithEvents Button63 As Button
    Friend WithEvents Button64 As Button
    Friend WithEvents Button59 As Button
    Friend WithEvents Button58 As Button
    Friend WithEvents Button56 As Button
    Friend WithEvents Button54 As Button
    Friend WithEvents lblProfileKey As Label
    Friend WithEvents clbBlocked As CheckedListBox
    Friend WithEvents Button20 As Button
    Friend WithEvents Label12 As Label
    Friend WithEvents nudNMADays As NumericUpDown
    Friend WithEvents Label13 As Label
    Friend WithEvents nudNMAHours As NumericUpDown
    Friend WithEvents Label14 As Label
    Friend WithEvents nudNMAMinutes As NumericUpDown
    Friend WithEvents Label15 As Label
    Friend WithEvents nudNMASeconds As NumericUpDown
    Friend WithEvents Label16 As Label
    Friend WithEvents nudNMAMilliseconds As NumericUpDown
    Friend WithEvents Label17 As Label
    Friend WithEvents nudNMARegsetting As NumericUpDown
    Friend WithEvents Label18 As Label
    Friend WithEvents TrackBar1 As TrackBar
    Friend WithEvents Label24 As Label
    Friend WithEvents Button22 As Button
    Friend WithEvents LinkHTO1 As LinkLabel
    Friend WithEvents LinkHTO2 As LinkLabel
    Friend WithEvents LinkHTO3 As LinkLabel
    Friend WithEvents LinkHTO4 As LinkLabel
    Friend WithEvents LinkHTO5 As LinkLabel
    Friend WithEvents LinkHTO6 As LinkLabel
    Friend WithEvents LinkHTO7 As LinkLabel
    Friend WithEvents LinkHTO8 As LinkLabel
    Friend WithEvents LinkHTO9 As LinkLabel
    Friend WithEvents LinkHTO10 As LinkLabel
    Friend WithEvents LinkMSO1 As LinkLabel
    Friend WithEvents LinkMSO2 As LinkLabel
    Friend WithEvents LinkMSO3 As LinkLabel
    Friend WithEvents LinkMSO4 As LinkLabel
    Friend WithEvents LinkMSO5 As LinkLabel
    Friend WithEvents LinkMSO6 As LinkLabel
    Friend WithEvents LinkAddin1 As LinkLabel
    Friend WithEvents LinkAddin2 As LinkLabel
    Friend WithEvents LinkAddin3 As LinkLabel
    Friend WithEvents LinkAddin4 As LinkLabel
    Friend WithEvents LinkAddin5 As LinkLabel
    Friend WithEvents LinkAddin6 As LinkLabel
    Friend WithEvents LinkAddin7 As LinkLabel
    Friend WithEvents LinkAddin8 As LinkLabel
    Friend WithEvents LinkAddin9 As LinkLabel
    Friend WithEvents LinkAddin10 As LinkLabel
    Friend WithEvents LinkAddin11 As LinkLabel
    Friend WithEvents LinkAddin12 As LinkLabel
    Friend WithEvents LinkAddin13 As LinkLabel
    Friend WithEvents LinkAddin14 As LinkLabel
    Friend WithEvents LinkAddin15 As LinkLabel

    Private Sub InitializeComponent()
        TabControl1 = New TabControl()
        TabGeneral = New TabPage()
        TabGeneral.Text = "General"
        TabControl1.TabPages.Add(TabGeneral)
        TabFolderPaths = New TabPage()
        TabFolderPaths.Text = "Folder Paths"
        TabControl1.TabPages.Add(TabFolderPaths)
        TabStartupSwitches = New TabPage()
        TabStartupSwitches.Text = "Startup Switches"
        TabControl1.TabPages.Add(TabStartupSwitches)
        TabMRU = New TabPage()
        TabMRU.Text = "MRU"
        TabControl1.TabPages.Add(TabMRU)
        TabBlockedAttachments = New TabPage()
        TabBlockedAttachments.Text = "Blocked Attachments"
        TabControl1.TabPages.Add(TabBlockedAttachments)
        TabNewMailAlert = New TabPage()
        TabNewMailAlert.Text = "New Mail Alert"
        TabControl1.TabPages.Add(TabNewMailAlert)
        TabLinks = New TabPage()
        TabLinks.Text = "Links"
        TabControl1.TabPages.Add(TabLinks)
        PicIcon = New PictureBox()
        PicIcon.Location = New Point(20, 20)
        PicIcon.Size = New Size(48, 48)
        lblFamily = New Label()
        lblFamily.Text = ""
        lblFamily.Location = New Point(80, 35)
        lblFamily.AutoSize = True
        Label1 = New Label()
        Label1.Text = "Product:"
        Label1.Location = New Point(20, 90)
        Label1.AutoSize = True
        Label39 = New Label()
        Label39.Text = ""
        Label39.Location = New Point(160, 90)
        Label39.AutoSize = True
        Label2 = New Label()
        Label2.Text = "File version:"
        Label2.Location = New Point(20, 115)
        Label2.AutoSize = True
        Label40 = New Label()
        Label40.Text = ""
        Label40.Location = New Point(160, 115)
        Label40.AutoSize = True
        Label4 = New Label()
        Label4.Text = "File date:"
        Label4.Location = New Point(20, 140)
        Label4.AutoSize = True
        Label41 = New Label()
        Label41.Text = ""
        Label41.Location = New Point(160, 140)
        Label41.AutoSize = True
        Label5 = New Label()
        Label5.Text = "Installation type:"
        Label5.Location = New Point(20, 165)
        Label5.AutoSize = True
        Label42 = New Label()
        Label42.Text = ""
        Label42.Location = New Point(160, 165)
        Label42.AutoSize = True
        Label6 = New Label()
        Label6.Text = "Office bitness:"
        Label6.Location = New Point(20, 190)
        Label6.AutoSize = True
        Label43 = New Label()
        Label43.Text = ""
        Label43.Location = New Point(160, 190)
        Label43.AutoSize = True
        Label7 = New Label()
        Label7.Text = "Windows bitness:"
        Label7.Location = New Point(20, 215)
        Label7.AutoSize = True
        Label44 = New Label()
        Label44.Text = ""
        Label44.Location = New Point(160, 215)
        Label44.AutoSize = True
        btnMailSetup = New Button()
        btnMailSetup.Text = "Mail setup"
        btnMailSetup.Location = New Point(20, 260)
        btnMailSetup.Size = New Size(180, 25)
        btnScanpst = New Button()
        btnScanpst.Text = "Scanpst"
        btnScanpst.Location = New Point(220, 260)
        btnScanpst.Size = New Size(180, 25)
        btnScanost = New Button()
        btnScanost.Text = "Scanost"
        btnScanost.Location = New Point(420, 260)
        btnScanost.Size = New Size(180, 25)
        btnEventViewer = New Button()
        btnEventViewer.Text = "Event Viewer"
        btnEventViewer.Location = New Point(20, 295)
        btnEventViewer.Size = New Size(180, 25)
        btnRegedit = New Button()
        btnRegedit.Text = "Registry Editor"
        btnRegedit.Location = New Point(220, 295)
        btnRegedit.Size = New Size(180, 25)
        btnSafeMode = New Button()
        btnSafeMode.Text = "Outlook safe mode"
        btnSafeMode.Location = New Point(420, 295)
        btnSafeMode.Size = New Size(180, 25)
        lblFolderOutlook = New Label()
        lblFolderOutlook.Text = "Outlook program"
        lblFolderOutlook.Location = New Point(10, 18)
        lblFolderOutlook.AutoSize = True
        txtFolderOutlook = New TextBox()
        txtFolderOutlook.Location = New Point(130, 15)
        txtFolderOutlook.Size = New Size(480, 20)
        lblFolderRoaming = New Label()
        lblFolderRoaming.Text = "Roaming"
        lblFolderRoaming.Location = New Point(10, 48)
        lblFolderRoaming.AutoSize = True
        txtFolderRoaming = New TextBox()
        txtFolderRoaming.Location = New Point(130, 45)
        txtFolderRoaming.Size = New Size(480, 20)
        lblFolderLocal = New Label()
        lblFolderLocal.Text = "Local"
        lblFolderLocal.Location = New Point(10, 78)
        lblFolderLocal.AutoSize = True
        txtFolderLocal = New TextBox()
        txtFolderLocal.Location = New Point(130, 75)
        txtFolderLocal.Size = New Size(480, 20)
        lblFolderForms = New Label()
        lblFolderForms.Text = "Forms"
        lblFolderForms.Location = New Point(10, 108)
        lblFolderForms.AutoSize = True
        txtFolderForms = New TextBox()
        txtFolderForms.Location = New Point(130, 105)
        txtFolderForms.Size = New Size(480, 20)
        lblFolderSignatures = New Label()
        lblFolderSignatures.Text = "Signatures"
        lblFolderSignatures.Location = New Point(10, 138)
        lblFolderSignatures.AutoSize = True
        txtFolderSignatures = New TextBox()
        txtFolderSignatures.Location = New Point(130, 135)
        txtFolderSignatures.Size = New Size(480, 20)
        lblFolderStationery = New Label()
        lblFolderStationery.Text = "Stationery"
        lblFolderStationery.Location = New Point(10, 168)
        lblFolderStationery.AutoSize = True
        txtFolderStationery = New TextBox()
        txtFolderStationery.Location = New Point(130, 165)
        txtFolderStationery.Size = New Size(480, 20)
        lblFolderTemplates = New Label()
        lblFolderTemplates.Text = "Templates"
        lblFolderTemplates.Location = New Point(10, 198)
        lblFolderTemplates.AutoSize = True
        txtFolderTemplates = New TextBox()
        txtFolderTemplates.Location = New Point(130, 195)
        txtFolderTemplates.Size = New Size(480, 20)
        lblFolderSecureTemp = New Label()
        lblFolderSecureTemp.Text = "SecureTemp"
        lblFolderSecureTemp.Location = New Point(10, 228)
        lblFolderSecureTemp.AutoSize = True
        txtFolderSecureTemp = New TextBox()
        txtFolderSecureTemp.Location = New Point(130, 225)
        txtFolderSecureTemp.Size = New Size(480, 20)
        btnOpenOutlookFolder = New Button()
        btnOpenOutlookFolder.Text = "Open Outlook folder"
        btnOpenOutlookFolder.Location = New Point(130, 265)
        btnOpenOutlookFolder.Size = New Size(180, 25)
        btnEmptySecureTemp = New Button()
        btnEmptySecureTemp.Text = "Empty SecureTemp folder"
        btnEmptySecureTemp.Location = New Point(330, 265)
        btnEmptySecureTemp.Size = New Size(180, 25)
        RadioButton101 = New RadioButton()
        RadioButton101.Text = "outlook.exe (no switch)"
        RadioButton101.Location = New Point(10, 10)
        RadioButton101.AutoSize = True
        RadioButton101.Checked = True
        RadioButton105 = New RadioButton()
        RadioButton105.Text = "/cleandmrecords"
        RadioButton105.Location = New Point(10, 35)
        RadioButton105.AutoSize = True
        RadioButton106 = New RadioButton()
        RadioButton106.Text = "/cleanfreebusy"
        RadioButton106.Location = New Point(10, 60)
        RadioButton106.AutoSize = True
        RadioButton107 = New RadioButton()
        RadioButton107.Text = "/cleanschedplus"
        RadioButton107.Location = New Point(10, 85)
        RadioButton107.AutoSize = True
        RadioButton115 = New RadioButton()
        RadioButton115.Text = "/nocustomize"
        RadioButton115.Location = New Point(10, 110)
        RadioButton115.AutoSize = True
        RadioButton119 = New RadioButton()
        RadioButton119.Text = "/cleanconvongoingactions"
        RadioButton119.Location = New Point(10, 135)
        RadioButton119.AutoSize = True
        RadioButton120 = New RadioButton()
        RadioButton120.Text = "/cleanweather"
        RadioButton120.Location = New Point(10, 160)
        RadioButton120.AutoSize = True
        RadioButton121 = New RadioButton()
        RadioButton121.Text = "/resetquicksteps"
        RadioButton121.Location = New Point(10, 185)
        RadioButton121.AutoSize = True
        RadioButton204 = New RadioButton()
        RadioButton204.Text = "/nopreview"
        RadioButton204.Location = New Point(220, 35)
        RadioButton204.AutoSize = True
        RadioButton205 = New RadioButton()
        RadioButton205.Text = "/cleanprofile"
        RadioButton205.Location = New Point(220, 60)
        RadioButton205.AutoSize = True
        RadioButton209 = New RadioButton()
        RadioButton209.Text = "/cleanpst"
        RadioButton209.Location = New Point(220, 85)
        RadioButton209.AutoSize = True
        RadioButton218 = New RadioButton()
        RadioButton218.Text = "/restore"
        RadioButton218.Location = New Point(220, 110)
        RadioButton218.AutoSize = True
        RadioButton219 = New RadioButton()
        RadioButton219.Text = "/importnk2"
        RadioButton219.Location = New Point(220, 135)
        RadioButton219.AutoSize = True
        RadioButton220 = New RadioButton()
        RadioButton220.Text = "/pim"
        RadioButton220.Location = New Point(220, 160)
        RadioButton220.AutoSize = True
        RadioButton309 = New RadioButton()
        RadioButton309.Text = "/cleanautocompletecache"
        RadioButton309.Location = New Point(430, 35)
        RadioButton309.AutoSize = True
        Label8 = New Label()
        Label8.Text = "Switch:"
        Label8.Location = New Point(10, 230)
        Label8.AutoSize = True
        Label3 = New Label()
        Label3.Text = ""
        Label3.Location = New Point(70, 230)
        Label3.AutoSize = True
        btnCopyCommandLine = New Button()
        btnCopyCommandLine.Text = "Copy to clipboard"
        btnCopyCommandLine.Location = New Point(10, 265)
        btnCopyCommandLine.Size = New Size(180, 25)
        btnStartOutlook = New Button()
        btnStartOutlook.Text = "Start Outlook"
        btnStartOutlook.Location = New Point(210, 265)
        btnStartOutlook.Size = New Size(180, 25)
        Label9 = New Label()
        Label9.Text = "Outlook 2007"
        Label9.Location = New Point(10, 8)
        Label9.AutoSize = True
        ComboBox1 = New ComboBox()
        ComboBox1.Location = New Point(10, 28)
        ComboBox1.Size = New Size(195, 21)
        Button9 = New Button()
        Button9.Name = "Button9"
        Button9.Text = "Top level folder MRU"
        Button9.Location = New Point(10, 58)
        Button9.Size = New Size(195, 23)
        Button10 = New Button()
        Button10.Name = "Button10"
        Button10.Text = "Contacts folder MRU"
        Button10.Location = New Point(10, 85)
        Button10.Size = New Size(195, 23)
        Button11 = New Button()
        Button11.Name = "Button11"
        Button11.Text = "Calendar folder MRU"
        Button11.Location = New Point(10, 112)
        Button11.Size = New Size(195, 23)
        Button12 = New Button()
        Button12.Name = "Button12"
        Button12.Text = "Tasks folder MRU"
        Button12.Location = New Point(10, 139)
        Button12.Size = New Size(195, 23)
        Button25 = New Button()
        Button25.Name = "Button25"
        Button25.Text = "101f0445"
        Button25.Location = New Point(10, 166)
        Button25.Size = New Size(195, 23)
        Button27 = New Button()
        Button27.Name = "Button27"
        Button27.Text = "101f042b"
        Button27.Location = New Point(10, 193)
        Button27.Size = New Size(195, 23)
        Button28 = New Button()
        Button28.Name = "Button28"
        Button28.Text = "101f0449"
        Button28.Location = New Point(10, 220)
        Button28.Size = New Size(195, 23)
        Button5 = New Button()
        Button5.Name = "Button5"
        Button5.Text = "Clear Quickfind MRU"
        Button5.Location = New Point(10, 247)
        Button5.Size = New Size(195, 23)
        Button6 = New Button()
        Button6.Name = "Button6"
        Button6.Text = "Clear attachment location MRU"
        Button6.Location = New Point(10, 274)
        Button6.Size = New Size(195, 23)
        Button7 = New Button()
        Button7.Name = "Button7"
        Button7.Text = "Clear Quick Navigation MRU"
        Button7.Location = New Point(10, 301)
        Button7.Size = New Size(195, 23)
        Button8 = New Button()
        Button8.Name = "Button8"
        Button8.Text = "Clear People Search MRU"
        Button8.Location = New Point(10, 328)
        Button8.Size = New Size(195, 23)
        Label10 = New Label()
        Label10.Text = "Outlook 2010"
        Label10.Location = New Point(215, 8)
        Label10.AutoSize = True
        ComboBox2 = New ComboBox()
        ComboBox2.Location = New Point(215, 28)
        ComboBox2.Size = New Size(195, 21)
        Button45 = New Button()
        Button45.Name = "Button45"
        Button45.Text = "Tasks folder MRU"
        Button45.Location = New Point(215, 58)
        Button45.Size = New Size(195, 23)
        Button39 = New Button()
        Button39.Name = "Button39"
        Button39.Text = "Contacts folder MRU"
        Button39.Location = New Point(215, 85)
        Button39.Size = New Size(195, 23)
        Button3 = New Button()
        Button3.Name = "Button3"
        Button3.Text = "101f0449"
        Button3.Location = New Point(215, 112)
        Button3.Size = New Size(195, 23)
        Button38 = New Button()
        Button38.Name = "Button38"
        Button38.Text = "Top level folder MRU"
        Button38.Location = New Point(215, 139)
        Button38.Size = New Size(195, 23)
        Button35 = New Button()
        Button35.Name = "Button35"
        Button35.Text = "101f042b"
        Button35.Location = New Point(215, 166)
        Button35.Size = New Size(195, 23)
        Button36 = New Button()
        Button36.Name = "Button36"
        Button36.Text = "101f0445"
        Button36.Location = New Point(215, 193)
        Button36.Size = New Size(195, 23)
        Button48 = New Button()
        Button48.Name = "Button48"
        Button48.Text = "Clear attachment location MRU"
        Button48.Location = New Point(215, 220)
        Button48.Size = New Size(195, 23)
        Button47 = New Button()
        Button47.Name = "Button47"
        Button47.Text = "Clear Quick Navigation MRU"
        Button47.Location = New Point(215, 247)
        Button47.Size = New Size(195, 23)
        Button46 = New Button()
        Button46.Name = "Button46"
        Button46.Text = "Clear People Search MRU"
        Button46.Location = New Point(215, 274)
        Button46.Size = New Size(195, 23)
        Button40 = New Button()
        Button40.Name = "Button40"
        Button40.Text = "Namespaces"
        Button40.Location = New Point(215, 301)
        Button40.Size = New Size(195, 23)
        Label11 = New Label()
        Label11.Text = "Outlook 2013 and later"
        Label11.Location = New Point(420, 8)
        Label11.AutoSize = True
        ComboBox3 = New ComboBox()
        ComboBox3.Location = New Point(420, 28)
        ComboBox3.Size = New Size(195, 21)
        Button57 = New Button()
        Button57.Name = "Button57"
        Button57.Text = "Tasks folder MRU"
        Button57.Location = New Point(420, 58)
        Button57.Size = New Size(195, 23)
        Button55 = New Button()
        Button55.Name = "Button55"
        Button55.Text = "Contacts folder MRU"
        Button55.Location = New Point(420, 85)
        Button55.Size = New Size(195, 23)
        Button51 = New Button()
        Button51.Name = "Button51"
        Button51.Text = "101f042b"
        Button51.Location = New Point(420, 112)
        Button51.Size = New Size(195, 23)
        Button50 = New Button()
        Button50.Name = "Button50"
        Button50.Text = "101f0449"
        Button50.Location = New Point(420, 139)
        Button50.Size = New Size(195, 23)
        Button52 = New Button()
        Button52.Name = "Button52"
        Button52.Text = "101f0445"
        Button52.Location = New Point(420, 166)
        Button52.Size = New Size(195, 23)
        Button61 = New Button()
        Button61.Name = "Button61"
        Button61.Text = "101f0460"
        Button61.Location = New Point(420, 193)
        Button61.Size = New Size(195, 23)
        Button62 = New Button()
        Button62.Name = "Button62"
        Button62.Text = "101f0461"
        Button62.Location = New Point(420, 220)
        Button62.Size = New Size(195, 23)
        Button63 = New Button()
        Button63.Name = "Button63"
        Button63.Text = "101f0462"
        Button63.Location = New Point(420, 247)
        Button63.Size = New Size(195, 23)
        Button64 = New Button()
        Button64.Name = "Button64"
        Button64.Text = "101f0463"
        Button64.Location = New Point(420, 274)
        Button64.Size = New Size(195, 23)
        Button59 = New Button()
        Button59.Name = "Button59"
        Button59.Text = "Clear attachment location MRU"
        Button59.Location = New Point(420, 301)
        Button59.Size = New Size(195, 23)
        Button58 = New Button()
        Button58.Name = "Button58"
        Button58.Text = "Clear Quick Navigation MRU"
        Button58.Location = New Point(420, 328)
        Button58.Size = New Size(195, 23)
        Button56 = New Button()
        Button56.Name = "Button56"
        Button56.Text = "Clear People Search MRU"
        Button56.Location = New Point(420, 355)
        Button56.Size = New Size(195, 23)
        Button54 = New Button()
        Button54.Name = "Button54"
        Button54.Text = "Namespaces"
        Button54.Location = New Point(420, 382)
        Button54.Size = New Size(195, 23)
        lblProfileKey = New Label()
        lblProfileKey.Text = ""
        lblProfileKey.Location = New Point(10, 415)
        lblProfileKey.AutoSize = True
        clbBlocked = New CheckedListBox()
        clbBlocked.Location = New Point(10, 10)
        clbBlocked.Size = New Size(300, 400)
        clbBlocked.CheckOnClick = True
        clbBlocked.Items.AddRange(New Object() {".ade", ".adp", ".app", ".asp", ".bas", ".bat", ".cer", ".chm", ".cmd", ".cnt", ".com", ".cpl", ".crt", ".csh", ".der", ".exe", ".fxp", ".gadget", ".hlp", ".hpj", ".hta", ".inf", ".ins", ".isp", ".its", ".js", ".jse", ".ksh", ".lnk", ".mad", ".maf", ".mag", ".mam", ".maq", ".mar", ".mas", ".mat", ".mau", ".mav", ".maw", ".mda", ".mdb", ".mde", ".mdt", ".mdw", ".mdz", ".msc", ".msh", ".msh1", ".msh2", ".mshxml", ".msh1xml", ".msh2xml", ".msi", ".msp", ".mst", ".ops", ".osd", ".pcd", ".pif", ".plg", ".prf", ".prg", ".ps1", ".ps1xml", ".ps2", ".ps2xml", ".psc1", ".psc2", ".pst", ".reg", ".scf", ".scr", ".sct", ".shb", ".shs", ".tmp", ".url", ".vb", ".vbe", ".vbs", ".vsmacros", ".vsw", ".ws", ".wsc", ".wsf", ".wsh", ".xnk"})
        Button20 = New Button()
        Button20.Text = "Save"
        Button20.Location = New Point(330, 10)
        Button20.Size = New Size(120, 25)
        Label12 = New Label()
        Label12.Text = "Days"
        Label12.Location = New Point(10, 10)
        Label12.AutoSize = True
        nudNMADays = New NumericUpDown()
        nudNMADays.Location = New Point(10, 30)
        nudNMADays.Size = New Size(80, 20)
        nudNMADays.Maximum = 49
        Label13 = New Label()
        Label13.Text = "Hours"
        Label13.Location = New Point(110, 10)
        Label13.AutoSize = True
        nudNMAHours = New NumericUpDown()
        nudNMAHours.Location = New Point(110, 30)
        nudNMAHours.Size = New Size(80, 20)
        nudNMAHours.Maximum = 23
        Label14 = New Label()
        Label14.Text = "Minutes"
        Label14.Location = New Point(210, 10)
        Label14.AutoSize = True
        nudNMAMinutes = New NumericUpDown()
        nudNMAMinutes.Location = New Point(210, 30)
        nudNMAMinutes.Size = New Size(80, 20)
        nudNMAMinutes.Maximum = 59
        Label15 = New Label()
        Label15.Text = "Seconds"
        Label15.Location = New Point(310, 10)
        Label15.AutoSize = True
        nudNMASeconds = New NumericUpDown()
        nudNMASeconds.Location = New Point(310, 30)
        nudNMASeconds.Size = New Size(80, 20)
        nudNMASeconds.Maximum = 59
        Label16 = New Label()
        Label16.Text = "Milliseconds"
        Label16.Location = New Point(410, 10)
        Label16.AutoSize = True
        nudNMAMilliseconds = New NumericUpDown()
        nudNMAMilliseconds.Location = New Point(410, 30)
        nudNMAMilliseconds.Size = New Size(80, 20)
        nudNMAMilliseconds.Maximum = 999
        Label17 = New Label()
        Label17.Text = "Registry value (TimeOn):"
        Label17.Location = New Point(10, 70)
        Label17.AutoSize = True
        nudNMARegsetting = New NumericUpDown()
        nudNMARegsetting.Location = New Point(10, 90)
        nudNMARegsetting.Size = New Size(150, 20)
        nudNMARegsetting.Maximum = 4294967295D
        Label18 = New Label()
        Label18.Text = "Transparency:"
        Label18.Location = New Point(10, 130)
        Label18.AutoSize = True
        TrackBar1 = New TrackBar()
        TrackBar1.Location = New Point(10, 150)
        TrackBar1.Size = New Size(300, 45)
        TrackBar1.Maximum = 100
        TrackBar1.TickFrequency = 10
        Label24 = New Label()
        Label24.Text = ""
        Label24.Location = New Point(320, 155)
        Label24.AutoSize = True
        Button22 = New Button()
        Button22.Text = "Save"
        Button22.Location = New Point(10, 210)
        Button22.Size = New Size(120, 25)
        LinkHTO1 = New LinkLabel()
        LinkHTO1.Name = "LinkHTO1"
        LinkHTO1.Text = "Backup and restore"
        LinkHTO1.Location = New Point(10, 10)
        LinkHTO1.AutoSize = True
        LinkHTO2 = New LinkLabel()
        LinkHTO2.Name = "LinkHTO2"
        LinkHTO2.Text = "Signatures"
        LinkHTO2.Location = New Point(10, 35)
        LinkHTO2.AutoSize = True
        LinkHTO3 = New LinkLabel()
        LinkHTO3.Name = "LinkHTO3"
        LinkHTO3.Text = "Outlook doesn't start"
        LinkHTO3.Location = New Point(10, 60)
        LinkHTO3.AutoSize = True
        LinkHTO4 = New LinkLabel()
        LinkHTO4.Name = "LinkHTO4"
        LinkHTO4.Text = "Outlook doesn't close"
        LinkHTO4.Location = New Point(10, 85)
        LinkHTO4.AutoSize = True
        LinkHTO5 = New LinkLabel()
        LinkHTO5.Name = "LinkHTO5"
        LinkHTO5.Text = "Using scanpst"
        LinkHTO5.Location = New Point(10, 110)
        LinkHTO5.AutoSize = True
        LinkHTO6 = New LinkLabel()
        LinkHTO6.Name = "LinkHTO6"
        LinkHTO6.Text = "Mail merge"
        LinkHTO6.Location = New Point(10, 135)
        LinkHTO6.AutoSize = True
        LinkHTO7 = New LinkLabel()
        LinkHTO7.Name = "LinkHTO7"
        LinkHTO7.Text = "Account settings"
        LinkHTO7.Location = New Point(10, 160)
        LinkHTO7.AutoSize = True
        LinkHTO8 = New LinkLabel()
        LinkHTO8.Name = "LinkHTO8"
        LinkHTO8.Text = "Clean up your mailbox"
        LinkHTO8.Location = New Point(10, 185)
        LinkHTO8.AutoSize = True
        LinkHTO9 = New LinkLabel()
        LinkHTO9.Name = "LinkHTO9"
        LinkHTO9.Text = "Font size and color"
        LinkHTO9.Location = New Point(10, 210)
        LinkHTO9.AutoSize = True
        LinkHTO10 = New LinkLabel()
        LinkHTO10.Name = "LinkHTO10"
        LinkHTO10.Text = "Out of Office Assistant"
        LinkHTO10.Location = New Point(10, 235)
        LinkHTO10.AutoSize = True
        LinkMSO1 = New LinkLabel()
        LinkMSO1.Name = "LinkMSO1"
        LinkMSO1.Text = "FAQ 250"
        LinkMSO1.Location = New Point(215, 10)
        LinkMSO1.AutoSize = True
        LinkMSO2 = New LinkLabel()
        LinkMSO2.Name = "LinkMSO2"
        LinkMSO2.Text = "FAQ 598"
        LinkMSO2.Location = New Point(215, 35)
        LinkMSO2.AutoSize = True
        LinkMSO3 = New LinkLabel()
        LinkMSO3.Name = "LinkMSO3"
        LinkMSO3.Text = "FAQ 47"
        LinkMSO3.Location = New Point(215, 60)
        LinkMSO3.AutoSize = True
        LinkMSO4 = New LinkLabel()
        LinkMSO4.Name = "LinkMSO4"
        LinkMSO4.Text = "FAQ 444"
        LinkMSO4.Location = New Point(215, 85)
        LinkMSO4.AutoSize = True
        LinkMSO5 = New LinkLabel()
        LinkMSO5.Name = "LinkMSO5"
        LinkMSO5.Text = "FAQ 88"
        LinkMSO5.Location = New Point(215, 110)
        LinkMSO5.AutoSize = True
        LinkMSO6 = New LinkLabel()
        LinkMSO6.Name = "LinkMSO6"
        LinkMSO6.Text = "FAQ 74"
        LinkMSO6.Location = New Point(215, 135)
        LinkMSO6.AutoSize = True
        LinkAddin1 = New LinkLabel()
        LinkAddin1.Name = "LinkAddin1"
        LinkAddin1.Text = "Sperry AttachSave"
        LinkAddin1.Location = New Point(420, 10)
        LinkAddin1.AutoSize = True
        LinkAddin2 = New LinkLabel()
        LinkAddin2.Name = "LinkAddin2"
        LinkAddin2.Text = "Sperry Duplicate Email"
        LinkAddin2.Location = New Point(420, 35)
        LinkAddin2.AutoSize = True
        LinkAddin3 = New LinkLabel()
        LinkAddin3.Name = "LinkAddin3"
        LinkAddin3.Text = "Sperry Save as PDF"
        LinkAddin3.Location = New Point(420, 60)
        LinkAddin3.AutoSize = True
        LinkAddin4 = New LinkLabel()
        LinkAddin4.Name = "LinkAddin4"
        LinkAddin4.Text = "Sperry vCard Converter"
        LinkAddin4.Location = New Point(420, 85)
        LinkAddin4.AutoSize = True
        LinkAddin5 = New LinkLabel()
        LinkAddin5.Name = "LinkAddin5"
        LinkAddin5.Text = "Sperry add-ins"
        LinkAddin5.Location = New Point(420, 110)
        LinkAddin5.AutoSize = True
        LinkAddin6 = New LinkLabel()
        LinkAddin6.Name = "LinkAddin6"
        LinkAddin6.Text = "MAPILab Add Contacts"
        LinkAddin6.Location = New Point(420, 135)
        LinkAddin6.AutoSize = True
        LinkAddin7 = New LinkLabel()
        LinkAddin7.Name = "LinkAddin7"
        LinkAddin7.Text = "MAPILab Follow-up"
        LinkAddin7.Location = New Point(420, 160)
        LinkAddin7.AutoSize = True
        LinkAddin8 = New LinkLabel()
        LinkAddin8.Name = "LinkAddin8"
        LinkAddin8.Text = "MAPILab Mail Merge"
        LinkAddin8.Location = New Point(420, 185)
        LinkAddin8.AutoSize = True
        LinkAddin9 = New LinkLabel()
        LinkAddin9.Name = "LinkAddin9"
        LinkAddin9.Text = "MAPILab Toolbox"
        LinkAddin9.Location = New Point(420, 210)
        LinkAddin9.AutoSize = True
        LinkAddin10 = New LinkLabel()
        LinkAddin10.Name = "LinkAddin10"
        LinkAddin10.Text = "MAPILab add-ins"
        LinkAddin10.Location = New Point(420, 235)
        LinkAddin10.AutoSize = True
        LinkAddin11 = New LinkLabel()
        LinkAddin11.Name = "LinkAddin11"
        LinkAddin11.Text = "CodeTwo Office 365 Migration"
        LinkAddin11.Location = New Point(420, 260)
        LinkAddin11.AutoSize = True
        LinkAddin12 = New LinkLabel()
        LinkAddin12.Name = "LinkAddin12"
        LinkAddin12.Text = "CodeTwo Outlook Sync"
        LinkAddin12.Location = New Point(420, 285)
        LinkAddin12.AutoSize = True
        LinkAddin13 = New LinkLabel()
        LinkAddin13.Name = "LinkAddin13"
        LinkAddin13.Text = "DataNumen Outlook Repair"
        LinkAddin13.Location = New Point(420, 310)
        LinkAddin13.AutoSize = True
        LinkAddin14 = New LinkLabel()
        LinkAddin14.Name = "LinkAddin14"
        LinkAddin14.Text = "Dimastr Proxy Manager"
        LinkAddin14.Location = New Point(420, 335)
        LinkAddin14.AutoSize = True
        LinkAddin15 = New LinkLabel()
        LinkAddin15.Name = "LinkAddin15"
        LinkAddin15.Text = "More add-ins"
        LinkAddin15.Location = New Point(420, 360)
        LinkAddin15.AutoSize = True
        TabGeneral.Controls.AddRange(New Control() {PicIcon, lblFamily, Label1, Label39, Label2, Label40, Label4, Label41, Label5, Label42, Label6, Label43, Label7, Label44, btnMailSetup, btnScanpst, btnScanost, btnEventViewer, btnRegedit, btnSafeMode})
        TabFolderPaths.Controls.AddRange(New Control() {lblFolderOutlook, txtFolderOutlook, lblFolderRoaming, txtFolderRoaming, lblFolderLocal, txtFolderLocal, lblFolderForms, txtFolderForms, lblFolderSignatures, txtFolderSignatures, lblFolderStationery, txtFolderStationery, lblFolderTemplates, txtFolderTemplates, lblFolderSecureTemp, txtFolderSecureTemp, btnOpenOutlookFolder, btnEmptySecureTemp})
        TabStartupSwitches.Controls.AddRange(New Control() {RadioButton101, RadioButton105, RadioButton106, RadioButton107, RadioButton115, RadioButton119, RadioButton120, RadioButton121, RadioButton204, RadioButton205, RadioButton209, RadioButton218, RadioButton219, RadioButton220, RadioButton309, Label8, Label3, btnCopyCommandLine, btnStartOutlook})
        TabMRU.Controls.AddRange(New Control() {Label9, ComboBox1, Button9, Button10, Button11, Button12, Button25, Button27, Button28, Button5, Button6, Button7, Button8, Label10, ComboBox2, Button45, Button39, Button3, Button38, Button35, Button36, Button48, Button47, Button46, Button40, Label11, ComboBox3, Button57, Button55, Button51, Button50, Button52, Button61, Button62, Button63, Button64, Button59, Button58, Button56, Button54, lblProfileKey})
        TabBlockedAttachments.Controls.AddRange(New Control() {clbBlocked, Button20})
        TabNewMailAlert.Controls.AddRange(New Control() {Label12, nudNMADays, Label13, nudNMAHours, Label14, nudNMAMinutes, Label15, nudNMASeconds, Label16, nudNMAMilliseconds, Label17, nudNMARegsetting, Label18, TrackBar1, Label24, Button22})
        TabLinks.Controls.AddRange(New Control() {LinkHTO1, LinkHTO2, LinkHTO3, LinkHTO4, LinkHTO5, LinkHTO6, LinkHTO7, LinkHTO8, LinkHTO9, LinkHTO10, LinkMSO1, LinkMSO2, LinkMSO3, LinkMSO4, LinkMSO5, LinkMSO6, LinkAddin1, LinkAddin2, LinkAddin3, LinkAddin4, LinkAddin5, LinkAddin6, LinkAddin7, LinkAddin8, LinkAddin9, LinkAddin10, LinkAddin11, LinkAddin12, LinkAddin13, LinkAddin14, LinkAddin15})
        TabControl1.Dock = DockStyle.Fill
        ClientSize = New Size(640, 480)
        Text = "OutlookTools"
        Controls.Add(TabControl1)
    End Sub
End Class
