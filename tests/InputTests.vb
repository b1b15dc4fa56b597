' Rotameter input through Form1's own handlers: phase, medium, units, model family and
' the value check.
Public Class InputTests
    <Fact>
    Public Sub PhaseSwitchBringsThatPhasesMedium()
        ' Pass runs the scenario in a child process and fails with its output unless the child
        ' prints PASS.
        Pass("InputTests.PhaseSwitch")
    End Sub

    Public Shared Sub PhaseSwitch(ByVal f As Oberfläche.Form1)
        ' air at start: norm density 1.293 kg/m³ is also its density at the 0 °C reference state
        Assert.Equal("Luft", f.TXT_Medium_GAS.Text)
        Assert.Equal("1.293", f.IB_Dichte_rel_gas.Text)
        ' Index 1 is the liquid tab. Switching to it sets the phase to liquid and loads water with
        ' its density.
        f.TabControl1.SelectedIndex = 1
        Assert.False(Oberfläche.Variablen.DRP_Eingabe.Messstoff_Gas)
        Assert.Equal("Wasser", f.TXT_MEDIUM_FL.Text)
        Assert.Equal("0.9982", f.IB_Dichte_fl.Text)
    End Sub

    <Fact>
    Public Sub MediumFromListOrByHand()
        Pass("InputTests.Medium")
    End Sub

    Public Shared Sub Medium(ByVal f As Oberfläche.Form1)
        ' Air's viscosity is kept so the next assertion can see that the list item brought its own
        ' value.
        Dim luft As String = f.IB_Viskosität_gas.Text
        ' A medium from the list brings its own properties and locks the viscosity box.
        f.CB_Medium_gas.SelectedIndex = 1
        Assert.NotEqual("Luft", f.TXT_Medium_GAS.Text)
        Assert.NotEqual(luft, f.IB_Viskosität_gas.Text)
        Assert.False(f.IB_Viskosität_gas.Enabled)
        ' A name not in the list, taken over on LostFocus, marks the medium as hand-entered and
        ' unlocks both property boxes.
        f.TXT_Medium_GAS.Text = "Testgas"
        Fire(f.TXT_Medium_GAS, "LostFocus")
        Assert.True(Oberfläche.Variablen.DRP_Eingabe.Medium_Hand)
        Assert.True(f.IB_Viskosität_gas.Enabled)
        Assert.True(f.IB_Dichte_gas.Enabled)
    End Sub

    <Fact>
    Public Sub UnitChangeConvertsTheValue()
        Pass("InputTests.Units")
    End Sub

    Public Shared Sub Units(ByVal f As Oberfläche.Form1)
        Dim dichte As String = f.IB_Dichte_gas.Text
        ' The unit is set before the value, so the LostFocus handler reads 1000 in mbar.
        f.CB_druck_gas.Text = "mbar"
        f.IB_Druck_gas.Text = "1000"
        Fire(f.IB_Druck_gas, "LostFocus")
        ' 1000 mbar gauge = 1 bar gauge = 2.013 bar absolute: the same density as before
        Assert.Equal(2.013, Oberfläche.Variablen.DRP_Eingabe.Druck_Bezug, 3)
        Assert.Equal(dichte, f.IB_Dichte_gas.Text)
    End Sub

    <Fact>
    Public Sub ModelFamilyFromMenuAndToolbar()
        Pass("InputTests.ModelFamily")
    End Sub

    Public Shared Sub ModelFamily(ByVal f As Oberfläche.Form1)
        f.M6.PerformClick()
        Assert.Equal(f.Model_Menu.MenuItems(5).Text, Oberfläche.Variablen.DRP_Eingabe.Modell)
        Assert.True(f.PictureBox1.Visible)
        ' Choose selects the family through the toolbar, not the menu.
        Choose(f, "RAGG")
        Assert.Equal("RAGG", Oberfläche.Variablen.DRP_Eingabe.Modell)
        Assert.True(f.ToolBar2.Buttons(9).Enabled, "?")
    End Sub

    <Fact>
    Public Sub CheckPassesForAirAndWater()
        Dim seen As String = Pass("InputTests.CheckPasses")
        ' No BOX line at all means the check raised no message for either phase.
        Assert.DoesNotContain("BOX", seen)
    End Sub

    Public Shared Sub CheckPasses(ByVal f As Oberfläche.Form1)
        ' Phase 0 is the gas tab and phase 1 the liquid tab. Each one gets RAMC and its own check
        ' button.
        For Each Phase As Integer In New Integer() {0, 1}
            f.TabControl1.SelectedIndex = Phase
            Choose(f, "RAMC")
            If Phase = 0 Then f.Prüfbutton_gas.PerformClick() Else f.prüfbutton_fl.PerformClick()
            ' A passed check shows the output tab with a list of tube types, while the material
            ' box still reads "?".
            Assert.True(f.TabAusgabe.Visible)
            Assert.True(f.CB_Messrohrtyp.Items.Count > 0)
            Assert.Equal("?", f.CB_Werkstoff.Text)
        Next
    End Sub

    <Fact>
    Public Sub CheckRefusesOutOfRangeAndEmptyValues()
        Dim seen As String = Pass("InputTests.CheckRefuses")
        ' All messages come in one box; MainRobot prints its line breaks as " | ". The empty boxes
        ' add none, 150 °C is above the 120 °C limit and a flow of 0 counts as none.
        Assert.Contains("BOX (11) Kein Durchfluss angegeben |  |  | (2) Temperatur außerhalb des Modellbereichs -20 bis 120 °C", seen)
    End Sub

    Public Shared Sub CheckRefuses(ByVal f As Oberfläche.Form1)
        ' A box left empty keeps the value it had, on either tab.
        f.TabControl1.SelectedIndex = 1
        ' Clearing the box and leaving it should produce no message of its own, which the single
        ' expected box confirms.
        f.IB_Qmax_fl.Text = ""
        Fire(f.IB_Qmax_fl, "LostFocus")
        f.TabControl1.SelectedIndex = 0
        f.IB_Temp_gas.Text = ""
        Fire(f.IB_Temp_gas, "LostFocus")
        Choose(f, "RAGG")
        f.IB_Temp_gas.Text = "150"
        Fire(f.IB_Temp_gas, "LostFocus")
        f.IB_Qmax_gas.Text = "0"
        Fire(f.IB_Qmax_gas, "LostFocus")
        f.Prüfbutton_gas.PerformClick()
        ' A refused check leaves the output tab hidden.
        Assert.False(f.TabAusgabe.Visible)
    End Sub

    <Fact>
    Public Sub SignifikantKeepsTheDigitsOfSmallValues()
        ' Four significant digits, not four decimals: 0.001205 stays whole instead of becoming
        ' 0.0012.
        Assert.Equal("0.001205", Oberfläche.standard.signifikant(0.001205, 4))
    End Sub

    ' A click on the model button with this tooltip.
    Shared Sub Choose(ByVal f As Oberfläche.Form1, ByVal Modell As String)
        ' Every button whose tooltip matches gets a click, and no match does nothing. A
        ' ToolBarButton has no PerformClick, so the toolbar's protected OnButtonClick is invoked
        ' by reflection to raise ButtonClick.
        For Each b As ToolBarButton In f.ToolBar2.Buttons
            If b.ToolTipText = Modell Then f.ToolBar2.GetType().GetMethod("OnButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.ToolBar2, New Object() {New ToolBarButtonClickEventArgs(b)})
        Next
    End Sub
End Class
