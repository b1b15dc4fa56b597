' Settings and diagnostics through Form1's own handlers.
Public Class SettingsTests
    <Fact>
    Public Sub StoredLanguageIsTakenAndPanelChoiceStored()
        ' The set: argument gives the DUREP_V key Sprache the value 1. Language therefore expects
        ' the English caption before any click.
        Pass("SettingsTests.Language", "set:DUREP_V:Sprache=1")
    End Sub

    Public Shared Sub Language(ByVal f As Oberfläche.Form1)
        Assert.Equal("Model", f.Label3.Text)
        ' OnPanelClick is not public, so it is looked up by reflection with NonPublic Or Instance
        ' and invoked on the status bar. This raises PanelClick as a real click would, with the
        ' german panel, the left button, one click, at 0,0.
        Dim raise As Reflection.MethodInfo = f.Status_Zeile.GetType().GetMethod("OnPanelClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        raise.Invoke(f.Status_Zeile, New Object() {New StatusBarPanelClickEventArgs(f.german, MouseButtons.Left, 1, 0, 0)})
        ' After the click the stored Sprache reads 0 and the label shows the German caption, so
        ' the handler both saves the choice and applies it.
        Assert.Equal("0", GetSetting("WELBETOR", "DUREP_V", "Sprache"))
        Assert.Equal("Modell", f.Label3.Text)
    End Sub

    <Fact>
    Public Sub DiagnosticsShowCurrentValuesAndDataSet()
        Assert.Contains("FORM DataSet", Pass("SettingsTests.Diagnostics"))
    End Sub

    ' Zubehör menu: the variables window lists the current input (refreshed each second), then the DataSet viewer.
    Public Shared Sub Diagnostics(ByVal f As Oberfläche.Form1)
        f.MenuItem1.PerformClick()
        ' Polls for up to three seconds. DoEvents pumps the message loop so the window can fill
        ' its list on this thread; without it the loop would only time out.
        Dim ende As Date = Now.AddSeconds(3)
        Do While Now < ende AndAlso Oberfläche.Variablen.Eingabe_variablen_Form.Eingabe_liste.Items.Count = 0
            Application.DoEvents()
        Loop
        ' Replace turns a comma decimal separator into a point, so the check holds whichever
        ' number format the culture uses.
        Assert.StartsWith("Temp : 20.0", Oberfläche.Variablen.Eingabe_variablen_Form.Eingabe_liste.Items(0).ToString.Replace(",", "."))
        f.MenuItem3.PerformClick()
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
        ' This menu entry is stored as SCREEN value 2.
        Assert.Equal("2", GetSetting("WELBETOR", "DUREP_V", "SCREEN"))
    End Sub
End Class
