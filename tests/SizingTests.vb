' Sizing (J7): calculate, rank and pick a rotameter.
Public Class SizingTests
    <Fact>
    Public Sub Probe()
        Console.WriteLine(Start("SizingTests.ProbeRun"))
    End Sub

    Shared Sub Modell(ByVal f As Oberfläche.Form1, ByVal name As String)
        For Each b As ToolBarButton In f.ToolBar2.Buttons
            If b.ToolTipText = name Then
                GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.ToolBar2, New Object() {New ToolBarButtonClickEventArgs(b)})
            End If
        Next
    End Sub

    Shared Sub Dump(ByVal f As Oberfläche.Form1)
        For Each it As ListViewItem In f.LIST_Auswahl.Items
            Console.WriteLine("ITEM " & it.Text)
        Next
        For Each r As DataRow In Oberfläche.Variablen.Dataset_DRP.Tables("Anzeige").Rows
            Console.WriteLine("ANZ " & r("Beschreibung") & " skt " & r("SKT_Typ").ToString & " reihe " & r("Reihe").ToString & " teiler " & r("Teiler").ToString)
        Next
        For Each r As DataRowView In Oberfläche.Variablen.Dataview_Rohrkombi
            Console.WriteLine("RK " & r("ID").ToString & " " & r("MR_Code").ToString & " qmax " & r("Qbe_max").ToString & " qmin " & r("Qbe_min").ToString & " skt " & r("SKT_Typ").ToString & " err " & r("ERR_ru").ToString)
        Next
    End Sub

    Public Shared Sub ProbeRun(ByVal f As Oberfläche.Form1)
        Dim m As String = Environment.GetEnvironmentVariable("PM")
        Dim gas As Boolean = Environment.GetEnvironmentVariable("PG") = "1"
        If Not gas Then f.TabControl1.SelectedIndex = 1
        Modell(f, m)
        If gas Then
            f.CB_DF_Einheit_gas.Text = Environment.GetEnvironmentVariable("PU")
            f.IB_Qmax_gas.Text = Environment.GetEnvironmentVariable("PQ") : MainRobot.Fire(f.IB_Qmax_gas, "LostFocus")
            f.Prüfbutton_gas.PerformClick()
        Else
            f.CB_DF_Einheit_fl.Text = Environment.GetEnvironmentVariable("PU")
            f.IB_Qmax_fl.Text = Environment.GetEnvironmentVariable("PQ") : MainRobot.Fire(f.IB_Qmax_fl, "LostFocus")
            f.prüfbutton_fl.PerformClick()
        End If
        Console.WriteLine("Q " & Oberfläche.Variablen.DRP_Eingabe.Qmax & " " & Oberfläche.Variablen.DRP_Eingabe.qmax_Einheit & " T " & Oberfläche.Variablen.DRP_Eingabe.Temperatur_Bezug & " p " & Oberfläche.Variablen.DRP_Eingabe.Druck_Bezug & " rho " & Oberfläche.Variablen.DRP_Eingabe.Dichte_bezug)
        f.BT_Berechnen.PerformClick()
        Dump(f)
    End Sub
End Class
