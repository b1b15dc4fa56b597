' Hand-over to the calibration house: with a server (Kalibrier_db.uebergabe_V) and without
' (the rotameter table uebergabe_von_V).
Public Class HandoverTests
    ' Switches SETUP to the calibration house (server name or none) for one run.
    Private Shared Sub Setup(ByVal sql As String)
        ' Each call opens its own connection to the rotameter database, runs the one statement and
        ' closes the connection again at End Using.
        Using c As New Data.Odbc.OdbcConnection("Driver={MariaDB Unicode};Server=127.0.0.1;Port=3306;PWD=DB_PASSWORD;UID=durep;DATABASE=rotameter")
            c.Open()
            ' VB needs Call to invoke a method directly on a New expression; ExecuteNonQuery runs
            ' the UPDATE and its row count is not used.
            Call New Data.Odbc.OdbcCommand(sql, c).ExecuteNonQuery()
        End Using
    End Sub

    <Fact>
    Public Sub HandoverToServer()
        ' The SETUP row is written before Pass starts the child, so the program finds the server
        ' name when it reads SETUP.
        Setup("UPDATE SETUP SET kalibrierhaus=1, Servername='127.0.0.1'")
        ' The Finally block restores SETUP even when the child fails, so that later runs do not
        ' inherit the calibration-house mode.
        Try
            Pass("HandoverTests.Übergabe")
        Finally
            Setup("UPDATE SETUP SET kalibrierhaus=0, Servername=NULL")
        End Try
    End Sub

    <Fact>
    Public Sub HandoverToLocalTable()
        Setup("UPDATE SETUP SET kalibrierhaus=1, Servername=NULL")
        Try
            Pass("HandoverTests.Übergabe")
        Finally
            ' Servername is already NULL here, so only the house flag is reset.
            Setup("UPDATE SETUP SET kalibrierhaus=0")
        End Try
    End Sub

    ''' <summary>
    ''' Fills in and stores a hand-over. Commission K4711 and position 10 match the key K4711/10/
    ''' that Übergabe looks up. LostFocus is fired so that the form's handlers take each value.
    ''' </summary>
    Private Shared Sub Speichern(ByVal f As Oberfläche.Form1, ByVal bemerkung As String)
        f.Button12.PerformClick()
        f.KH_kom.Text = "K4711" : Fire(f.KH_kom, "LostFocus")
        f.KH_pos.Text = "10" : Fire(f.KH_pos, "LostFocus")
        f.KH_Bemerkung.Text = bemerkung
        f.Button10.PerformClick()
    End Sub

    Public Shared Sub Übergabe(ByVal f As Oberfläche.Form1)
        ' The flag read by the program decides which table the loaded row appears in.
        Dim server As Boolean = Oberfläche.Variablen.Kalibrierhaus_SQL_Aktiv
        Dim tabelle As String = If(server, "uebergabe_V", "uebergabe_von_V")
        SheetTests.Gerät_berechnen(f, True)
        ' Button12 is only checked once a device has been calculated.
        Assert.True(f.Button12.Visible)
        Speichern(f, "erste")
        Assert.Equal(1, Oberfläche.Datenbanken.Anbinden_Uebergabe_von_V("K4711/10/", server))
        ' Saving the same key again brings up a message box, and MainRobot answers it with this
        ' queued Yes.
        MainRobot.Answers.Enqueue("Yes")
        Speichern(f, "zweite")
        ' There is still one row after the second save, and its remark is "zweite", so the first
        ' row was replaced rather than a second one added.
        Assert.Equal(1, Oberfläche.Datenbanken.Anbinden_Uebergabe_von_V("K4711/10/", server))
        Dim zeile As DataRow = Oberfläche.Variablen.Dataset_DRP.Tables(tabelle).Rows(0)
        Assert.Equal("zweite", zeile("Bemerkung"))
        ' The order code is stored split over two columns; joined, they give the full code.
        Assert.Equal(SheetTests.E.Modell_code, zeile("MSCODE1") & zeile("MSCODE2"))

        ' On the server: open orders, one picked and released with its commission number
        If Not server Then Return
        Fire(f.PictureBox3, "Click")
        Assert.True(f.Bestell_Verwaltung.Visible)
        ' Picking the first customer is what enables Button15.
        f.CB_KundenNr.SelectedIndex = 0
        Assert.True(f.Button15.Enabled)
        f.TextBox1.Text = "KOM-1"
        f.Button15.PerformClick()
        ' The rows are loaded again because the table in Dataset_DRP still holds the state from
        ' before the release; the count returned is not checked.
        Oberfläche.Datenbanken.Anbinden_Uebergabe_von_V("K4711/10/", server)
        zeile = Oberfläche.Variablen.Dataset_DRP.Tables(tabelle).Rows(0)
        Assert.Equal("KOM-1", zeile("Komnummer"))
        Assert.Equal(1, CInt(zeile("Freigabe")))
        ' The editor is the operating-system user running the child.
        Assert.Equal(Environment.UserName, zeile("Bearbeiter"))
    End Sub
End Class
