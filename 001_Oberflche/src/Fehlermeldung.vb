' Shows the text in Fehlertext in Meldungen_Box when the form loads. Button3 empties Fehlertext
' and closes the form, so the next showing is blank unless the text is set again.
Partial Public Class Fehlermeldung


#Region "Autogenerierter Code"
#End Region

    Private Sub Fehlermeldung_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Meldungen_Box.Text = Fehlertext
        ' Leaves the caret at position 1 with nothing selected, so the text is not highlighted.
        Me.Meldungen_Box.Select(1, 0)

    End Sub

    Private Sub Fehlermeldung_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated

    End Sub

    Private Sub Meldungen_Box_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Meldungen_Box.TextChanged

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Fehlertext = ""
        Me.Close()
    End Sub

End Class
