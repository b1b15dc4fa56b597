' Sizing: check values, calculate, rank and pick a rotameter.
Public Class SizingTests
    <Fact>
    Public Sub AirRanksDevicesAndLargerFlowPicksLargerDevice()
        Pass("SizingTests.Air")
    End Sub

    <Fact>
    Public Sub WaterRanksDevices()
        Pass("SizingTests.Water")
    End Sub

    <Fact>
    Public Sub FlowNoDeviceTakesEndsInMessage()
        Assert.Contains("BOX (9)", Pass("SizingTests.TooLarge"))
    End Sub

    ' Chooses the model on the toolbar, enters Qmax on the phase's tab, checks and calculates as a
    ' user does.
    Friend Shared Sub Rechnen(ByVal f As Oberfläche.Form1, ByVal modell As String, ByVal gas As Boolean, ByVal einheit As String, ByVal qmax As String)
        ' Liquid input lies on the second tab (index 1). Gas stays on the first tab, the one the
        ' form starts on.
        If Not gas Then f.TabControl1.SelectedIndex = 1
        InputTests.Choose(f, modell)
        ' The gas flag picks the matching Qmax box, unit combo and check button, so the same steps
        ' serve both phases.
        Dim q As TextBox = If(gas, f.IB_Qmax_gas, f.IB_Qmax_fl)
        Dim einh As ComboBox = If(gas, f.CB_DF_Einheit_gas, f.CB_DF_Einheit_fl)
        ' The unit is set before Qmax is typed and LostFocus is fired.
        einh.Text = einheit
        q.Text = qmax
        Fire(q, "LostFocus")
        If gas Then f.Prüfbutton_gas.PerformClick() Else f.prüfbutton_fl.PerformClick()
        f.BT_Berechnen.PerformClick()
    End Sub

    ' Picks the first list entry as a click does.
    Friend Shared Sub Wählen(ByVal f As Oberfläche.Form1)
        ' Both Focused and Selected are set, as a mouse click sets both.
        f.LIST_Auswahl.Items(0).Focused = True
        f.LIST_Auswahl.Items(0).Selected = True
    End Sub

    Public Shared Sub Air(ByVal f As Oberfläche.Form1)
        Rechnen(f, "RAMC", True, "Nm³/h", "10")
        ' Only one entry is listed at first. Auswahl_alle widens the list to at least two.
        Assert.Equal(1, f.LIST_Auswahl.Items.Count)
        Assert.StartsWith("RAMC SSM1", f.LIST_Auswahl.Items(0).Text)
        f.Auswahl_alle.PerformClick()
        Assert.True(f.LIST_Auswahl.Items.Count >= 2)
        Wählen(f)
        Assert.True(f.BT_Modell_Code.Enabled)
        Dim b As Object = Oberfläche.Variablen.DRP_Berechnung
        ' b is Object, so SKAW and SKEW are resolved late-bound. SKAW must lie below 10, and SKEW
        ' between 10 and 25. The message shows both values if the check fails.
        Assert.True(b.SKAW < 10 And 10 < b.SKEW And b.SKEW < 25, b.SKAW & " - " & b.SKEW)
        Assert.True(b.Teiler > 0 And b.Druckverlust > 0)

        ' Raising Qmax to 25 reruns the check and calculation without choosing the model again.
        ' The top entry then moves to SSM2.
        f.IB_Qmax_gas.Text = "25"
        Fire(f.IB_Qmax_gas, "LostFocus")
        f.Prüfbutton_gas.PerformClick()
        f.BT_Berechnen.PerformClick()
        Assert.StartsWith("RAMC SSM2", f.LIST_Auswahl.Items(0).Text)
    End Sub

    Public Shared Sub Water(ByVal f As Oberfläche.Form1)
        Rechnen(f, "RAMC", False, "l/min", "5")
        Assert.Equal(1, f.LIST_Auswahl.Items.Count)
        Assert.Contains("l/min", f.LIST_Auswahl.Items(0).Text)
        Assert.True(Oberfläche.Variablen.DataTable_Anzeige.Rows.Count >= 2)
        Wählen(f)
        Dim b As Object = Oberfläche.Variablen.DRP_Berechnung
        ' The same bracket as for air: 5 lies between SKAW and SKEW, and SKEW stays under 12.5,
        ' which is 2.5 × 5, just as 25 is 2.5 × 10.
        Assert.True(b.SKAW < 5 And 5 < b.SKEW And b.SKEW < 12.5, b.SKAW & " - " & b.SKEW)
    End Sub

    Public Shared Sub TooLarge(ByVal f As Oberfläche.Form1)
        ' At 1000 Nm³/h the top entry is SSM3. Picking it leaves the model code button disabled,
        ' and the fact expects message box 9.
        Rechnen(f, "RAMC", True, "Nm³/h", "1000")
        Assert.StartsWith("RAMC SSM3", f.LIST_Auswahl.Items(0).Text)
        Wählen(f)
        Assert.False(f.BT_Modell_Code.Enabled)
    End Sub
End Class
