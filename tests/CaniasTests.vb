' Canias order processing (J16): in tray mode (SAPAUTO=1) the timer runs Canias_RUN over the
' waiting orders of the order table (MariaDB stand-in, canias.sql) and writes the results back.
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
        Abfrage("UPDATE Auftraege SET state=0, ERRNUM=NULL, InfoToSAP=NULL WHERE iD<=3")
        Pass("CaniasTests.Orders", "set:DUREP_V:SAPAUTO=1", "set:DUREP_V:SQL_Server=127.0.0.1", "set:DUREP_V:SQL_DB=Canias",
             "set:DUREP_V:SQL_Table=Auftraege", "set:DUREP_V:SQL_Username=canias", "set:DUREP_V:SQL_UserPW=canias")
        Dim t As DataTable = Abfrage("SELECT iD, state, ERRNUM, InfoToSAP FROM Auftraege WHERE iD<=3 ORDER BY iD")
        For Each r As DataRow In t.Rows
            Console.WriteLine(String.Join(" | ", r.ItemArray))
        Next
    End Sub

    ' The program processes the orders by itself; this only waits until none is left waiting.
    Public Shared Sub Orders(ByVal f As Oberfläche.Form1)
        Assert.True(Oberfläche.Variablen.Canias_Betrieb)
        Dim ende As Date = Now.AddSeconds(60)
        Do While Now < ende AndAlso Abfrage("SELECT iD FROM Auftraege WHERE state=0").Rows.Count > 0
            Application.DoEvents()
            Threading.Thread.Sleep(100)
        Loop
        Console.WriteLine(f.canias_Info.Text)
    End Sub
End Class
