' Test helpers: the program's window started once, the stand-ins' log, and answers to message boxes.
' The tests share Form1 and the registry, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Helpers
    Public Const Office As String = "Software\Microsoft\Office\16.0\"

    ''' <summary>Form1's default instance, which the modules write to, shown once so that Form1_Load runs.</summary>
    Public Function StartedForm() As Form1
        Dim form = Global.OutlookTools.My.MyProject.Forms.Form1
        If Not form.Created Then form.Show()
        Return form
    End Function

    ''' <summary>Clicks a button on its tab page, as a user does; a button on a hidden page takes no click.</summary>
    Public Sub Press(button As Button)
        StartedForm().TabControl1.SelectedTab = DirectCast(button.Parent, TabPage)
        button.PerformClick()
    End Sub

    ''' <summary>Runs action and returns the line it added to the stand-ins' calls.log.</summary>
    Public Function LoggedBy(action As Action) As String
        Dim log = Path.Combine(Environment.GetEnvironmentVariable("windir"), "..", "calls.log")
        Dim before = File.ReadAllLines(log).Length
        action()
        For wait = 1 To 100
            Dim lines = File.ReadAllLines(log)
            If lines.Length > before Then Return lines(before)
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function

    ''' <summary>Runs action, answers each message box it shows with answer, and returns their titles.</summary>
    Public Function Answering(answer As DialogResult, action As Action) As List(Of String)
        Dim titles As New List(Of String)
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       For Each box In Application.OpenForms.Cast(Of Form)().ToList()
                                           If box.Modal Then titles.Add(box.Text) : box.DialogResult = answer
                                       Next
                                   End Sub
            timer.Start()
            action()
        End Using
        Return titles
    End Function
End Module
