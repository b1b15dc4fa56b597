' Fenberix sizing (J14): mode switch, candidates, chart, data sheet print.
Public Class FenberixTests
    <Fact>
    Public Sub WaterGivesCandidates()
        Dim seen = Pass("FenberixTests.Water", "2")
        Console.WriteLine(seen)
    End Sub

    Public Shared Sub Water(ByVal f As Oberfläche.Form1)
        Console.WriteLine("Fenberix_Auswahl=" & Oberfläche.Variablen.Fenberix_Auswahl & " Modell=" & Oberfläche.Variablen.DRP_Eingabe.Modell)
        f.TabControl1.SelectedIndex = 1
        Application.DoEvents()
        Console.WriteLine("medium=" & f.CB_Medium_fl.Text & " T=" & f.IB_Temp_fl.Text & " p=" & f.IB_Druck_fl.Text & " Q=" & f.IB_Qmax_fl.Text & " " & f.CB_DF_Einheit_fl.Text)
        f.prüfbutton_fl.PerformClick()
        Application.DoEvents()
        Console.WriteLine("anz=" & Oberfläche.Variablen.DRP_Eingabe.RA_Anz_Modelle & " L1=" & f.L1_Modell.Text & " L2=" & f.L2_Modell.Text & " L3=" & f.L3_Modell.Text & " L4=" & f.L4_Modell.Text)
        Console.WriteLine("dp=" & f.L1_DP100.Text & " " & f.L2_DP100.Text & " genau=" & f.L1_Genau100.Text & " info=" & f.INFO_L1.Text & "|" & f.INFO_L2.Text & "|" & f.INFO_L3.Text & "|" & f.INFO_L4.Text & "|" & f.INFO_L5.Text)
        Console.WriteLine("units: " & f.CB_Druckverl.Text & " / " & f.CB_ströhmungsgeschw.Text & " / " & f.CB_genauigkeit.Text & " " & f.CB_genauigkeit.Enabled)
        f.Button1.PerformClick()
        Application.DoEvents()
        Console.WriteLine("table " & f.Info_l0.Text & " " & f.L11.Text & " " & f.L12.Text & " " & f.L13.Text)
        f.B_Graph1.PerformClick()
        Application.DoEvents()
        Console.WriteLine("chart " & (f.WinChartViewer1.Image IsNot Nothing))
        f.Button4.PerformClick()
        Application.DoEvents()
        Dim bmp As New Drawing.Bitmap(850, 1100)
        Dim g = Drawing.Graphics.FromImage(bmp)
        Dim ps As New Drawing.Printing.PageSettings()
        Dim ev As New Drawing.Printing.PrintPageEventArgs(g, New Drawing.Rectangle(0, 0, 850, 1100), New Drawing.Rectangle(0, 0, 850, 1100), ps)
        Dim m = GetType(Oberfläche.Form1).GetMethod("PrintDocument2_PrintPage", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        m.Invoke(f, New Object() {f.PrintDocument2, ev})
        bmp.Save("/tmp/fenb/page.png")
    End Sub
End Class
