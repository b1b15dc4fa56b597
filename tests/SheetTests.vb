' Data sheet (J9-J11): entry fields into DRP_Eingabe, the printed sheet, the text summary.
Public Class SheetTests
    <Fact>
    Public Sub DataSheetPrintsAndSavesSummary()
        Pass("SheetTests.Datenblatt")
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

    ' Answers the next InputBox (a form with a text box besides the main window) with text.
    Public Shared Sub Eingabe(ByVal text As String)
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each fo As Form In Application.OpenForms
                                   If Not TypeOf fo Is Oberfläche.Form1 Then
                                       For Each c As Control In fo.Controls
                                           If TypeOf c Is TextBox Then
                                               t.Stop()
                                               c.Text = text
                                               CType(fo.AcceptButton, Button).PerformClick()
                                               Return
                                           End If
                                       Next
                                   End If
                               Next
                           End Sub
        t.Start()
    End Sub

    Public Shared Sub Datenblatt(ByVal f As Oberfläche.Form1)
        Gerät_berechnen(f)
        Assert.Equal(E.Modell_code, E.DBE_ModellCode)
        f.TB_DBL_Bearbeiter.Text = "Meier" : Fire(f.TB_DBL_Bearbeiter, "LostFocus")
        f.TB_DBL_Optionen.Text = "/bg" : Fire(f.TB_DBL_Optionen, "LostFocus")
        Assert.True(f.TB_DBL_OPT_BG.Visible)
        f.TB_DBL_OPT_BG.Text = "Gold" : Fire(f.TB_DBL_OPT_BG, "LostFocus")
        f.TB_DBL_Bemerkung.Text = "Probe" : Fire(f.TB_DBL_Bemerkung, "LostFocus")
        Assert.Equal({"Meier", "/BG", "Gold", "Probe"}, {E.DBE_Bearbeiter, E.DBE_Optionen, E.DBE_OPT_BG, E.DBE_Bemerkung})

        ' Printed on the default printer (the PDF printer): the page shows model code and medium.
        Dim vorher As Integer = If(Directory.Exists("/root/PDF"), Directory.GetFiles("/root/PDF").Length, 0)
        f.PrintDocument1.PrintController = New System.Drawing.Printing.StandardPrintController
        f.PrintDocument1.Print()
        Dim pdf As String = Nothing
        For i As Integer = 1 To 100
            Threading.Thread.Sleep(200)
            If Directory.Exists("/root/PDF") AndAlso Directory.GetFiles("/root/PDF").Length > vorher Then
                pdf = Directory.GetFiles("/root/PDF").OrderBy(Function(x) File.GetLastWriteTime(x)).Last()
                Exit For
            End If
        Next
        Threading.Thread.Sleep(500)
        Dim p = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("pdftotext", """" & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim text As String = p.StandardOutput.ReadToEnd()
        Assert.Contains(E.Modell_code, text)
        Assert.Contains(E.DBE_Messstoff_txt, text)
        Assert.Contains("Meier", text)

        ' Text summary under Documents\SAP
        Eingabe("probe1")
        f.BT_XML.PerformClick()
        Dim summary As String = File.ReadAllText(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "SAP", "probe1.txt"))
        Assert.Contains(E.Modell_code, summary)
        Assert.Contains(vbTab & "Gold", summary)
    End Sub
End Class
