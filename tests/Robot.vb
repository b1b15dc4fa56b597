' Runs DRP_Update in this process as a user would (the tests start it as a child: End stops
' the process). Arguments: set:SECTION:KEY=VALUE saves a setting first; do:STEP are the user's
' steps in order: click (Button1), yes/no (answers the next box), file:PATH (picks PATH in the
' open dialog), menu:N (config item N), exit (Button2, else closes the window). Boxes not
' answered by a step get OK/Yes. Prints TITLE/BOX/INFO/LOG lines for the test to check.
Module Robot
    Private window As DRP_UPDATE.DRP_Update
    Private steps As New Queue(Of String)
    Private busy As Boolean

    Sub Main(ByVal args() As String)
        If args.Length > 0 AndAlso args(0) = "main" Then MainRobot.Run(args) : Return
        For Each a As String In args
            If a.StartsWith("set:") Then
                Dim p() As String = a.Substring(4).Split(New Char() {":"c}, 2)
                Dim kv() As String = p(1).Split(New Char() {"="c}, 2)
                SaveSetting("WELBETOR", p(0), kv(0), kv(1))
            ElseIf a.StartsWith("do:") Then
                steps.Enqueue(a.Substring(3))
            End If
        Next
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, AddressOf Tick
        t.Start()
        window = New DRP_UPDATE.DRP_Update
        Application.Run(window)
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        If busy Then Return
        busy = True
        Try
            For Each f As Form In Application.OpenForms
                If f IsNot window Then
                    Answer(f)
                    Return
                End If
            Next
            If window.Visible AndAlso Not Running() Then NextStep()
        Finally
            busy = False
        End Try
    End Sub

    ' A click is running until Button2 shows (the end of Button1_Click).
    Private clicked As Boolean
    Private Function Running() As Boolean
        Return clicked AndAlso Not Find(window, "Button2").Visible
    End Function

    Private Sub NextStep()
        If steps.Count = 0 Then Return
        Dim s As String = steps.Dequeue()
        Console.WriteLine("TITLE " & window.Text)
        If s = "click" Then
            clicked = True
            window.BeginInvoke(New MethodInvoker(AddressOf CType(Find(window, "Button1"), Button).PerformClick))
        ElseIf s.StartsWith("menu:") Then
            window.Menu.MenuItems(0).MenuItems(CInt(s.Substring(5)) - 2).PerformClick()
        ElseIf s = "exit" Then
            Console.WriteLine("INFO " & Find(window, "info").Text.Replace(vbCrLf, " | "))
            Console.WriteLine("LOG " & Find(window, "tbLog").Text.Replace(vbCrLf, " | "))
            Console.Out.Flush()
            If Find(window, "Button2").Visible Then CType(Find(window, "Button2"), Button).PerformClick()
            window.Close()
        Else
            steps = New Queue(Of String)(New String() {s}.Concat(steps))
        End If
    End Sub

    Private Sub Answer(ByVal f As Form)
        Dim s As String = If(steps.Count > 0, steps.Peek(), "")
        If f.GetType().Name = "DialogForm" Then
            ' the open dialog: type the path into the file name box, then Open
            If Not s.StartsWith("file:") Then Return
            steps.Dequeue()
            For Each c As Control In f.Controls
                If TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle <> ComboBoxStyle.DropDownList Then c.Text = s.Substring(5)
            Next
            Press(f, "Open")
            Return
        End If
        Dim text As Object = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
        Console.WriteLine("BOX " & CStr(text).Replace(vbCrLf, " | "))
        If s = "yes" Or s = "no" Then steps.Dequeue()
        If s = "no" Then Press(f, "No") Else Press(f, "Yes") : Press(f, "OK")
    End Sub

    Private Sub Press(ByVal f As Form, ByVal text As String)
        For Each c As Control In f.Controls
            If TypeOf c Is Button AndAlso c.Text = text Then CType(c, Button).PerformClick()
        Next
    End Sub

    Private Function Find(ByVal f As Form, ByVal name As String) As Control
        Return f.Controls.Find(name, True)(0)
    End Function
End Module
