' Loads ODBC tables into the shared Dataset_DRP, builds the DataViews that other code reads, and
' appends rows built from DRP_Eingabe and DRP_Berechnung. Every binder except RYGSALDUREP_Anbinden
' replaces the shared DataAdapter_drp, and the append routines write back through whichever
' adapter was set last. So a table must be bound, with no other binder called in between, before
' rows are added to it. Errors are caught with On Error or Try and shown in a MsgBox instead of
' being raised to the caller.
Option Strict Off
Option Explicit On
Partial Module Datenbanken
	''' <summary>
	''' Returns the number of rows now in Dataview_Uebergabe_von_V, or -1 after any error. SQL_UG
	''' chooses between uebergabe_V on Dataconnector_drp8 and uebergabe_von_V on Dataconnector_drp3.
	''' Both branches put their result into the same view.
	''' </summary>
	Function Anbinden_Uebergabe_von_V(ByVal suche As String, ByVal SQL_UG As Boolean) As Integer
		On Error GoTo L0
		If SQL_UG Then
			' An empty search selects the rows with Freigabe=0 instead of matching on suchfeld.
			If suche = "" Then
				DataAdapter_drp = New System.Data.Odbc.OdbcDataAdapter("SELECT * FROM uebergabe_V where Freigabe=0", Dataconnector_drp8)

			Else
				' Odbc binds ? placeholders by position, so only the order of adding parameters
				' matters, not the name.
				DataAdapter_drp = New System.Data.Odbc.OdbcDataAdapter("SELECT * FROM uebergabe_V where (  suchfeld=?)", Dataconnector_drp8)
				DataAdapter_drp.SelectCommand.Parameters.AddWithValue("suchfeld", suche)

			End If

		Else

			DataAdapter_drp = New System.Data.Odbc.OdbcDataAdapter("SELECT * FROM uebergabe_von_V where suchfeld=?", Dataconnector_drp3)
			' A Nothing search is passed as an empty string, so the ? placeholder still gets a
			' value.
			DataAdapter_drp.SelectCommand.Parameters.AddWithValue("suchfeld", If(suche, ""))

		End If


		' The command builder derives INSERT, UPDATE and DELETE commands from the single-table
		' SELECT. Later calls to DataAdapter_drp.Update on this table need them.
		CB_DRP2 = New System.Data.Odbc.OdbcCommandBuilder(DataAdapter_drp)
		If SQL_UG Then
			'--------------------------------------
			DataAdapter_drp.FillSchema(Dataset_DRP, SchemaType.Mapped, "uebergabe_V")
			' FillSchema has created the table on the first call. Clearing it makes a new search
			' replace the earlier rows, so rows that the new query no longer returns do not stay
			' behind.
			Dataset_DRP.Tables("uebergabe_V").Clear()
			DataAdapter_drp.Fill(Dataset_DRP, "uebergabe_V")
			'----------------------------------------------

			Dataview_Uebergabe_von_V = New DataView(Dataset_DRP.Tables("uebergabe_V"), "", "", DataViewRowState.CurrentRows)
		Else
			' FillSchema creates the table, with its columns and key, if it is missing. Because of
			' this, the Tables lookup below is not Nothing on the first call.
			DataAdapter_drp.FillSchema(Dataset_DRP, SchemaType.Mapped, "uebergabe_von_V")


			Dataset_DRP.Tables("uebergabe_von_V").Clear()
			DataAdapter_drp.Fill(Dataset_DRP, "uebergabe_von_V")
			'----------------------------------------------
			Dataview_Uebergabe_von_V = New DataView(Dataset_DRP.Tables("uebergabe_von_V"), "", "", DataViewRowState.CurrentRows)
		End If


		' A value of 0 means the query ran but matched nothing, which the caller can tell apart
		' from the -1 error value.
		Anbinden_Uebergabe_von_V = Dataview_Uebergabe_von_V.Count
		Exit Function
L0:
		MsgBox("Error open Table : Uebergabe_von_V")
		Anbinden_Uebergabe_von_V = -1

	End Function


	''' <summary>
	''' Uses its own adapter and DataSet, so the shared Dataset_DRP and DataAdapter_drp are not
	''' touched. Returns False if opening, filling or updating throws.
	''' </summary>
	Function RYGSALDUREP_Anbinden() As Boolean
		Dim Zufall As New Random()
		Dim DataSet1 As New DataSet()

		Dim com As System.Data.Odbc.OdbcCommandBuilder

		Dim DApter As System.Data.Odbc.OdbcDataAdapter


		DApter = New System.Data.Odbc.OdbcDataAdapter("SELECT * FROM " & Canias_SQL_Table, Dataconnector_drp3)
		'----------------------------------------------------------------

		com = New System.Data.Odbc.OdbcCommandBuilder(DApter)

		Try

			' The connection is opened here, so it stays open across Fill and Update until the
			' Close at the end.
			Dataconnector_drp3.Open()

			DApter.Fill(DataSet1, "RYGSALDUREP")
			' True is set once Fill has succeeded. The Catch resets it to False if the Update
			' below then fails.
			RYGSALDUREP_Anbinden = True


			Dim Tabelle1 As DataTable = DataSet1.Tables("RYGSALDUREP")

			' An empty table skips the update and the function still returns True.
			If Tabelle1.Rows.Count > 0 Then
				' Only the first row is marked. With three rows fetched, row 0 gets ISTOCHECK 8
				' and Update sends one UPDATE for it.
				DataSet1.Tables("RYGSALDUREP").Rows(0).Item("ISTOCHECK") = 8
				DApter.Update(DataSet1, "RYGSALDUREP")
			End If
		Catch myerror As Exception
			' Display Error Message.
			MsgBox(myerror.Message)
			RYGSALDUREP_Anbinden = False

		End Try

		' This runs after both the success path and the Catch path, so the connection is closed
		' either way.
		Dataconnector_drp3.Close()


	End Function

	''' <summary>
	''' First marks row 0 of RYGSALDUREP with ISTOCHECK 8 and saves it through the shared
	''' DataAdapter_drp. Then it adds a new row with ISTOCHECK 0. The new row is not saved here; it
	''' stays in the Added state until a later Update on this table. The table must already exist in
	''' Dataset_DRP.
	''' </summary>
	Sub RYGSALDUREP_Anfügen_Satz()
		Dim Zufall As New Random()
		Dim Neue_Zeile As DataRow
		'=================================================
		Dim GE3_Tabelle As DataTable
		'-------------------------------------
		GE3_Tabelle = Dataset_DRP.Tables("RYGSALDUREP")


		If GE3_Tabelle.Rows.Count > 0 Then
			Dataset_DRP.Tables("RYGSALDUREP").Rows(0).Item("ISTOCHECK") = 8
			DataAdapter_drp.Update(Dataset_DRP, "RYGSALDUREP")
		End If


		Neue_Zeile = GE3_Tabelle.NewRow
		Neue_Zeile.Item("CLIENT") = "00"
		Neue_Zeile.Item("COMPANY") = "01"
		Neue_Zeile.Item("DOCTYPE") = "02"

		Neue_Zeile.Item("ITEMNUM") = 99
		Neue_Zeile.Item("ISTOCHECK") = 0
		Neue_Zeile.Item("LANGU") = 0
		Neue_Zeile.Item("MSCODE") = DRP_Eingabe.Modell_code
		' The flag is inverted for the target: a gas medium is written as 0 and anything else as
		' 1.
		If DRP_Eingabe.Messstoff_Gas Then
			Neue_Zeile.Item("GAS") = 0
		Else
			Neue_Zeile.Item("GAS") = 1
		End If
		Neue_Zeile.Item("TEMP") = DRP_Eingabe.Temperatur
		Neue_Zeile.Item("TEMPEINHEITID") = DRP_Eingabe.Temperatur_ID
		Neue_Zeile.Item("Druck") = DRP_Eingabe.Druck
		Neue_Zeile.Item("druckEINHEITID") = DRP_Eingabe.Druck_Einheit_id
		Neue_Zeile.Item("DruckUED") = DRP_Eingabe.Druck_ÜD_ID
		Neue_Zeile.Item("DICHTE") = DRP_Eingabe.Dichte
		Neue_Zeile.Item("DICHTEIN") = 0
		Neue_Zeile.Item("DICHTEEINHEITID") = DRP_Eingabe.Dichte_Einheit_ID
		Neue_Zeile.Item("VISKO") = DRP_Eingabe.Viskosität
		Neue_Zeile.Item("ViskoEINHEITID") = DRP_Eingabe.Viskosität_Einheit_ID

		Neue_Zeile.Item("SKALENANF") = 0
		' This record always starts the scale at 0 with divider 0, whereas Zeile_Canias_anfügen
		' writes SKAW and Teiler.
		Neue_Zeile.Item("SKALENEND") = DRP_Berechnung.SKEW
		Neue_Zeile.Item("SKALENTEIL") = 0

		Neue_Zeile.Item("SKALENEINHEITID") = DRP_Eingabe.Qmax_einheit_ID

		Neue_Zeile.Item("ERRNUM") = 0
		Neue_Zeile.Item("TRANSFEREDAT") = Today
		Neue_Zeile.Item("TRANSFEREDBY") = "Vers. 3.7"
		' Val reads only the leading number and always uses "." as the decimal separator. For
		' example, "20.5 mA" gives 20.5, "12,5" gives 12, and text with no leading number gives 0.
		Neue_Zeile.Item("MAWERT") = Val(DRP_Eingabe.DBE_20mA)

		' A single space is used as the placeholder for empty text columns here.
		Neue_Zeile.Item("SWKINDEX") = " "
		Neue_Zeile.Item("KENNFELD") = " "
		Neue_Zeile.Item("DRUCKTYPTXT") = " "
		Neue_Zeile.Item("BEZUGSDRUCK") = 0
		Neue_Zeile.Item("MBMAX") = 0

		Neue_Zeile.Item("MEDIUM") = DRP_Eingabe.Messstoff_TXT.Trim
		Neue_Zeile.Item("Medium0") = " "
		Neue_Zeile.Item("Ltext") = " "
		GE3_Tabelle.Rows.Add(Neue_Zeile)
	End Sub


	''' <summary>
	''' Binds the same table named by Canias_SQL_Table, but through Dataconnector_drp7. Without
	''' FillSchema or Clear, no key is loaded, so calling this again appends the fetched rows to
	''' those already in TAB_canias2.
	''' </summary>
	Sub Anbinden_Tab_canias()

		'Tab _Canias
		'--------------------------------------
		On Error GoTo L0
		DataAdapter_drp = New System.Data.Odbc.OdbcDataAdapter("SELECT * FROM " & Canias_SQL_Table, Dataconnector_drp7)
		CB_DRP = New System.Data.Odbc.OdbcCommandBuilder(DataAdapter_drp)
		DataAdapter_drp.Fill(Dataset_DRP, "TAB_canias2")
		Dataview_Tab_Canias = New DataView(Dataset_DRP.Tables("TAB_canias2"), "", "", DataViewRowState.CurrentRows)
		Exit Sub
L0:
		MsgBox("Error open Table : TAB_canias2")

	End Sub

	''' <summary>
	''' Here FillSchema loads the key, so refilling merges rows by key instead of duplicating them.
	''' </summary>
	Sub Anbinden_Tab_Berechnung()

		'--------------------------------------
		On Error GoTo L0

		DataAdapter_drp = New System.Data.Odbc.OdbcDataAdapter("SELECT * FROM TAB_Berechnung", Dataconnector_drp6)
		CB_DRP = New System.Data.Odbc.OdbcCommandBuilder(DataAdapter_drp)
		DataAdapter_drp.FillSchema(Dataset_DRP, SchemaType.Mapped, "TAB_Berechnung")
		DataAdapter_drp.Fill(Dataset_DRP, "TAB_Berechnung")
		DataView_Tab_Berechnung = New DataView(Dataset_DRP.Tables("TAB_Berechnung"), "", "", DataViewRowState.CurrentRows)
		' Two separate views on the same table let one be filtered or sorted without changing the
		' other.
		DataView_Tab_Berechnung2 = New DataView(Dataset_DRP.Tables("TAB_Berechnung"), "", "", DataViewRowState.CurrentRows)
		Exit Sub
L0:
		MsgBox("Error open Table : TAB_Berechnung")
	End Sub

	''' <summary>
	''' Builds a Canias record like RYGSALDUREP_Anfügen_Satz, but with the computed scale start and
	''' divider, the density input value and the SWK and characteristic texts. It saves the record
	''' at once. DataAdapter_drp must still be the adapter made by Anbinden_Tab_canias.
	''' </summary>
	Sub Zeile_Canias_anfügen()
		Dim Zufall As New Random()
		Dim Neue_Zeile As DataRow
		'=================================================
		Dim GE3_Tabelle As DataTable
		'-------------------------------------
		GE3_Tabelle = Dataset_DRP.Tables("TAB_Canias2")
		Neue_Zeile = GE3_Tabelle.NewRow
		Neue_Zeile.Item("CLIENT") = "00"
		Neue_Zeile.Item("COMPANY") = "01"
		Neue_Zeile.Item("DOCTYPE") = "02"
		Neue_Zeile.Item("ITEMNUM") = 99
		Neue_Zeile.Item("ISTOCHECK") = 0
		Neue_Zeile.Item("LANGU") = 0
		Neue_Zeile.Item("MSCODE") = DRP_Eingabe.Modell_code
		If DRP_Eingabe.Messstoff_Gas Then
			Neue_Zeile.Item("GAS") = 0
		Else
			Neue_Zeile.Item("GAS") = 1
		End If

		Neue_Zeile.Item("TEMP") = DRP_Eingabe.Temperatur
		Neue_Zeile.Item("TEMPEINHEITID") = DRP_Eingabe.Temperatur_ID
		Neue_Zeile.Item("Druck") = DRP_Eingabe.Druck
		Neue_Zeile.Item("druckEINHEITID") = DRP_Eingabe.Druck_Einheit_id
		Neue_Zeile.Item("DruckUED") = DRP_Eingabe.Druck_ÜD_ID
		tedecimal = DRP_Eingabe.Dichte
		Neue_Zeile.Item("DICHTE") = tedecimal
		Neue_Zeile.Item("DICHTEIN") = DRP_Eingabe.Dichte_IN
		Neue_Zeile.Item("DICHTEEINHEITID") = DRP_Eingabe.Dichte_Einheit_ID
		Neue_Zeile.Item("VISKO") = DRP_Eingabe.Viskosität
		Neue_Zeile.Item("ViskoEINHEITID") = DRP_Eingabe.Viskosität_Einheit_ID
		Neue_Zeile.Item("SKALENANF") = DRP_Berechnung.SKAW
		Neue_Zeile.Item("SKALENEND") = DRP_Berechnung.SKEW
		Neue_Zeile.Item("SKALENTEIL") = DRP_Berechnung.Teiler
		Neue_Zeile.Item("SKALENEINHEITID") = DRP_Eingabe.Qmax_einheit_ID
		Neue_Zeile.Item("ERRNUM") = 0
		Neue_Zeile.Item("TRANSFEREDBY") = "Vers. 3.7"
		Neue_Zeile.Item("MAWERT") = Val(DRP_Eingabe.DBE_20mA)
		' Trim needs SWK_index and Kennlinienfeld_Bez to be set, because calling it on Nothing
		' throws.
		Neue_Zeile.Item("SWKINDEX") = DRP_Berechnung.SWK_index.Trim
		Neue_Zeile.Item("KENNFELD") = DRP_Berechnung.Kennlinienfeld_Bez.Trim
		Neue_Zeile.Item("DRUCKTYPTXT") = DRP_Eingabe.Druck_ÜD
		Neue_Zeile.Item("BEZUGSDRUCK") = 0
		Neue_Zeile.Item("MBMAX") = 0
		Neue_Zeile.Item("MEDIUM") = DRP_Eingabe.Messstoff_TXT.Trim
		Neue_Zeile.Item("Medium0") = " "
		Neue_Zeile.Item("Ltext") = " "
		GE3_Tabelle.Rows.Add(Neue_Zeile)
		DataAdapter_drp.Update(Dataset_DRP, "TAB_canias2")


	End Sub

	''' <summary>
	''' Stores a full snapshot of the current inputs and results in TAB_Berechnung, under the search
	''' key Bez, and saves it immediately. DataAdapter_drp must come from Anbinden_Tab_Berechnung.
	''' </summary>
	Sub Zeile_anfügen(ByVal Bez As String)
		Dim Neue_Zeile As DataRow
		'=================================================
		Dim GE3_Tabelle As DataTable
		'-------------------------------------
		GE3_Tabelle = Dataset_DRP.Tables("TAB_Berechnung")

		Neue_Zeile = GE3_Tabelle.NewRow
		Neue_Zeile.Item("Suche") = Bez
		' The date is stored as a short date string in the current culture's format, not as a date
		' value.
		Neue_Zeile.Item("Datum") = Now.ToShortDateString
		Neue_Zeile.Item("DBE_MSCODE") = DRP_Eingabe.DBE_ModellCode

		Neue_Zeile.Item("DBE_Bearbeiter") = DRP_Eingabe.DBE_Bearbeiter
		Neue_Zeile.Item("DBE_Datenblatt") = DRP_Eingabe.DBE_Datenblatt
		Neue_Zeile.Item("DBE_Pos") = DRP_Eingabe.DBE_Pos
		Neue_Zeile.Item("DBE_Stück") = DRP_Eingabe.DBE_Stück


		Neue_Zeile.Item("DBE_Optionen") = DRP_Eingabe.DBE_Optionen
		Neue_Zeile.Item("DBE_OPT_BG") = DRP_Eingabe.DBE_OPT_BG
		Neue_Zeile.Item("DBE_OPT_B0B1") = DRP_Eingabe.DBE_OPT_B0B1
		Neue_Zeile.Item("DBE_Z_Nummer") = DRP_Eingabe.DBE_Z_Nummer
		Neue_Zeile.Item("DBE_Bemerkung") = DRP_Eingabe.DBE_Bemerkung
		Neue_Zeile.Item("DBE_20mA") = DRP_Eingabe.DBE_20mA
		Neue_Zeile.Item("DBE_20mA_Einheit") = DRP_Eingabe.DBE_20mA_Einheit
		Neue_Zeile.Item("DBE_20mA_visible") = DRP_Eingabe.DBE_20mA_visible
		Neue_Zeile.Item("DBE_Grenzwert") = DRP_Eingabe.DBE_Grenzwert
		Neue_Zeile.Item("DBE_Grenzwert2") = DRP_Eingabe.DBE_Grenzwert2
		Neue_Zeile.Item("DBE_Kunde") = DRP_Eingabe.DBE_Kunde
		Neue_Zeile.Item("DBE_tag") = DRP_Eingabe.DBE_tag
		Neue_Zeile.Item("DBE_Max_Druck") = DRP_Eingabe.DBE_Maximaldruck
		Neue_Zeile.Item("Anzeige_Maxdruck_eff") = DRP_Eingabe.Anzeige_Maxdruck_eff
		Neue_Zeile.Item("DBL_Überschrift") = DRP_Eingabe.DBL_Überschrift
		' The trimmed message text is split into three 100-character pieces. For example, with 250
		' characters the pieces are characters 1-100, 101-200 and 201-250. Anything past 300 is
		' dropped. The leading space means an empty piece is stored as " ".
		Neue_Zeile.Item("Error_Memory_Meldungen") = " " & Mid(Error_Memory_Meldungen.Trim, 1, 100) ' Error-Code im Memory
		Neue_Zeile.Item("Error_Memory_Meldungen2") = " " & Mid(Error_Memory_Meldungen.Trim, 101, 100) ' Error-Code im Memory
		Neue_Zeile.Item("Error_Memory_Meldungen3") = " " & Mid(Error_Memory_Meldungen.Trim, 201, 100) ' Error-Code im Memory
		Neue_Zeile.Item("DRP_Berechnung_SKAW") = DRP_Berechnung.SKAW
		Neue_Zeile.Item("DRP_Berechnung_SKEW") = DRP_Berechnung.SKEW
		Neue_Zeile.Item("DRP_Berechnung_Teiler") = DRP_Berechnung.Teiler
		Neue_Zeile.Item("DRP_Berechnung_Druckverlust") = DRP_Berechnung.Druckverlust
		Neue_Zeile.Item("DRP_Eingabe_Messstoff_Gas") = DRP_Eingabe.Messstoff_Gas
		Neue_Zeile.Item("DRP_Eingabe_Dichte") = DRP_Eingabe.Dichte
		Neue_Zeile.Item("DRP_Eingabe_Dichte_IN") = DRP_Eingabe.Dichte_IN
		Neue_Zeile.Item("DRP_Eingabe_Dichte_rel") = DRP_Eingabe.Dichte_rel
		Neue_Zeile.Item("DRP_Eingabe_Dichte_Einheit") = DRP_Eingabe.Dichte_Einheit
		Neue_Zeile.Item("DRP_Eingabe_Messstoff_TXT") = DRP_Eingabe.Messstoff_TXT
		Neue_Zeile.Item("DRP_Eingabe_Messstoff_Formel") = DRP_Eingabe.Messstoff_Fomel
		Neue_Zeile.Item("DRP_Eingabe_Viskosität_Einheit") = DRP_Eingabe.Viskosität_Einheit
		Neue_Zeile.Item("DRP_Eingabe_Viskosität") = DRP_Eingabe.Viskosität
		Neue_Zeile.Item("DRP_Eingabe_Temperatur") = DRP_Eingabe.Temperatur
		Neue_Zeile.Item("DRP_Eingabe_Temperatur_Einheit") = DRP_Eingabe.Temperatur_Einheit
		Neue_Zeile.Item("DRP_Eingabe_Druck") = DRP_Eingabe.Druck
		Neue_Zeile.Item("DRP_Eingabe_Druck_Einheit") = DRP_Eingabe.Druck_Einheit
		Neue_Zeile.Item("DRP_Eingabe_Druck_ÜD") = DRP_Eingabe.Druck_ÜD
		Neue_Zeile.Item("DRP_Eingabe_Qmax") = DRP_Eingabe.Qmax
		Neue_Zeile.Item("DRP_Eingabe_Qmax_Einheit") = DRP_Eingabe.qmax_Einheit
		Neue_Zeile.Item("DRP_Eingabe_Bezugsgrösse_TXT") = DRP_Eingabe.Bezugsgrösse_TXT
		Neue_Zeile.Item("DRP_Eingabe_Bezug_ID") = DRP_Eingabe.Bezug_ID
		Neue_Zeile.Item("DRP_Eingabe_Bezugs_nr_id") = DRP_Eingabe.Bezugs_nr
		Neue_Zeile.Item("DRP_eingabe_dichte_rel") = DRP_Eingabe.Dichte_rel
		Neue_Zeile.Item("DRP_Eingabe_Modell_Image_index") = DRP_Eingabe.Modell_Image_index
		Neue_Zeile.Item("DRP_Eingabe_Modell_ToolTippText") = DRP_Eingabe.Modell_ToolTippText
		Neue_Zeile.Item("DRP_Eingabe_Medium_Hand") = DRP_Eingabe.Medium_Hand
		Neue_Zeile.Item("DRP_Eingabe_Medium_Sat_Dampfdruck") = DRP_Eingabe.Medium_Sat_Dampfdruck
		Neue_Zeile.Item("DRP_Eingabe_Medium_Krit_Temp") = DRP_Eingabe.Medium_Krit_Temp
		Neue_Zeile.Item("DRP_Eingabe_Auswahl_Anzeigeteil_Code") = DRP_Eingabe.Auswahl_Anzeigeteil_Code
		Neue_Zeile.Item("DRP_Eingabe_DBE_20mA_visible") = DRP_Eingabe.DBE_20mA_visible
		Neue_Zeile.Item("DRP_Eingabe_Modell_code") = DRP_Eingabe.Modell_code
		GE3_Tabelle.Rows.Add(Neue_Zeile)
		' Saving here sends only the rows that have changed since the last save, which includes
		' the row just added.
		DataAdapter_drp.Update(Dataset_DRP, "TAB_Berechnung")
	End Sub
	''' <summary>
	''' Adds a Uebergabe_von_V row with fixed placeholder values and the given search key, then
	''' saves it. The lookup matches the uebergabe_von_V table, ignoring case, so
	''' Anbinden_Uebergabe_von_V with SQL_UG False must have been the last binder called.
	''' </summary>
	Sub Zeile_K_Haus_anfügen(ByVal Bez As String)
		Dim Neue_Zeile As DataRow
		'=================================================
		Dim GE3_Tabelle As DataTable
		'-------------------------------------
		GE3_Tabelle = Dataset_DRP.Tables("Uebergabe_von_V")

		Neue_Zeile = GE3_Tabelle.NewRow

		Neue_Zeile.Item("Suchfeld") = Bez
		Neue_Zeile.Item("UN") = True
		Neue_Zeile.Item("UK") = False
		Neue_Zeile.Item("Komnummer") = "Komnummer"
		Neue_Zeile.Item("Pos") = "00"
		Neue_Zeile.Item("UPos") = "003"
		Neue_Zeile.Item("Tag2") = ""
		GE3_Tabelle.Rows.Add(Neue_Zeile)

		DataAdapter_drp.Update(Dataset_DRP, "Uebergabe_von_V")
	End Sub

	''' <summary>
	''' Resets the first row of Dataview_XML_Eingabe to empty defaults and records the current
	''' language and versions. The view must hold at least one row, otherwise the index 0 access
	''' fails.
	''' </summary>
	Sub xml_löschen_alt()
		Dataview_XML_Eingabe(0).Row("Language") = Sprache
		' The four database versions are joined with "/", for example "a/b/c/d".
		Dataview_XML_Eingabe(0).Row("DB_Version") = DB_Version & "/" & DB_Version2 & "/" & DB_Version3 & "/" & DB_version5
		Dataview_XML_Eingabe(0).Row("Prog_Version") = "Vers. 3.7"
		Dataview_XML_Eingabe(0).Row("Model") = ""
		Dataview_XML_Eingabe(0).Row("Model_no") = 0
		Dataview_XML_Eingabe(0).Row("Model_ImageIndex") = 0
		Dataview_XML_Eingabe(0).Row("Fluid_gas") = False
		Dataview_XML_Eingabe(0).Row("Fluid_TXT") = ""
		Dataview_XML_Eingabe(0).Row("Fluid_Formula") = ""
		Dataview_XML_Eingabe(0).Row("Temperature") = 0
		Dataview_XML_Eingabe(0).Row("Temperature_Unit") = ""
		Dataview_XML_Eingabe(0).Row("Temperature_Unit_ID") = 0
		Dataview_XML_Eingabe(0).Row("Pressure") = 0
		Dataview_XML_Eingabe(0).Row("Pressure_Unit") = ""
		Dataview_XML_Eingabe(0).Row("Pressure_Unit_ID") = 0
		Dataview_XML_Eingabe(0).Row("Pressure_ref") = ""
		Dataview_XML_Eingabe(0).Row("Pressure_ref_ID") = 0
		Dataview_XML_Eingabe(0).Row("Density") = 0
		Dataview_XML_Eingabe(0).Row("Density_Unit") = ""
		Dataview_XML_Eingabe(0).Row("Density_Unit_ID") = 0
		Dataview_XML_Eingabe(0).Row("Density_ref") = 0
		Dataview_XML_Eingabe(0).Row("Unit_Reference_Conditions") = ""
		Dataview_XML_Eingabe(0).Row("Unit_Reference_Conditions_ID") = 0
		Dataview_XML_Eingabe(0).Row("Qmax") = 0
		Dataview_XML_Eingabe(0).Row("Qmax_Unit") = ""
		Dataview_XML_Eingabe(0).Row("Qmax_Unit_ID") = 0
		' These two pressure fields are reset to a single space, while the other text fields are
		' reset to an empty string.
		Dataview_XML_Eingabe(0).Row("RM_pressure_drop") = " "
		Dataview_XML_Eingabe(0).Row("RM_Max_pressure") = " "
		Dataview_XML_Eingabe(0).Row("RM_Cone_Type") = ""
		Dataview_XML_Eingabe(0).Row("RM_Limit_Switch") = False
		Dataview_XML_Eingabe(0).Row("RM_SWK_material") = ""
		Dataview_XML_Eingabe(0).Row("RM_Selection_Device") = ""
		Dataview_XML_Eingabe(0).Row("RM_Selection_Device") = False
		Dataview_XML_Eingabe(0).Row("RM_Selection_Controller") = ""
		Dataview_XML_Eingabe(0).Row("RM_Selection_Nominal_Width") = ""
		Dataview_XML_Eingabe(0).Row("RM_Selection_Connection_Size") = ""
		Dataview_XML_Eingabe(0).Row("RM_Selection_model_version") = ""
		Dataview_XML_Eingabe(0).Row("RM_Selection_Indicator") = ""
		Dataview_XML_Eingabe(0).Row("RM_Selection_Housing") = ""
		Dataview_XML_Eingabe(0).Row("RM_Selection_Power") = ""

		Dataview_XML_Eingabe(0).Row("RM_Selection_Connection") = ""
		Dataview_XML_Eingabe(0).Row("RM_Selection_Fitting") = ""
		Dataview_XML_Eingabe(0).Row("RM_Selection_Scale_Style") = ""
		Dataview_XML_Eingabe(0).Row("RM_Z-Number1") = ""
		Dataview_XML_Eingabe(0).Row("RM_Z-Number2") = ""
		Dataview_XML_Eingabe(0).Row("RM_Editor") = ""
		Dataview_XML_Eingabe(0).Row("RM_Datasheet") = ""
		Dataview_XML_Eingabe(0).Row("RM_Pos") = ""
		Dataview_XML_Eingabe(0).Row("RM_Amount") = ""
		Dataview_XML_Eingabe(0).Row("RM_20ma") = 0
		Dataview_XML_Eingabe(0).Row("RM_20ma_Unit") = ""
		Dataview_XML_Eingabe(0).Row("RM_MSCODE") = ""
		Dataview_XML_Eingabe(0).Row("RM_Options") = ""
		Dataview_XML_Eingabe(0).Row("RM_Options_TxT_BG") = ""
		Dataview_XML_Eingabe(0).Row("RM_Options_TXT_B") = ""
		Dataview_XML_Eingabe(0).Row("RM_Z-Number") = ""
		Dataview_XML_Eingabe(0).Row("RM_Remarks") = ""

		' The RMass fields are reset in the same way as the RM block above them.
		Dataview_XML_Eingabe(0).Row("RMass_Model") = ""
		Dataview_XML_Eingabe(0).Row("RMass_Model_Nr") = 0
		Dataview_XML_Eingabe(0).Row("RMass_Model_Selection_Nr") = 0
		Dataview_XML_Eingabe(0).Row("RMass_pressure_drop_TXT") = ""
		Dataview_XML_Eingabe(0).Row("RMass_Imp_Freq_TXT") = ""
		Dataview_XML_Eingabe(0).Row("RMass_Velocity_TXT") = ""
		Dataview_XML_Eingabe(0).Row("RMass_Client") = ""
		Dataview_XML_Eingabe(0).Row("RMass_TagNr") = ""
		Dataview_XML_Eingabe(0).Row("RMass_Remark") = ""


	End Sub
End Module
