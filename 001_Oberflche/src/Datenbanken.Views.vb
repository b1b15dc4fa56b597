Option Strict Off
Option Explicit On
Partial Module Datenbanken

    ''' <summary>
    ''' Builds the views over the tables that Datenbanken_Anbinden filled. The _temp, _such and
    ''' _suche views are separate objects, because the lookups change their filter.
    ''' </summary>
    Public Sub views_erstellen()

        'Einheiten
        Dataview_DF = New DataView(Dataset_DRP.Tables("EINH_DF"), "", "", DataViewRowState.CurrentRows)
        ' Views given empty filter and sort strings with CurrentRows show every undeleted row in
        ' table order, with current values. Views on one table share its rows, so an edit through
        ' any of them is seen by all, while each view keeps its own RowFilter and Sort.
        Dataview_DF_FL = New DataView(Dataset_DRP.Tables("EINH_DF"), "", "", DataViewRowState.CurrentRows)
        Dataview_DF_temp = New DataView(Dataset_DRP.Tables("EINH_DF"), "", "", DataViewRowState.CurrentRows)
        Dataview_Tab_Vorgabewerte = New DataView(Dataset_DRP.Tables("Tab_Vorgabewerte"), "", "", DataViewRowState.CurrentRows)
        Dataview_Temp = New DataView(Dataset_DRP.Tables("EINH_Temp"), "", "", DataViewRowState.CurrentRows)
        Dataview_Temp_such = New DataView(Dataset_DRP.Tables("EINH_Temp"), "", "", DataViewRowState.CurrentRows)
        Dataview_Dichte = New DataView(Dataset_DRP.Tables("EINH_Dichte"), "", "", DataViewRowState.CurrentRows)
        Dataview_Dichte_Temp = New DataView(Dataset_DRP.Tables("EINH_Dichte"), "", "", DataViewRowState.CurrentRows)
        Dataview_Viskosität = New DataView(Dataset_DRP.Tables("EINH_Viskosität"), "", "", DataViewRowState.CurrentRows)
        Dataview_Viskosität_temp = New DataView(Dataset_DRP.Tables("EINH_Viskosität"), "", "", DataViewRowState.CurrentRows)
        Dataview_Druck = New DataView(Dataset_DRP.Tables("EINH_Druck"), "", "", DataViewRowState.CurrentRows)
        Dataview_druck_Temp = New DataView(Dataset_DRP.Tables("EINH_Druck"), "", "", DataViewRowState.CurrentRows)
        Dataview_Ueberdruck = New DataView(Dataset_DRP.Tables("EINH_UeberDruck"), "", "", DataViewRowState.CurrentRows)
        Dataview_Ueberdruck_temp = New DataView(Dataset_DRP.Tables("EINH_UeberDruck"), "", "", DataViewRowState.CurrentRows)
        Dataview_Bezug = New DataView(Dataset_DRP.Tables("EINH_Bezugsgroessen"), "", "", DataViewRowState.CurrentRows)
        Dataview_Bezug_FL = New DataView(Dataset_DRP.Tables("EINH_Bezugsgroessen"), "", "", DataViewRowState.CurrentRows)
        Dataview_Bezug_temp = New DataView(Dataset_DRP.Tables("EINH_Bezugsgroessen"), "", "", DataViewRowState.CurrentRows)
        ' EINH_Bezugsgroessen carries four unfiltered views, so setting the RowFilter of
        ' Dataview_Bezug_suche leaves the plain, _FL and _temp views unaffected.
        Dataview_Bezug_suche = New DataView(Dataset_DRP.Tables("EINH_Bezugsgroessen"), "", "", DataViewRowState.CurrentRows)
        ' Relative density refers to the gas standard states (IDs 3 to 5); the list index is the
        ' index into Temp_rel_C and Druck_rel_bar, which hold three entries.
        Dataview_Bezug_rel = New DataView(Dataset_DRP.Tables("EINH_Bezugsgroessen"), "ID >=3", "ID", DataViewRowState.CurrentRows)
        ' This view reads Dataset_IO, not Dataset_DRP. xml_löschen and both xml_einfügen methods
        ' write through its Item(0), so its table needs at least one row before they run.
        Dataview_XML_Eingabe = New DataView(Dataset_IO.Tables("XML_Eingabe"), "", "", DataViewRowState.CurrentRows)

        'Messstoffe
        Dataview_Medium = New DataView(Dataset_DRP.Tables("Medium"), "Aggregatzustand ='G'", "", DataViewRowState.CurrentRows)
        ' Gases and liquids come from the same Medium table, split on Aggregatzustand 'G' and 'F'.
        ' A row with any other value appears in neither list, only in the unfiltered
        ' Dataview_Medium_Temp below.
        Dataview_Medium_FL = New DataView(Dataset_DRP.Tables("Medium"), "Aggregatzustand ='F'", "", DataViewRowState.CurrentRows)
        Dataview_Medium_Temp = New DataView(Dataset_DRP.Tables("Medium"), "", "", DataViewRowState.CurrentRows)
        ' This view is sorted ascending on Temperatur, so index 0 holds the lowest temperature and
        ' the rows follow in rising order, whatever order the table stores them in.
        Dataview_Medium_Kenndaten = New DataView(Dataset_DRP.Tables("Messstoff_temp_Kenndaten"), "", "Temperatur", DataViewRowState.CurrentRows)

        'Rotameter
        DataView_Screen = New DataView(Dataset_DRP.Tables("SCREEN"), "", "", DataViewRowState.CurrentRows)
        dataview_opt_Regler = New DataView(Dataset_DRP.Tables("OPt_Regler"), "", "", DataViewRowState.CurrentRows)
        Dataview_Meldungen = New DataView(Dataset_DRP.Tables("Meldungen"), "", "", DataViewRowState.CurrentRows)
        Dataview_Modelle = New DataView(Dataset_DRP.Tables("Modelle"), "", "", DataViewRowState.CurrentRows)
        Dataview_Grenzwerte = New DataView(Dataset_DRP.Tables("Grenzwerte"), "", "", DataViewRowState.CurrentRows)
        Dataview_Ausw_gas = New DataView(Dataset_DRP.Tables("Ausw_gas"), "", "", DataViewRowState.CurrentRows)
        Dataview_Ausw_fl = New DataView(Dataset_DRP.Tables("Ausw_fl"), "", "", DataViewRowState.CurrentRows)
        Dataview_MB_Messstoff = New DataView(Dataset_DRP.Tables("MB_Messstoff"), "", "", DataViewRowState.CurrentRows)
        Dataview_Nennweite = New DataView(Dataset_DRP.Tables("Nennweite"), "", "", DataViewRowState.CurrentRows)
        Dataview_Prozessanschluss = New DataView(Dataset_DRP.Tables("Prozessanschluss"), "", "", DataViewRowState.CurrentRows)
        Dataview_Anzeigeteil = New DataView(Dataset_DRP.Tables("Anzeigeteil"), "", "", DataViewRowState.CurrentRows)
        Dataview_Gehäuse = New DataView(Dataset_DRP.Tables("Gehäuse"), "", "", DataViewRowState.CurrentRows)
        Dataview_Geräteausf = New DataView(Dataset_DRP.Tables("Geräteausf"), "", "", DataViewRowState.CurrentRows)
        Dataview_HiAuS = New DataView(Dataset_DRP.Tables("HiAus"), "", "", DataViewRowState.CurrentRows)
        Dataview_Messr_typ = New DataView(Dataset_DRP.Tables("Messr_typ"), "", "", DataViewRowState.CurrentRows)
        Dataview_Werkstoff = New DataView(Dataset_DRP.Tables("Werkstoff"), "", "", DataViewRowState.CurrentRows)
        Dataview_Skalenbereich = New DataView(Dataset_DRP.Tables("Skalenbereich"), "", "", DataViewRowState.CurrentRows)
        ' Sprache_anbinden reads row 0, so the view starts on the current language.
        Dataview_Sprache = New DataView(Dataset_DRP.Tables("Sprache"), "IDS=" & Sprache.ToString, "", DataViewRowState.CurrentRows)

        'Fenberix
        If Fenberix_incl = True Then
            ' These views and the model count are built only when Fenberix_incl is True. Otherwise
            ' they keep any earlier value, and code using them has to check the same flag. The
            ' model view is sorted on ID, and Count covers every current model row.
            Dataview_FENBERIX_Modelle = New DataView(Dataset_DRP.Tables("FENBERIX_Modelle"), "", "ID", DataViewRowState.CurrentRows)
            Dataview_FENBERIX_Modelle_Werkstoff = New DataView(Dataset_DRP.Tables("FENBERIX_Modelle_Werkstoff"), "", "", DataViewRowState.CurrentRows)
            Dataview_FenbeRix_Meldungen = New DataView(Dataset_DRP.Tables("FENBERIX_Meldungen"), "", "", DataViewRowState.CurrentRows)
            Dataview_FENBERIX_Grenzwerte = New DataView(Dataset_DRP.Tables("FENBERIX_Grenzwerte"), "", "", DataViewRowState.CurrentRows)
            Dataview_Fenberix_Ströhmungsgeschw = New DataView(Dataset_DRP.Tables("FENBERIX_Strömunsgeschw"), "", "", DataViewRowState.CurrentRows)
            Dataview_Fenberix_Ströhmungsgeschw_temp = New DataView(Dataset_DRP.Tables("FENBERIX_Strömunsgeschw"), "", "", DataViewRowState.CurrentRows)
            Dataview_Fenberix_Genauigkeit = New DataView(Dataset_DRP.Tables("FENBERIX_Genauigkeit"), "", "", DataViewRowState.CurrentRows)
            Dataview_Fenberix_Genauigkeit_temp = New DataView(Dataset_DRP.Tables("FENBERIX_Genauigkeit"), "", "", DataViewRowState.CurrentRows)
            ' This view is built on EINH_Druck rather than on a FENBERIX table. It is filtered to
            ' rows whose Druckverl_Rmass column is true, so it lists a subset of the units that
            ' Dataview_Druck shows.
            Dataview_Fenberix_Druckverlust = New DataView(Dataset_DRP.Tables("EINH_Druck"), "Druckverl_Rmass= true", "", DataViewRowState.CurrentRows)
            ' The Fenberix model IDs run from 1; DRP_Fenberix holds IDs up to 11.
            GSMTAnz_RM_Modelle = Math.Min(Dataview_FENBERIX_Modelle.Count, 11)
        End If

    End Sub

    ''' <summary>
    ''' True when exactly one medium has this name in the current language. The medium's presets
    ''' are then taken, and Dataview_Medium_Temp stays filtered on it for Medium_Daten_auslesen_neu.
    ''' </summary>
    Public Function Medium_vorhanden(ByVal Bez As String) As Boolean
        ' Only Sprache values 0, 1 and 2 choose a name column. For any other value RowFilter is
        ' left as it was, so the count below tests the previous filter.
        Select Case Sprache
            Case 0
                ' Trimming and doubling single quotes keeps the name a valid filter literal. For
                ' example, Bez " a'b " becomes the filter Bezeichnung_D='a''b'.
                Dataview_Medium_Temp.RowFilter = "Bezeichnung_D='" + Bez.Trim.Replace("'", "''") + "'"
            Case 1
                Dataview_Medium_Temp.RowFilter = "Bezeichnung_E='" + Bez.Trim.Replace("'", "''") + "'"
            Case 2
                Dataview_Medium_Temp.RowFilter = "Bezeichnung_F='" + Bez.Trim.Replace("'", "''") + "'"
        End Select
        ' Zero matches and duplicate names both return False and leave the DRP_Eingabe presets
        ' untouched. The filter stays set in either case.
        If Dataview_Medium_Temp.Count = 1 Then
            DRP_Eingabe.Messstoff_Bezugszustand = Dataview_Medium_Temp.Item(0).Row.Item("Normzustand")
            DRP_Eingabe.Messstoff_Vorgabe_Temp = Dataview_Medium_Temp.Item(0).Row.Item("vorwahl_grd_C")
            DRP_Eingabe.Medium_Krit_Temp = Dataview_Medium_Temp.Item(0).Row.Item("krit_temp")
            DRP_Eingabe.Messstoff_Vorgabe_Druck = Dataview_Medium_Temp.Item(0).Row.Item("vorwahl_bar")
            ' Messstoff_Gas is read here, so it must already describe this medium before the call.
            ' And evaluates both operands. For a gas with Fenberix_Auswahl set, a preset pressure
            ' below 1.5 is raised, so 1.013 becomes 1.5 while 2.0 stays.
            If Fenberix_Auswahl And DRP_Eingabe.Messstoff_Gas = True Then
                If DRP_Eingabe.Messstoff_Vorgabe_Druck < 1.5 Then
                    DRP_Eingabe.Messstoff_Vorgabe_Druck = 1.5
                End If
            End If
            Return True
        End If
        Return False
    End Function

End Module
