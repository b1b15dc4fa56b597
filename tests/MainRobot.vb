' Runs the main program (001_Oberflche) in this process for one test scenario; the tests start it
' as a child (End stops the process, and the modules keep their state). Arguments: main, the
' scenario as Class.Method, then set:SECTION:KEY=VALUE settings and the program's own arguments.
' The scenario runs on the UI thread once Form1 has loaded and is shown, with the form as argument;
' message boxes are printed as BOX lines and answered with the next of Answers, else OK/Yes; other
' dialogs as FORM lines: an InputBox gets the next of Answers, the print dialog OK, others are closed.
' The child prints PASS, or FAIL and the exception, and exits.
Module MainRobot
    Public Answers As New Queue(Of String)
    Private window As Oberfläche.Form1
    Private scenario As Reflection.MethodInfo
    Private started, shown As Boolean

    Sub Run(ByVal args() As String)
        For Each a As String In args.Skip(2)
            If a.StartsWith("set:") Then
                Dim p() As String = a.Substring(4).Split(New Char() {":"c}, 2)
                Dim kv() As String = p(1).Split(New Char() {"="c}, 2)
                SaveSetting("WELBETOR", p(0), kv(0), kv(1))
            End If
        Next
        Dim name() As String = args(1).Split("."c)
        scenario = GetType(MainRobot).Assembly.GetType("Tests." & name(0)).GetMethod(name(1))
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, AddressOf Tick
        t.Start()
        window = New Oberfläche.Form1
        AddHandler window.Shown, Sub() shown = True
        Application.Run(window)
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        ' The newest box first: a box shown while another waits is the one in front.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().Reverse()
            Dim text As Reflection.FieldInfo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            If text IsNot Nothing AndAlso f.Visible Then
                Console.WriteLine("BOX " & CStr(text.GetValue(f)).Replace(vbCrLf, " | ").Replace(vbLf, " | "))
                Dim answer As String = If(Answers.Count > 0, Answers.Dequeue(), "Yes")
                For Each c As Control In f.Controls
                    If TypeOf c Is Button AndAlso (c.Text = answer Or c.Text = "OK") Then CType(c, Button).PerformClick() : Exit For
                Next
                Return
            ElseIf f.Visible AndAlso f.Modal Then
                Console.WriteLine("FORM " & f.Text)
                For Each c As Control In f.Controls
                    If TypeOf c Is TextBox AndAlso f.GetType().Name <> "DialogForm" Then c.Text = Answers.Dequeue()
                Next
                If f.AcceptButton IsNot Nothing Then f.AcceptButton.PerformClick() Else f.Close()
                Return
            End If
        Next
        If started OrElse Not shown Then Return
        started = True
        window.BeginInvoke(New MethodInvoker(AddressOf RunScenario))
    End Sub

    ' From the message queue, not inside Tick, so that Tick still answers the boxes it shows.
    Private Sub RunScenario()
        Dim code As Integer = 0
        Try
            scenario.Invoke(Nothing, New Object() {window})
            Console.WriteLine("PASS")
        Catch ex As Exception
            Console.WriteLine("FAIL " & If(ex.InnerException, ex).ToString())
            code = 1
        End Try
        Console.Out.Flush()
        Environment.Exit(code)
    End Sub

    ' Raises a control's event as a user's action would (e.g. "LostFocus", "TextChanged").
    Public Sub Fire(ByVal c As Control, ByVal eventName As String)
        Dim m As Reflection.MethodInfo = c.GetType().GetMethod("On" & eventName, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, New Type() {GetType(EventArgs)}, Nothing)
        m.Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    ' Starts Tests.exe as a child for Class.Method in a new folder (also its HOME, with a db folder)
    ' and returns what it printed.
    Public Function Start(ByVal scenarioName As String, ByVal ParamArray args() As String) As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "main" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(dir, "db"))
        Dim psi As New Diagnostics.ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Tests.exe") & """ main " & scenarioName & " " &
            String.Join(" ", Array.ConvertAll(args, Function(a) """" & a & """")))
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        psi.WorkingDirectory = dir
        psi.EnvironmentVariables("HOME") = dir
        Using p As Diagnostics.Process = Diagnostics.Process.Start(psi)
            Dim output = p.StandardOutput.ReadToEndAsync()
            If Not p.WaitForExit(120000) Then p.Kill()
            Start = output.Result
        End Using
        Try
            Directory.Delete(dir, True)
        Catch ex As IOException
        End Try
    End Function

    ' Runs the scenario in a child and fails with its output unless it passed.
    Public Function Pass(ByVal scenarioName As String, ByVal ParamArray args() As String) As String
        Dim seen As String = Start(scenarioName, args)
        Assert.True(seen.Contains("PASS" & vbLf) OrElse seen.Contains("PASS" & vbCrLf), seen)
        Return seen
    End Function
End Module
