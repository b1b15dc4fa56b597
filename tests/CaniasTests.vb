' Canias order processing: in tray mode (SAPAUTO=1) the timer runs Canias_RUN over the
' waiting orders of the order table (MariaDB stand-in, canias.sql) and writes the results back;
' Button13 appends the current calculation; the tray menu.
Imports System.Data.Odbc

Public Class CaniasTests
    Private Const Server As String = "Driver={MariaDB Unicode};server=127.0.0.1;database=Canias;UID=canias;PWD=canias"

    Private Shared Function Abfrage(ByVal sql As String) As DataTable
        Dim t As New DataTable
        Using a As New OdbcDataAdapter(sql, Server)
            a.Fill(t)
        End Using
        Return t
    End Function

    <Fact>
    Public Sub WaitingOrdersGetStateErrnumAndInfo()
        Abfrage("DELETE FROM Auftraege WHERE iD IS NULL")
        Abfrage("UPDATE Auftraege SET state=0, ERRNUM=NULL, InfoToSAP=NULL")
        Pass("CaniasTests.Orders", "set:DUREP_V:SAPAUTO=1", "set:DUREP_V:SQL_Server=127.0.0.1", "set:DUREP_V:SQL_DB=Canias",
             "set:DUREP_V:SQL_Table=Auftraege", "set:DUREP_V:SQL_Username=canias", "set:DUREP_V:SQL_UserPW=canias")
        Dim t As DataTable = Abfrage("SELECT iD, state, ERRNUM, InfoToSAP FROM Auftraege WHERE iD IS NOT NULL ORDER BY iD")
        ' Fenberix gas and liquid, a density no Fenberix meter takes (message 14), a rotameter flow
        ' above every device (98), RAMC air and water, RAGG water, RAKD air and RAGR water sized to the
        ' ordered tube and float.
        Dim state() As Integer = {1, 1, 2, 2, 1, 1, 1, 1, 1}
        Dim errnum() As Integer = {0, 0, 14, 98, 0, 0, 0, 0, 0}
        Dim ok As String = " mscode ok  (no Messages)"
        Dim info() As String = {ok, ok, " mscode not match  (incl.Messages) ( 14)", " mscode not match  (incl.Messages) DF too high", ok, ok, ok, ok, ok}
        For i As Integer = 0 To 8
            Assert.Equal(state(i), CInt(t.Rows(i)("state")))
            Assert.Equal(errnum(i), CInt(t.Rows(i)("ERRNUM")))
            Assert.StartsWith(info(i), CStr(t.Rows(i)("InfoToSAP")))
        Next
        ' The current (last order's) values, appended by Button13 in the legacy layout: no waiting order.
        t = Abfrage("SELECT MEDIUM, TEMP, SKALENEND, state FROM Auftraege WHERE iD IS NULL")
        Assert.Equal(1, t.Rows.Count)
        Assert.Equal("Wasser", CStr(t.Rows(0)("MEDIUM")))
        Assert.Equal(20.0, CDbl(t.Rows(0)("TEMP")))
        Assert.True(IsDBNull(t.Rows(0)("state")))
    End Sub

    ' The program processes the orders by itself; this waits until none is left waiting.
    Public Shared Sub Orders(ByVal f As Oberfläche.Form1)
        Assert.True(Oberfläche.Variablen.Canias_Betrieb)
        Dim ende As Date = Now.AddSeconds(60)
        Do While Now < ende AndAlso Abfrage("SELECT iD FROM Auftraege WHERE state=0").Rows.Count > 0
            Application.DoEvents()
            Threading.Thread.Sleep(100)
        Loop
        Fire(f.Button13, "Click")
        ' Tray menu: hide, show; closing the window keeps it running until the menu's exit closes it.
        f.MenuItem20.PerformClick()
        Assert.False(f.Visible)
        f.MenuItem18.PerformClick()
        f.Close()
        Assert.True(f.Visible)
        f.MenuItem23.PerformClick()
        Assert.False(f.NotifyIcon1.Visible)
        Assert.True(f.IsDisposed)
    End Sub
End Class
