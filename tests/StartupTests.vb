' Start-up and the data load of the main program against the seeded MariaDB server.
Public Class StartupTests
    <Fact>
    Public Sub RotameterOnlyStartShowsGasTabWithoutFenberix()
        ' The extra argument 1 goes to the start. With it, the form opens on the gas tab with Luft
        ' preset and with temperature and pressure filled in.
        Pass("StartupTests.GasTabWithDefaultMedium", "1")
    End Sub

    Public Shared Sub GasTabWithDefaultMedium(ByVal f As Oberfläche.Form1)
        Assert.Equal(0, f.TabControl1.SelectedIndex)
        Assert.Equal("Luft", f.CB_Medium_gas.Text)
        Assert.NotEqual("", f.IB_Temp_gas.Text)
        Assert.NotEqual("", f.IB_Druck_gas.Text)
        ' The button is found by its image index 15, not by its position, and it must be disabled.
        Assert.False(f.ToolBar2.Buttons.Cast(Of ToolBarButton).First(Function(b) b.ImageIndex = 15).Enabled)
    End Sub

    <Fact>
    Public Sub DataLoadFillsEveryTableAndStoresVersions()
        Pass("StartupTests.EveryTableFilled")
    End Sub

    Public Shared Sub EveryTableFilled(ByVal f As Oberfläche.Form1)
        Dim empty As New List(Of String)
        ' Collects every table without rows, in DataSet order. The expected string depends on that
        ' order, so a new, renamed or reordered empty table fails the comparison.
        For Each t As DataTable In Oberfläche.Variablen.Dataset_DRP.Tables
            If t.Rows.Count = 0 Then empty.Add(t.TableName)
        Next
        ' only the work tables that the program makes itself (Datenbanken.Anbinden.vb) start empty
        Assert.Equal("Anzeige,TAB_Nennweite,TAB_Prozessanschluss,TAB_Anzeigeteil,TAB_Gehäuse,TAB_Geräteausf,TAB_HiAus,TAB_Anschluss,TAB_Armatur,TAB_Rohr", String.Join(",", empty))
        Assert.NotEqual("", Oberfläche.Variablen.DB_Version)
        ' Each loaded version must equal the value stored under its DB_INDEX key.
        Assert.Equal(Oberfläche.Variablen.DB_Version, GetSetting("WELBETOR", "DUREP_V", "DB_INDEX_Rotameter"))
        Assert.Equal(Oberfläche.Variablen.DB_Version2, GetSetting("WELBETOR", "DUREP_V", "DB_INDEX_Einheiten"))
        Assert.Equal(Oberfläche.Variablen.DB_Version3, GetSetting("WELBETOR", "DUREP_V", "DB_INDEX_Messstoffe"))
        ' Because the two are concatenated, only one of DB_Version2 and DB_Version3 needs to be
        ' non-empty.
        Assert.NotEqual("", Oberfläche.Variablen.DB_Version2 & Oberfläche.Variablen.DB_Version3)
    End Sub

    <Fact>
    Public Sub MissingTableKeyEndsTheProgram()
        ' Start is used instead of Pass because the program must end here. The box names the
        ' missing key, and no PASS line appears.
        Dim seen As String = Start("StartupTests.LookUpMissingKey")
        Assert.Contains("BOX Tab:NO_SUCH_TABLE missing", seen)
        Assert.DoesNotContain("PASS", seen)
    End Sub

    Public Shared Sub LookUpMissingKey(ByVal f As Oberfläche.Form1)
        Oberfläche.Datenbanken.Look_TAB_Bez("NO_SUCH_TABLE")
    End Sub
End Class
