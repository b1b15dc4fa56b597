' Settings, messages and diagnostics (J17-J19) through Form1's own handlers.
Public Class SettingsTests
    <Fact>
    Public Sub EnglishPanelRelabelsAndIsStored()
        Dim seen As String = Pass("SettingsTests.English")
        ' a message in the chosen language with its values in place
        Assert.Contains("BOX (2) temperature outside the model range -20 to 120 °C", seen)
    End Sub

    Public Shared Sub English(ByVal f As Oberfläche.Form1)
        Dim raise As Reflection.MethodInfo = f.Status_Zeile.GetType().GetMethod("OnPanelClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        raise.Invoke(f.Status_Zeile, New Object() {New StatusBarPanelClickEventArgs(f.english, MouseButtons.Left, 1, 0, 0)})
        Assert.Equal("1", GetSetting("WELBETOR", "DUREP_V", "Sprache"))
        Assert.Equal("Model", f.Label3.Text)
        InputTests.Choose(f, "RAGG")
        f.IB_Temp_gas.Text = "150"
        Fire(f.IB_Temp_gas, "LostFocus")
        f.Prüfbutton_gas.PerformClick()
    End Sub

    <Fact>
    Public Sub DpiChoiceMovesTheInputTabAndIsStored()
        Pass("SettingsTests.Dpi")
    End Sub

    Public Shared Sub Dpi(ByVal f As Oberfläche.Form1)
        f.MenuItem29.PerformClick()
        ' SCREEN row DPI=120
        Assert.Equal(New Drawing.Point(100, 230), f.TabControl1.Location)
        Assert.Equal(New Drawing.Size(1280, 960), f.Size)
        Assert.Equal("2", GetSetting("WELBETOR", "DUREP_V", "SCREEN"))
    End Sub
End Class
