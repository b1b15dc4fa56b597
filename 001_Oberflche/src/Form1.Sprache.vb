' Loads the form's language-dependent captions and the data-sheet heading strings from the first
' row of the language view Dataview_Sprache. Sprache_aktualisieren copies the current texts once
' into controls and into the DRP_Eingabe fields, so it must be run again after that row changes.
' Sprache_anbinden adds data bindings that keep many labels and buttons following the view's
' current row, and stores four display strings as plain values. Both methods index row 0, so the
' view must contain at least one row before either is called.
Imports DBDrucker_API
Imports DBDrucker_API.Form
Imports DRP_Diagram
Imports SDS
Imports SDS.VAR
Imports SDS.FORM1
Imports Buchstabe = Microsoft.VisualBasic.Strings

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Sprache"

    ''' <summary>
    ''' Reads every string from Dataview_Sprache(0).Row, the underlying DataRow of the view's first
    ''' row after its sort and filter. An empty view makes the index call throw, and a DBNull cell
    ''' makes CStr throw InvalidCastException. Trimmed and untrimmed reads are mixed, so untrimmed
    ''' values keep any surrounding spaces stored in the table.
    ''' </summary>
    Public Sub Sprache_aktualisieren()
        ' The mass-flow controls and the RM heading are updated only when Fenberix_incl is set.
        ' Otherwise they keep whatever text they had before.
        If Fenberix_incl Then
            TAB_RM1.Text = Trim(CStr(Dataview_Sprache(0).Row("RM_TAB_Einheiten")))
            Tab_RM2.Text = Trim(CStr(Dataview_Sprache(0).Row("RM_TAB_Datenblatt")))
            Tab_RM3.Text = Trim(CStr(Dataview_Sprache(0).Row("RM_TAB_Graphik")))
            Tab_RM4.Text = Trim(CStr(Dataview_Sprache(0).Row("RM_TAB_Druck")))
            Label3.Text = Trim(CStr(Dataview_Sprache(0).Row("RM_Modell")))
            Label4.Text = Trim(CStr(Dataview_Sprache(0).Row("RM_Durchfluss")))
            Label5.Text = Trim(CStr(Dataview_Sprache(0).Row("RM_Druckverlust")))
            Label7.Text = Trim(CStr(Dataview_Sprache(0).Row("RM_Geschwindigkeit")))
            Label8.Text = Trim(CStr(Dataview_Sprache(0).Row("RM_Reynoldszahl")))

            ' Label2 and Label3 both show the RM_Modell text, one for each of two tab pages.
            Label2.Text = Trim(CStr(Dataview_Sprache(0).Row("RM_Modell")))
            Label26.Text = Trim(CStr(Dataview_Sprache(0).Row("DBL_DF_Medium")))
            Label25.Text = Trim(CStr(Dataview_Sprache(0).Row("DBL_Druck")))
            Label18.Text = Trim(CStr(Dataview_Sprache(0).Row("DBL_Temperatur")))
            Label24.Text = Trim(CStr(Dataview_Sprache(0).Row("DBL_Viskosität")))
            Label23.Text = Trim(CStr(Dataview_Sprache(0).Row("DBL_Dichte")))

            L_suchname.Text = Trim(CStr(Dataview_Sprache(0).Row("DBL_Dateiname")))

            ' The UE_ captions reuse the same RM_ keys as Label4 to Label8, so one table cell
            ' feeds two controls.
            UE_1.Text = Trim(CStr(Dataview_Sprache(0).Row("RM_Durchfluss")))
            UE_3.Text = Trim(CStr(Dataview_Sprache(0).Row("RM_Druckverlust")))
            UE_5.Text = Trim(CStr(Dataview_Sprache(0).Row("RM_Geschwindigkeit")))
            UE_6.Text = Trim(CStr(Dataview_Sprache(0).Row("RM_Reynoldszahl")))

            DR_L1.Text = Trim(CStr(Dataview_Sprache(0).Row("DBL_Kunde")))
            DR_L2.Text = Trim(CStr(Dataview_Sprache(0).Row("DBL_TAG")))
            DR_L3.Text = Trim(CStr(Dataview_Sprache(0).Row("DBL_Bemerkung")))
            DR2_Print.Text = Trim(CStr(Dataview_Sprache(0).Row("RM_BT_Druck")))
            DR_2_vor.Text = Trim(CStr(Dataview_Sprache(0).Row("RM_BT_Vorschau")))
            DR2_Excel.Text = Trim(CStr(Dataview_Sprache(0).Row("RM_BT_PrgSheet")))
            DR2_Merker.Text = Trim(CStr(Dataview_Sprache(0).Row("RM_BT_Merker")))

            ' Set only when the flag is on and stored untrimmed, unlike the other RM_ texts in
            ' this block.
            DRP_Eingabe.DBL_Überschrift_RM = CStr(Dataview_Sprache(0).Row("RM_DBL_Überschrift"))
        End If
        ' Stored in a variable rather than a control, so the new heading takes effect only where
        ' that variable is read later.
        Text_Ueberschrift_Fehlermeldung = Trim(CStr(Dataview_Sprache(0).Row("t_Fehlermeldung")))

        info3.Text = Trim(CStr(Dataview_Sprache(0).Row("U_Löschen")))
        info4.Text = Trim(CStr(Dataview_Sprache(0).Row("U_Laden")))
        ' info4 and _Laden share the U_Laden text.
        _Laden.Text = Trim(CStr(Dataview_Sprache(0).Row("U_Laden")))
        B_ende.Text = Trim(CStr(Dataview_Sprache(0).Row("B_ende_Laden")))
        B_Uebernehmen.Text = Trim(CStr(Dataview_Sprache(0).Row("B_DB_aktuell")))

        BT_SAP.Text = Trim(CStr(Dataview_Sprache(0).Row("B_sap")))
        BT_save.Text = Trim(CStr(Dataview_Sprache(0).Row("B_save")))
        ' BT_save and BT_save2 share the B_save text.
        BT_save2.Text = Trim(CStr(Dataview_Sprache(0).Row("B_save")))
        BT_Load.Text = Trim(CStr(Dataview_Sprache(0).Row("B_load")))
        BT_Delete.Text = Trim(CStr(Dataview_Sprache(0).Row("B_delete")))

        TabPage1.Text = Trim(CStr(Dataview_Sprache(0).Row("TAB_GAS")))
        TabPage2.Text = Trim(CStr(Dataview_Sprache(0).Row("TAB_Fl")))

        ' The four tab captions are copied without Trim, unlike the tab pages above.
        TAB1.Text = CStr(Dataview_Sprache(0).Row("TAB_Auswahl"))
        Tab2.Text = CStr(Dataview_Sprache(0).Row("TAB_gerät"))
        Tab3.Text = CStr(Dataview_Sprache(0).Row("TAB_Modelcode"))
        Tab4.Text = CStr(Dataview_Sprache(0).Row("TAB_Drucker"))

        DRP_Eingabe.DBL_Überschrift = CStr(Dataview_Sprache(0).Row("DBL_Überschrift"))
        DRP_Eingabe.DBL_Programmversion = CStr(Dataview_Sprache(0).Row("DBL_Programmversion"))
        DRP_Eingabe.DBL_Datum = CStr(Dataview_Sprache(0).Row("DBL_Datum"))
        DRP_Eingabe.DBL_Bearbeiter = CStr(Dataview_Sprache(0).Row("DBL_Bearbeiter"))
        ' Copies the field just assigned, so the label and DRP_Eingabe.DBL_Bearbeiter hold the
        ' identical untrimmed string.
        L_DBL_Bearbeiter.Text = DRP_Eingabe.DBL_Bearbeiter
        DRP_Eingabe.DBL_Datenblatt = CStr(Dataview_Sprache(0).Row("DBL_Datenblatt"))
        L_DBL_Datenblatt.Text = CStr(Dataview_Sprache(0).Row("DBL_Datenblatt"))
        DRP_Eingabe.DBL_Pos = CStr(Dataview_Sprache(0).Row("DBL_Pos"))
        L_DBL_Pos.Text = CStr(Dataview_Sprache(0).Row("DBL_Pos"))
        DRP_Eingabe.DBL_Stück = CStr(Dataview_Sprache(0).Row("DBL_Stück"))
        L_DBL_stück.Text = CStr(Dataview_Sprache(0).Row("DBL_Stück"))
        ' The model heading depends on the flag. When it is set, the trimmed RM_Modell text is
        ' used. Otherwise the untrimmed DBL_Modell text is used. Both branches assign it, so no
        ' earlier value survives.
        If Fenberix_incl Then
            DRP_Eingabe.DBL_Modell = Trim(CStr(Dataview_Sprache(0).Row("RM_Modell")))
        Else
            DRP_Eingabe.DBL_Modell = CStr(Dataview_Sprache(0).Row("DBL_Modell"))
        End If
        DRP_Eingabe.DBL_DF_Medium = CStr(Dataview_Sprache(0).Row("DBL_DF_Medium"))
        DRP_Eingabe.DBL_Temperatur = CStr(Dataview_Sprache(0).Row("DBL_Temperatur"))
        DRP_Eingabe.DBL_Viskosität = CStr(Dataview_Sprache(0).Row("DBL_Viskosität"))
        DRP_Eingabe.DBL_Druck = CStr(Dataview_Sprache(0).Row("DBL_Druck"))
        DRP_Eingabe.DBL_Dichte = CStr(Dataview_Sprache(0).Row("DBL_Dichte"))
        DRP_Eingabe.DBL_Dichte_iN = CStr(Dataview_Sprache(0).Row("DBL_Dichte_iN"))
        DRP_Eingabe.DBL_MB_anfang = CStr(Dataview_Sprache(0).Row("DBL_MB_anfang"))
        DRP_Eingabe.DBL_MB_ende = CStr(Dataview_Sprache(0).Row("DBL_MB_ende"))
        DRP_Eingabe.DBL_MB_SKT = CStr(Dataview_Sprache(0).Row("DBL_MB_SKT"))

        DRP_Eingabe.DBL_Druckverlust = CStr(Dataview_Sprache(0).Row("DBL_Druckverlust"))
        DRP_Eingabe.DBL_Max_Druck = CStr(Dataview_Sprache(0).Row("DBL_Max_Druck"))

        DRP_Eingabe.DBL_Optionen = CStr(Dataview_Sprache(0).Row("DBL_Optionen"))
        ' The L_DBL_ labels assigned in this method are also bound in Sprache_anbinden to the same
        ' columns, so both sources give the same text while row 0 is current.
        L_DBL_Optionen.Text = CStr(Dataview_Sprache(0).Row("DBL_Optionen"))

        DRP_Eingabe.DBL_OPT_BG = CStr(Dataview_Sprache(0).Row("DBL_OPT_BG"))
        L_DBL_OPT_BG.Text = CStr(Dataview_Sprache(0).Row("DBL_OPT_BG"))

        DRP_Eingabe.DBL_OPT_B0B1 = CStr(Dataview_Sprache(0).Row("DBL_OPT_B0B1"))
        L_DBL_opt_B0B1.Text = CStr(Dataview_Sprache(0).Row("DBL_OPT_B0B1"))

        DRP_Eingabe.DBL_Sonder = CStr(Dataview_Sprache(0).Row("DBL_Sonder"))

        DRP_Eingabe.DBL_Z_Nummer = CStr(Dataview_Sprache(0).Row("DBL_Z_Nummer"))
        L_DBL_Z_Nummer.Text = CStr(Dataview_Sprache(0).Row("DBL_Z_Nummer"))

        DRP_Eingabe.DBL_Bemerkung = CStr(Dataview_Sprache(0).Row("DBL_Bemerkung"))
        L_DBL_Bemerkung.Text = CStr(Dataview_Sprache(0).Row("DBL_Bemerkung"))

        DRP_Eingabe.DBL_20mA = CStr(Dataview_Sprache(0).Row("DBL_20mA"))
        L_DBL_20mA.Text = CStr(Dataview_Sprache(0).Row("DBL_20mA"))

        DRP_Eingabe.DBL_Kunde = CStr(Dataview_Sprache(0).Row("DBL_kunde"))
        DRP_Eingabe.DBL_tag = CStr(Dataview_Sprache(0).Row("DBL_tag"))
        DRP_Eingabe.DBL_Bezugszustand_DF = CStr(Dataview_Sprache(0).Row("DBL_Bezugszustand_DF"))
    End Sub

    ''' <summary>
    ''' Each binding links a control's Text to a column of the view's current row through the form's
    ''' BindingContext. Bound texts refresh when that row's values change or the position moves.
    ''' WinForms throws ArgumentException when a second binding is added for the same control
    ''' property, so this method can run only once per set of controls.
    ''' </summary>
    Public Sub Sprache_anbinden()
        ' Nine bindings for the L_1 to L_9 captions are written on one line separated by colons.
        ' L_7 uses T_In and L_8 uses T_Bezug.
        L_1.DataBindings.Add("Text", Dataview_Sprache, "T_Messtoff") : L_2.DataBindings.Add("Text", Dataview_Sprache, "T_Formel") : L_3.DataBindings.Add("Text", Dataview_Sprache, "T_Temperatur") : L_4.DataBindings.Add("Text", Dataview_Sprache, "T_Druck") : L_5.DataBindings.Add("Text", Dataview_Sprache, "T_Viskosität") : L_6.DataBindings.Add("Text", Dataview_Sprache, "T_Dichte") : L_7.DataBindings.Add("Text", Dataview_Sprache, "T_In") : L_8.DataBindings.Add("Text", Dataview_Sprache, "T_Bezug") : L_9.DataBindings.Add("Text", Dataview_Sprache, "T_Qmax")

        ' The gas tab labels reuse the same columns as the L_ labels. LB_Dichte_gas_IN takes
        ' T_norm and LB_Dichte_gas_rel takes T_In.
        LB_Messstoff_gas.DataBindings.Add("Text", Dataview_Sprache, "T_Messtoff")
        LB_Formel_Gas.DataBindings.Add("Text", Dataview_Sprache, "T_Formel")
        LB_Druck_Gas.DataBindings.Add("Text", Dataview_Sprache, "T_Druck")
        LB_Viskositaet_Gas.DataBindings.Add("Text", Dataview_Sprache, "T_Viskosität")
        LB_Dichte_gas.DataBindings.Add("Text", Dataview_Sprache, "T_Dichte")
        LB_Dichte_gas_IN.DataBindings.Add("Text", Dataview_Sprache, "T_norm")
        LB_Dichte_gas_rel.DataBindings.Add("Text", Dataview_Sprache, "T_In")
        LB_Bezug_gas.DataBindings.Add("Text", Dataview_Sprache, "T_Bezug")
        LB_Qmax_gas.DataBindings.Add("Text", Dataview_Sprache, "T_Qmax")
        LB_Temp_gas.DataBindings.Add("Text", Dataview_Sprache, "T_Temperatur")

        ' The liquid tab repeats the gas captions, except for the two extra density labels.
        LB_Messtoff_fl.DataBindings.Add("Text", Dataview_Sprache, "T_Messtoff")
        LB_Formel_FL.DataBindings.Add("Text", Dataview_Sprache, "T_Formel")
        LB_Druck_fl.DataBindings.Add("Text", Dataview_Sprache, "T_Druck")
        LB_Viskosität_fl.DataBindings.Add("Text", Dataview_Sprache, "T_Viskosität")
        LB_Dichte_fl.DataBindings.Add("Text", Dataview_Sprache, "T_Dichte")
        LB_Bezug_fl.DataBindings.Add("Text", Dataview_Sprache, "T_Bezug")
        LB_Qmax_fl.DataBindings.Add("Text", Dataview_Sprache, "T_Qmax")
        LB_Temperatur_FL.DataBindings.Add("Text", Dataview_Sprache, "T_Temperatur")

        ' Both check buttons bind to the one B_Werteprüfen column.
        Prüfbutton_gas.DataBindings.Add("Text", Dataview_Sprache, "B_Werteprüfen")
        prüfbutton_fl.DataBindings.Add("Text", Dataview_Sprache, "B_Werteprüfen")
        BT_Berechnen.DataBindings.Add("Text", Dataview_Sprache, "B_Berechnen")
        LB_Messrohrtyp.DataBindings.Add("Text", Dataview_Sprache, "T_messrohrtyp")
        ' Binding works the same way for check boxes as for labels, because only the Text property
        ' is bound.
        CB_Grenzwert.DataBindings.Add("Text", Dataview_Sprache, "T_grenzwert")
        LB_SWKWerkstoff.DataBindings.Add("Text", Dataview_Sprache, "T_SWK_Werkstoff")

        Auswahl_alle.DataBindings.Add("Text", Dataview_Sprache, "B_alle_Geräte")

        ' Group captions for the model-code selection are bound one column each.
        BT_Modell_Code.DataBindings.Add("Text", Dataview_Sprache, "B_Modell_Code_erstellen")
        AWL_Nennweite.DataBindings.Add("Text", Dataview_Sprache, "T_Nennweite")
        AWL_Prozessanschluss.DataBindings.Add("Text", Dataview_Sprache, "T_Prozessanschluss")
        AWL_Anzeigeteil.DataBindings.Add("Text", Dataview_Sprache, "T_Anzeigeteil")
        AWL_Gehäuse.DataBindings.Add("Text", Dataview_Sprache, "T_Gehäuse")
        AWL_HiAus.DataBindings.Add("Text", Dataview_Sprache, "T_Hilfsenergie")
        AWL_Anschluss.DataBindings.Add("Text", Dataview_Sprache, "T_Anschluss")
        AWL_Armatur.DataBindings.Add("Text", Dataview_Sprache, "T_Armatur")
        AWL_Skalenausf.DataBindings.Add("Text", Dataview_Sprache, "T_skalenausführung")
        AWL_Geräteausf.DataBindings.Add("Text", Dataview_Sprache, "T_Geräteausführung")

        L_Modellcode.DataBindings.Add("Text", Dataview_Sprache, "T_ModellCode")
        L_Gerätedaten.DataBindings.Add("Text", Dataview_Sprache, "T_gerätedaten")

        B_Merker.DataBindings.Add("Text", Dataview_Sprache, "B_Merker")
        B_Weiter.DataBindings.Add("Text", Dataview_Sprache, "B_Weiter")

        ' These bindings overwrite the text that Sprache_aktualisieren assigns whenever the
        ' binding pushes a value from the current row.
        L_DBL_Bearbeiter.DataBindings.Add("Text", Dataview_Sprache, "DBL_Bearbeiter")
        L_DBL_stück.DataBindings.Add("Text", Dataview_Sprache, "DBL_Stück")
        L_DBL_Pos.DataBindings.Add("Text", Dataview_Sprache, "DBL_Pos")
        L_DBL_Datenblatt.DataBindings.Add("Text", Dataview_Sprache, "DBL_Datenblatt")
        L_DBL_Optionen.DataBindings.Add("Text", Dataview_Sprache, "DBL_Optionen")
        L_DBL_OPT_BG.DataBindings.Add("Text", Dataview_Sprache, "DBL_OPT_BG")
        L_DBL_opt_B0B1.DataBindings.Add("Text", Dataview_Sprache, "DBL_OPT_B0B1")
        L_DBL_Z_Nummer.DataBindings.Add("Text", Dataview_Sprache, "DBL_Z_Nummer")
        L_DBL_Bemerkung.DataBindings.Add("Text", Dataview_Sprache, "DBL_Bemerkung")

        ' The print buttons use the lower-case keys B_vorschau, B_einrichten and B_druck. The
        ' column lookup resolves them like the keys above.
        BT_Preview.DataBindings.Add("Text", Dataview_Sprache, "B_vorschau")
        BT_Seite.DataBindings.Add("Text", Dataview_Sprache, "B_einrichten")
        BT_Druck.DataBindings.Add("Text", Dataview_Sprache, "B_druck")
        B_Merker_ModelCode.DataBindings.Add("Text", Dataview_Sprache, "B_Merker_modelCode")

        CB_Regler.DataBindings.Add("Text", Dataview_Sprache, "T_Regler")
        T_Zustand.DataBindings.Add("Text", Dataview_Sprache, "T_Bezugs_Bed")

        ' The four Gerätedaten_ strings are copied once from row 0 rather than bound. A later
        ' language change leaves them unchanged, and rerunning this method to refresh them would
        ' fail on the duplicate bindings above.
        Gerätedaten_Q = CStr(Dataview_Sprache(0).Row("T_Anzeige_Q"))
        Gerätedaten_dQ = CStr(Dataview_Sprache(0).Row("T_Anzeige_dQ"))
        Gerätedaten_dp = CStr(Dataview_Sprache(0).Row("T_Anzeige_dp"))
        Gerätedaten_pmax = CStr(Dataview_Sprache(0).Row("T_Anzeige_pmax"))
    End Sub

#End Region

End Class
