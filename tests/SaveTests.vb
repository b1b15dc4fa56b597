' Saved calculations in the User database and the XML export/import.
Public Class SaveTests
    <Fact>
    Public Sub CalculationSavedLoadedDeleted()
        Pass("SaveTests.Speichern")
    End Sub

    ''' <summary>
    ''' Lists the saved names sorted by ID, joined with commas, so both the order and the contents
    ''' are checked in one comparison.
    ''' </summary>
    Private Shared Function Namen() As String
        Dim t As DataTable = Oberfläche.Variablen.Dataset_DRP.Tables("TAB_Berechnung")
        Return String.Join(",", t.Select("", "ID").Select(Function(r) CStr(r("Suche"))))
    End Function

    Public Shared Sub Speichern(ByVal f As Oberfläche.Form1)
        SheetTests.Gerät_berechnen(f)
        ' LostFocus is fired so that the editor name is taken into the calculation before it is
        ' saved.
        f.TB_DBL_Bearbeiter.Text = "Meier" : Fire(f.TB_DBL_Bearbeiter, "LostFocus")
        ' BT_save opens the name entry and BT_save2 stores the calculation under that name.
        f.BT_save.PerformClick()
        f.T_Suchname.Text = "calc1"
        f.BT_save2.PerformClick()
        ' The same name again is refused
        f.BT_save.PerformClick()
        f.T_Suchname.Text = "calc1"
        ' Typing a name that already exists disables the store button, so no second calc1 can be
        ' written.
        Assert.False(f.BT_save2.Enabled)
        f.T_Suchname.Text = "calc2"
        f.BT_save2.PerformClick()

        ' Other input, then calc1 listed, picked and loaded back into the form
        f.IB_Qmax_gas.Text = "20" : Fire(f.IB_Qmax_gas, "LostFocus")
        f.TB_DBL_Bearbeiter.Text = ""
        f.BT_Load.PerformClick()
        ' The listed names are the stored Beispiel followed by the two new calculations, in the
        ' order they were saved.
        Assert.Equal("Beispiel,calc1,calc2", Namen())
        Assert.Equal("RAMC15M1M1G", f.LI_0.Text)
        ' Setting SelectedIndex raises the handler that shows the picked calculation's model code.
        f.CB_Laden.SelectedIndex = f.CB_Laden.FindStringExact("calc1")
        Assert.Equal(SheetTests.E.Modell_code, f.LI_0.Text)
        f.B_ende.PerformClick()
        ' Loading restores both the flow and the editor, even though the editor was cleared
        ' before.
        Assert.Equal(10.0, CDbl(f.IB_Qmax_gas.Text))
        Assert.Equal("Meier", f.TB_DBL_Bearbeiter.Text)

        ' Deleted in the grid and written back
        f.BT_Delete.PerformClick()
        ' Delete only marks the row; B_Uebernehmen writes the change back to the database.
        Oberfläche.Variablen.Dataset_DRP.Tables("TAB_Berechnung").Select("Suche='calc1'")(0).Delete()
        f.B_Uebernehmen.PerformClick()
        ' Clearing the table makes the next load read from the database instead of the cached
        ' rows.
        Oberfläche.Variablen.Dataset_DRP.Tables("TAB_Berechnung").Clear()
        f.BT_Load.PerformClick()
        Assert.Equal("Beispiel,calc2", Namen())
    End Sub

    <Fact>
    Public Sub CalculationExportedAsXmlAndImported()
        Pass("SaveTests.XmlExport")
    End Sub

    Public Shared Sub XmlExport(ByVal f As Oberfläche.Form1)
        SheetTests.Gerät_berechnen(f)
        f.TB_DBL_Bearbeiter.Text = "Meier" : Fire(f.TB_DBL_Bearbeiter, "LostFocus")
        ' The InputBox asking for the file name gets "export1". Personal resolves under the
        ' child's HOME, which Start sets to the run's folder.
        MainRobot.Answers.Enqueue("export1")
        f.BT_SAP.PerformClick()
        Dim datei As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "SAP", "export1.xml")
        Dim doc As New Xml.XmlDocument
        doc.Load(datei)
        Assert.Equal(SheetTests.E.Modell_code, doc.SelectSingleNode("//XML_Eingabe/MSCODE").InnerText)
        Assert.Equal("Meier", doc.SelectSingleNode("//XML_Eingabe/Editor").InnerText)
        Assert.Equal("10", doc.SelectSingleNode("//XML_Eingabe/QMAX").InnerText)

        ' Import reads the code's fixed file c:\durep_V.xml (here: folder "c:" of the run's folder) and adds its row
        Directory.CreateDirectory("c:")
        ' The copy overwrites any file from an earlier import.
        File.Copy(datei, "c:\durep_V.xml", True)
        f.MenuItem22.PerformClick()
        Dim t As DataTable = Oberfläche.Variablen.Dataset_IO.Tables("XML_Eingabe")
        ' The import adds its row after the one already in the table, so the imported row is at
        ' index 1.
        Assert.Equal(2, t.Rows.Count)
        Assert.Equal(SheetTests.E.Modell_code, t.Rows(1)("MSCODE"))
    End Sub
End Class
