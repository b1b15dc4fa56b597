''' <summary>
''' Shows progress: while the form is open, a timer copies balkenprozent into the progress bar PB on
''' every tick.
''' </summary>
Public Class balken

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' CInt rounds to the nearest integer.
        PB.Value = CInt(balkenprozent)
    End Sub

    Private Sub balken_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Timer1.Enabled = True
    End Sub

    Private Sub balken_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Timer1.Enabled = False
    End Sub

End Class
