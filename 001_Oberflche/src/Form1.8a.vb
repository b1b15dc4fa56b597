' TEMPORARY (compile branch): empty stand-in until the designer helper's InitializeComponentPart3 replaces this file.
Partial Public Class Form1
    Private Sub InitializeComponentPart3()
    End Sub
End Class
