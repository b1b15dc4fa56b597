' Keeps an output view refreshed while this form is open. Loading the form starts a timer, and
' each tick calls standard.ausgabe_aktualisieren. Closing the form calls
' standard.Ausgabe_variablen_schließen from both the Closing and the Closed handler.
Imports System.ComponentModel
Partial Public Class Eingabevariablen

#Region " Windows Form Designer "

#End Region

    Private Sub Timer_Eingabevariablen_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Eingabevariablen.Tick

        standard.ausgabe_aktualisieren()

    End Sub

    Private Sub Eingabevariablen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The interval is set before Load returns, so ticks arrive about 1000 ms apart from the
        ' start.
        Timer_Eingabevariablen.Enabled = True
        Timer_Eingabevariablen.Interval = 1000

    End Sub

    Private Sub Eingabevariablen_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        standard.Ausgabe_variablen_schließen()
    End Sub

    Private Sub Eingabevariablen_ChangeUICues(ByVal sender As Object, ByVal e As System.Windows.Forms.UICuesEventArgs) Handles MyBase.ChangeUICues

    End Sub

    ''' <summary>
    ''' Closing runs before Closed, so one close calls Ausgabe_variablen_schließen twice.
    ''' </summary>
    Private Sub Eingabevariablen_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        standard.Ausgabe_variablen_schließen()

    End Sub

    Private Sub Eingabe_liste_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Eingabe_liste.SelectedIndexChanged

    End Sub

End Class
