' Data sheet: entry fields into DRP_Eingabe, the printed sheet, the text summary.
Public Class SheetTests
    <Fact>
    Public Sub DataSheetPrintsAndSavesSummary()
        Assert.Contains("FORM preview", Pass("SheetTests.Datenblatt"))
    End Sub

    ' Air (or, for the calibration house, its own gas typed by hand), RAMC, 10 m³/h: checked,
    ' calculated, first device picked, model code, B_Weiter (data sheet).
    Public Shared Sub Gerät_berechnen(ByVal f As Oberfläche.Form1, Optional ByVal hand As Boolean = False)
        If hand Then
            f.TXT_Medium_GAS.Text = "Prüfgas" : Fire(f.TXT_Medium_GAS, "LostFocus")
            f.IB_Dichte_gas.Text = "1.2" : Fire(f.IB_Dichte_gas, "LostFocus")
            f.IB_Viskosität_gas.Text = "0.018" : Fire(f.IB_Viskosität_gas, "LostFocus")
        End If
        SizingTests.Rechnen(f, "RAMC", True, "m³/h", "10")
        SizingTests.Wählen(f)
        f.BT_Modell_Code.PerformClick()
        f.B_Weiter.PerformClick()
        Assert.Equal(3, f.TabAusgabe.SelectedIndex)
        Assert.StartsWith("RAMC", E.Modell_code)
    End Sub

    ' The program's input record as it stands now (a structure: read it afresh each time).
    Friend Shared ReadOnly Property E As Oberfläche.Variablen.Eingabedatentyp
        Get
            Return Oberfläche.Variablen.DRP_Eingabe
        End Get
    End Property

    ' Prints by the user's button (the robot answers the print dialog); returns the new PDF of the
    ' default printer (cups-pdf writes it to /root/PDF).
    Friend Shared Function Gedruckt(ByVal knopf As Button) As String
        Dim vorher As Integer = If(Directory.Exists("/root/PDF"), Directory.GetFiles("/root/PDF").Length, 0)
        knopf.PerformClick()
        For i As Integer = 1 To 100
            Threading.Thread.Sleep(200)
            If Directory.Exists("/root/PDF") AndAlso Directory.GetFiles("/root/PDF").Length > vorher Then Exit For
        Next
        Threading.Thread.Sleep(500)
        Return Directory.GetFiles("/root/PDF").OrderBy(Function(x) File.GetLastWriteTime(x)).Last()
    End Function

    Friend Shared Function Ausgabe(ByVal programm As String, ByVal argumente As String) As String
        Dim p = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo(programm, argumente) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Return p.StandardOutput.ReadToEnd()
    End Function

    Public Shared Sub Datenblatt(ByVal f As Oberfläche.Form1)
        Gerät_berechnen(f)
        Assert.Equal(E.Modell_code, E.DBE_ModellCode)
        f.TB_DBL_Bearbeiter.Text = "Meier" : Fire(f.TB_DBL_Bearbeiter, "LostFocus")
        ' the option boxes open as the options are typed, in either case
        f.TB_DBL_Optionen.Text = "/bg/b0"
        Assert.True(f.TB_DBL_OPT_BG.Visible And f.TB_DBL_opt_B0B1.Visible)
        Fire(f.TB_DBL_Optionen, "LostFocus")
        f.TB_DBL_OPT_BG.Text = "Gold" : Fire(f.TB_DBL_OPT_BG, "LostFocus")
        f.TB_DBL_Bemerkung.Text = "Probe" : Fire(f.TB_DBL_Bemerkung, "LostFocus")
        Assert.Equal({"Meier", "/BG/B0", "Gold", "Probe"}, {E.DBE_Bearbeiter, E.DBE_Optionen, E.DBE_OPT_BG, E.DBE_Bemerkung})

        ' Preview, then printed on the default printer (the PDF printer): the page shows model code and medium.
        f.BT_Preview.PerformClick()
        Dim text As String = Ausgabe("pdftotext", """" & Gedruckt(f.BT_Druck) & """ -")
        Assert.Contains(E.Modell_code, text)
        Assert.Contains(E.DBE_Messstoff_txt, text)
        Assert.Contains("Meier", text)

        ' Text summary under Documents\SAP
        MainRobot.Answers.Enqueue("probe1")
        f.BT_XML.PerformClick()
        Dim summary As String = File.ReadAllText(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "SAP", "probe1.txt"))
        Assert.Contains(E.Modell_code, summary)
        Assert.Contains(vbTab & "Gold", summary)
    End Sub
End Class
