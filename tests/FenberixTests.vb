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
        f.TXT_MEDIUM_FL.Text = "Quecksilber"
        Fire(f.TXT_MEDIUM_FL, "LostFocus")
        Console.WriteLine("hand=" & Oberfläche.Variablen.DRP_Eingabe.Medium_Hand)
        f.IB_Dichte_fl.Text = "13.5"
        f.IB_Viskosität_fl.Text = "1.5"
        f.IB_Temp_fl.Text = "20"
        f.prüfbutton_fl.PerformClick()
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub AirGivesCandidates()
        Dim seen = Pass("FenberixTests.Air")
        Console.WriteLine(seen)
    End Sub

    Public Shared Sub Air(ByVal f As Oberfläche.Form1)
        Dim b As ToolBarButton = Nothing
        For Each k As ToolBarButton In f.ToolBar2.Buttons
            If k.ImageIndex = 15 Then b = k
        Next
        Dim m = GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        m.Invoke(f.ToolBar2, New Object() {New ToolBarButtonClickEventArgs(b)})
        Application.DoEvents()
        Console.WriteLine("Fenberix_Auswahl=" & Oberfläche.Variablen.Fenberix_Auswahl & " Modell=" & Oberfläche.Variablen.DRP_Eingabe.Modell)
        Console.WriteLine("medium=" & f.CB_Medium_gas.Text & " T=" & f.IB_Temp_gas.Text & " p=" & f.IB_Druck_gas.Text & " Q=" & f.IB_Qmax_gas.Text & " " & f.CB_DF_Einheit_gas.Text)
        f.TXT_Medium_GAS.Text = "Luft"
        Fire(f.TXT_Medium_GAS, "LostFocus")
        f.IB_Qmax_gas.Text = "10000"
        Fire(f.IB_Qmax_gas, "LostFocus")
        f.Prüfbutton_gas.PerformClick()
        Application.DoEvents()
        Console.WriteLine("anz=" & Oberfläche.Variablen.DRP_Eingabe.RA_Anz_Modelle & " L1=" & f.L1_Modell.Text & " L2=" & f.L2_Modell.Text & " L3=" & f.L3_Modell.Text & " L4=" & f.L4_Modell.Text)
        f.GB2.Focus()
        f.Button1.PerformClick()
        Application.DoEvents()
        Console.WriteLine("table " & f.Info_l0.Text & " " & f.L11.Text & " " & f.L12.Text & " " & f.L13.Text)
        Console.WriteLine("dp=" & f.L1_DP100.Text & " " & f.L2_DP100.Text & " genau=" & f.L1_Genau100.Text & " info=" & f.INFO_L1.Text & "|" & f.INFO_L2.Text & "|" & f.INFO_L3.Text & "|" & f.INFO_L4.Text & "|" & f.INFO_L5.Text)
    End Sub
End Class
