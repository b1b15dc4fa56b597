' Model code: option lists and the order code follow the choices for a picked device.
Public Class ModelCodeTests
    <Fact>
    Public Sub MetalCodeFollowsChoices()
        Pass("ModelCodeTests.Metal")
    End Sub

    <Fact>
    Public Sub GlassCodeFollowsChoices()
        Pass("ModelCodeTests.Glass")
    End Sub

    <Fact>
    Public Sub QuartzCodeFollowsSize()
        Pass("ModelCodeTests.Quartz")
    End Sub

    ''' <summary>
    ''' Joins the items with "|" so a whole option list compares as one string; an empty list gives
    ''' "".
    ''' </summary>
    Shared Function Liste(ByVal c As ComboBox) As String
        Return String.Join("|", c.Items.Cast(Of Object).Select(Function(o) o.ToString))
    End Function

    Public Shared Sub Metal(ByVal f As Oberfläche.Form1)
        ' SizingTests sizes the device and picks a result, so the model-code page has a device to
        ' start from.
        SizingTests.Rechnen(f, "RAMC", True, "Nm³/h", "10")
        SizingTests.Wählen(f)
        f.BT_Modell_Code.PerformClick()
        ' model, size, connection, tube+float, display part, housing, output
        Assert.Equal("RAMC015F4SSM1M1KA0ALN", f.ANZ_Modellcode.Text)
        ' Commas become points so the check holds with either decimal separator.
        Assert.StartsWith("Q 2.5", f.LB_Gerätedaten.Items(0).ToString.Replace(",", "."))

        f.AW_Nennweite.Text = "DN25"
        ' Only the size field changes, from 015 to 025; every other field keeps its value.
        Assert.Equal("RAMC025F4SSM1M1KA0ALN", f.ANZ_Modellcode.Text)
        Assert.Equal("Flansch PN40|Schlauchanschluss PN10", Liste(f.AW_Prozessanschluss))
        f.AW_Prozessanschluss.Text = "Schlauchanschluss PN10"
        ' The hose connection turns field F4 into S1.
        Assert.Equal("RAMC025S1SSM1M1KA0ALN", f.ANZ_Modellcode.Text)
        f.AW_Anzeigeteil.Text = "Elektronik 4-20 mA"
        Assert.Equal("24 V DC, 4-20 mA", Liste(f.AW_HIAUS))
        ' The electronic display changes two fields at once: KA0ALN becomes KE0ALE.
        Assert.Equal("RAMC025S1SSM1M1KE0ALE", f.ANZ_Modellcode.Text)
        f.B_Merker_ModelCode.PerformClick()
        ' The memo button puts the current code on the clipboard.
        Assert.Equal("RAMC025S1SSM1M1KE0ALE", Clipboard.GetText())
    End Sub

    Public Shared Sub Glass(ByVal f As Oberfläche.Form1)
        SizingTests.Rechnen(f, "RAGG", False, "l/min", "5")
        SizingTests.Wählen(f)
        f.BT_Modell_Code.PerformClick()
        ' model, size, connection, connection-fitting material, version, tube, scale, float
        Assert.Equal("RAGG015S1SS-SSNNNBG002DSTI02F", f.ANZ_Modellcode.Text)
        f.AW_Nennweite.Text = "DN25"
        Assert.Equal("Innengewinde PN16", Liste(f.AW_Prozessanschluss))
        ' At DN25 the connection becomes G6, and the fitting material changes with it from SS-SS
        ' to PV-PV.
        Assert.Equal("RAGG025G6PV-PVNNNBG002DSTI02F", f.ANZ_Modellcode.Text)
        f.AW_Skalenausf.Text = "Prozentskala"
        ' The percent scale swaps only the scale letter, D to P.
        Assert.Equal("RAGG025G6PV-PVNNNBG002PSTI02F", f.ANZ_Modellcode.Text)
    End Sub

    Public Shared Sub Quartz(ByVal f As Oberfläche.Form1)
        SizingTests.Rechnen(f, "RAQN", False, "l/min", "5")
        SizingTests.Wählen(f)
        f.BT_Modell_Code.PerformClick()
        ' At the size first picked, only the hose connection is offered.
        Assert.Equal("Schlauchanschluss PN10", Liste(f.AW_Prozessanschluss))
        ' A new size refills the lists below it from that size's rows.
        f.AW_Nennweite.Text = "DN25"
        Assert.Equal("Innengewinde PN16", Liste(f.AW_Prozessanschluss))
        ' The quartz code at DN25 ends in the same fields as the glass code does at DN25.
        Assert.Equal("RAQN025G6PV-PVNNNBG002DSTI02F", f.ANZ_Modellcode.Text)
    End Sub
End Class
