' Fenberix sizing: the mode switch (argument 2, toolbar button 15), candidates with the
' ten-step table, refused density/viscosity, the chart and the data sheet page.
Imports Oberfläche.Variablen

Public Class FenberixTests
    <Fact>
    Public Sub WaterListsCandidatesChartAndPrintPage()
        Dim seen As String = Pass("FenberixTests.Water", "2")
        Assert.Contains("BOX (14)", seen)
    End Sub

    Public Shared Sub Water(ByVal f As Oberfläche.Form1)
        Assert.True(Fenberix_Auswahl)
        f.TabControl1.SelectedIndex = 1
        f.IB_Qmax_fl.Text = "150"
        Fire(f.IB_Qmax_fl, "LostFocus")
        f.prüfbutton_fl.PerformClick()
        Candidates(f, 150, False)

        ' The second candidate is chosen; its ten steps make the chart: largest loss (blue) at the
        ' largest flow, top right; largest error (red) at the smallest flow, top left.
        Fire(f.L2_Modell, "Click")
        Assert.Equal(f.L2_Modell.Text, f.Info_l0.Text)
        f.Button1.PerformClick()
        f.B_Graph1.PerformClick()
        Dim chart As New Drawing.Bitmap(f.WinChartViewer1.Image)
        Dim c As Drawing.Color = chart.GetPixel(569, 36)
        Assert.True(c.B > 150 And c.R < 100, "blue at the end: " & c.ToString)
        c = chart.GetPixel(60 + CInt(51), 36)
        Assert.True(c.R > 150 And c.B < 100, "red at the start: " & c.ToString)

        ' The data sheet page printed twice by DR2_Print: the second PDF holds the chart too.
        f.Button4.PerformClick()
        f.DR2_Kunde.Text = "Kunde 1"
        SheetTests.Gedruckt(f.DR2_Print)
        SheetTests.Ausgabe("pdftoppm", "-png -r 50 -singlefile """ & SheetTests.Gedruckt(f.DR2_Print) & """ seite")
        Dim bmp As New Drawing.Bitmap("seite.png")
        Dim farbig As Integer = 0
        For x As Integer = 0 To bmp.Width - 1 Step 2
            For y As Integer = 0 To bmp.Height - 1 Step 2
                Dim p As Drawing.Color = bmp.GetPixel(x, y)
                If p.B > 150 And p.R < 100 Then farbig += 1
            Next
        Next
        Assert.True(farbig > 20, "chart on the page: " & farbig)

        ' A hand-entered liquid with a density outside the Fenberix range is refused.
        f.TXT_MEDIUM_FL.Text = "Quecksilber"
        Fire(f.TXT_MEDIUM_FL, "LostFocus")
        f.IB_Dichte_fl.Text = "13.5"
        f.IB_Viskosität_fl.Text = "1.5"
        f.IB_Temp_fl.Text = "20"
        f.prüfbutton_fl.PerformClick()
    End Sub

    <Fact>
    Public Sub AirByToolbarButtonListsCandidates()
        Dim seen As String = Pass("FenberixTests.Air")
        Assert.Contains("BOX (13)", seen)
    End Sub

    Public Shared Sub Air(ByVal f As Oberfläche.Form1)
        InputTests.Choose(f, "FENBERIX")
        Assert.True(Fenberix_Auswahl)
        f.TXT_Medium_GAS.Text = "Luft"
        Fire(f.TXT_Medium_GAS, "LostFocus")
        f.IB_Qmax_gas.Text = "10000"
        Fire(f.IB_Qmax_gas, "LostFocus")
        f.Prüfbutton_gas.PerformClick()
        Candidates(f, 10000, True)

        ' A hand-entered gas with a viscosity outside the Fenberix range gets its message.
        f.TXT_Medium_GAS.Text = "Testgas"
        Fire(f.TXT_Medium_GAS, "LostFocus")
        f.IB_Viskosität_gas.Text = "0.5"
        f.IB_Dichte_gas.Text = "3"
        f.Prüfbutton_gas.PerformClick()
    End Sub

    ' At least two candidates; the table of the first shows the typed flow at 100 %, a loss that
    ' grows with the flow and an error that shrinks with it.
    Private Shared Sub Candidates(ByVal f As Oberfläche.Form1, ByVal Qmax As Double, ByVal gas As Boolean)
        Assert.True(DRP_Eingabe.RA_Anz_Modelle >= 2, "candidates: " & DRP_Eingabe.RA_Anz_Modelle)
        Assert.NotEqual("", f.L2_Modell.Text)
        Assert.Equal(f.L1_Modell.Text, f.Info_l0.Text)
        Assert.Equal(Qmax, CDbl(f.L12.Text))
        Dim nr As Integer = Fenberix_Anzeige_nr(1)
        Dim dp10 As Double = If(gas, DRP_Fenberix(nr, 1).p2_gas, DRP_Fenberix(nr, 1).P2_Fl)
        Dim dp100 As Double = If(gas, DRP_Fenberix(nr, 10).p2_gas, DRP_Fenberix(nr, 10).P2_Fl)
        Assert.True(dp100 > 10 * dp10, dp10 & " " & dp100)
        Assert.True(CDbl(f.L1_Genau10.Text) > CDbl(f.L1_Genau100.Text))
        Assert.Equal(f.L1_DP100.Text, f.L13.Text)
    End Sub
End Class
