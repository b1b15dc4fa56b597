' Copies the current entries from DRP_Eingabe and results from DRP_Berechnung into row 0 of
' Dataview_XML_Eingabe, in one of two column layouts. xml_löschen resets a fixed set of columns to
' defaults. Both fill methods call it first, then write the file header and shared inputs, then a
' branch chosen by whether Modell equals "FENBERIX", and finally call XML_einfügen_Durep_K. Every
' access goes through Item(0), so the view must already hold at least one row or each method
' throws before writing anything. The module keeps no state of its own: the row itself carries
' values from one call to the next.
Imports System.Windows.Forms

Partial Module Datenbanken


#Region "Datenbank Abfragen"
    ''' <summary>
    ''' Resets the newer layout's columns and writes the file header. Text columns get "", numeric
    ''' IDs get 0 and flags get False. Columns it does not list keep whatever the last fill wrote,
    ''' including Date, LongDate, Fluid_gas, Temperature and all RM_ and RMass_ columns. A column
    ''' name that does not exist in the table makes the indexer throw, so every name here must match
    ''' the schema exactly.
    ''' </summary>
    Public Sub xml_löschen()
        'File-----------------------------------
        Dataview_XML_Eingabe.Item(0).Row.Item("Language") = Sprache
        ' The four version parts are joined with "/", so parts 3, 1, 2 and 5 give "3/1/2/5". The
        ' same expression appears in both fill methods, and the three copies must stay in step.
        Dataview_XML_Eingabe.Item(0).Row.Item("DB_Version") = DB_Version & "/" & DB_Version2 & "/" & DB_Version3 & "/" & DB_version5
        Dataview_XML_Eingabe.Item(0).Row.Item("Prog_Version") = "Vers. 3.7"
        'Eingabe Daten --------------------------------------------------
        Dataview_XML_Eingabe.Item(0).Row.Item("Model") = ""
        ' Model_no is cleared here and written by xml_einfügen. xml_einfügen_alt writes a column
        ' named Model_nr instead, which this reset leaves untouched.
        Dataview_XML_Eingabe.Item(0).Row.Item("Model_no") = 0
        Dataview_XML_Eingabe.Item(0).Row.Item("Model_ImageIndex") = 0
        Dataview_XML_Eingabe.Item(0).Row.Item("Fluid_TXT") = ""
        Dataview_XML_Eingabe.Item(0).Row.Item("Fluid_Formula") = ""
        Dataview_XML_Eingabe.Item(0).Row.Item("Unit_Reference_Conditions") = ""
        Dataview_XML_Eingabe.Item(0).Row.Item("Unit_Reference_Conditions_ID") = 0
        ' Unlike the other text columns, these two are reset to a single space rather than an
        ' empty string. Code that tests the column for "" will therefore not see it as empty after
        ' a reset.
        Dataview_XML_Eingabe.Item(0).Row.Item("pressure_drop") = " "
        Dataview_XML_Eingabe.Item(0).Row.Item("Max_pressure") = " "
        Dataview_XML_Eingabe.Item(0).Row.Item("Cone_Type") = ""
        ' Limit_Switch and the controller flag are Boolean columns, so they are reset to False,
        ' not to "".
        Dataview_XML_Eingabe.Item(0).Row.Item("Limit_Switch") = False
        Dataview_XML_Eingabe.Item(0).Row.Item("SWK_material") = ""
        Dataview_XML_Eingabe.Item(0).Row.Item("Selection_Device") = ""
        ' The column name contains a space after the underscore. The fill methods must use exactly
        ' the same spelling, or the indexer throws.
        Dataview_XML_Eingabe.Item(0).Row.Item("Selection_with_ Controller") = False
        Dataview_XML_Eingabe.Item(0).Row.Item("Selection_Controller") = ""
        Dataview_XML_Eingabe.Item(0).Row.Item("Selection_Nominal_Width") = ""
        Dataview_XML_Eingabe.Item(0).Row.Item("Selection_Connection_Size") = ""
        Dataview_XML_Eingabe.Item(0).Row.Item("Selection_model_version") = ""
        Dataview_XML_Eingabe.Item(0).Row.Item("Selection_Indicator") = ""
        Dataview_XML_Eingabe.Item(0).Row.Item("Selection_Housing") = ""
        Dataview_XML_Eingabe.Item(0).Row.Item("Selection_Power") = ""
        Dataview_XML_Eingabe.Item(0).Row.Item("Selection_Connection") = ""
        Dataview_XML_Eingabe.Item(0).Row.Item("Selection_Fitting") = ""
        Dataview_XML_Eingabe.Item(0).Row.Item("Selection_Scale_Style") = ""
        Dataview_XML_Eingabe.Item(0).Row.Item("Editor") = ""
        Dataview_XML_Eingabe.Item(0).Row.Item("Datasheet") = ""
        Dataview_XML_Eingabe.Item(0).Row.Item("Pos") = ""
        Dataview_XML_Eingabe.Item(0).Row.Item("Amount") = ""
        ' T20ma is numeric and T20ma_Unit is text. xml_einfügen relies on this reset when the 20
        ' mA input is hidden.
        Dataview_XML_Eingabe.Item(0).Row.Item("T20ma") = 0
        Dataview_XML_Eingabe.Item(0).Row.Item("T20ma_Unit") = ""
        Dataview_XML_Eingabe.Item(0).Row.Item("MSCODE") = ""
        Dataview_XML_Eingabe.Item(0).Row.Item("Options") = ""
        Dataview_XML_Eingabe.Item(0).Row.Item("Options_TxT_BG") = ""
        Dataview_XML_Eingabe.Item(0).Row.Item("Options_TXT_B") = ""
        Dataview_XML_Eingabe.Item(0).Row.Item("Z-Number") = ""
        Dataview_XML_Eingabe.Item(0).Row.Item("Remarks") = ""
    End Sub

    ''' <summary>
    ''' Fills the older layout, which splits into RM_ columns for models other than FENBERIX and
    ''' RMass_ columns for FENBERIX. Both layouts share this one row.
    ''' </summary>
    Public Sub xml_einfügen_alt()
        ' Clears the newer layout's columns first, even though this method then fills the older
        ' RM_ and RMass_ columns. As a result, after this call the newer columns hold only the
        ' cleared defaults plus Model, Model_ImageIndex, the fluid text and formula, and the
        ' reference-condition columns written below.
        xml_löschen()

        'File-----------------------------------
        Dataview_XML_Eingabe.Item(0).Row.Item("Language") = Sprache
        Dataview_XML_Eingabe.Item(0).Row.Item("DB_Version") = DB_Version & "/" & DB_Version2 & "/" & DB_Version3 & "/" & DB_version5
        Dataview_XML_Eingabe.Item(0).Row.Item("Prog_Version") = "Vers. 3.7"

        'Eingabe Daten --------------------------------------------------
        Dataview_XML_Eingabe.Item(0).Row.Item("Date") = Now()
        ' Model is also the value tested below to choose between the RM_ and the RMass_ branch, so
        ' it has to be set before that test matters to anyone reading the row.
        Dataview_XML_Eingabe.Item(0).Row.Item("Model") = DRP_Eingabe.Modell
        Dataview_XML_Eingabe.Item(0).Row.Item("Model_nr") = DRP_Eingabe.Modell_Nr
        Dataview_XML_Eingabe.Item(0).Row.Item("Model_ImageIndex") = DRP_Eingabe.Modell_Image_index

        ' These physical inputs (fluid state, temperature, pressure, density, viscosity, Qmax,
        ' each with unit text and ID) exist only in the older layout. xml_einfügen never writes
        ' them, and xml_löschen never clears them.
        Dataview_XML_Eingabe.Item(0).Row.Item("Fluid_gas") = DRP_Eingabe.Messstoff_Gas
        Dataview_XML_Eingabe.Item(0).Row.Item("Fluid_TXT") = DRP_Eingabe.Messstoff_TXT
        Dataview_XML_Eingabe.Item(0).Row.Item("Fluid_Formula") = DRP_Eingabe.Messstoff_Fomel
        Dataview_XML_Eingabe.Item(0).Row.Item("Temperature") = DRP_Eingabe.Temperatur
        Dataview_XML_Eingabe.Item(0).Row.Item("Temperature_Unit") = DRP_Eingabe.Temperatur_Einheit
        Dataview_XML_Eingabe.Item(0).Row.Item("Temperature_Unit_ID") = DRP_Eingabe.Temperatur_ID
        Dataview_XML_Eingabe.Item(0).Row.Item("Pressure") = DRP_Eingabe.Druck
        Dataview_XML_Eingabe.Item(0).Row.Item("Pressure_Unit") = DRP_Eingabe.Druck_Einheit
        Dataview_XML_Eingabe.Item(0).Row.Item("Pressure_Unit_ID") = DRP_Eingabe.Druck_Einheit_id
        Dataview_XML_Eingabe.Item(0).Row.Item("Pressure_ref") = DRP_Eingabe.Druck_ÜD
        Dataview_XML_Eingabe.Item(0).Row.Item("Pressure_ref_ID") = DRP_Eingabe.Druck_ÜD_ID
        Dataview_XML_Eingabe.Item(0).Row.Item("Density") = DRP_Eingabe.Dichte
        Dataview_XML_Eingabe.Item(0).Row.Item("Density_Unit") = DRP_Eingabe.Dichte_Einheit
        Dataview_XML_Eingabe.Item(0).Row.Item("Density_Unit_ID") = DRP_Eingabe.Dichte_Einheit_ID
        Dataview_XML_Eingabe.Item(0).Row.Item("Density_ref") = DRP_Eingabe.Dichte_IN
        Dataview_XML_Eingabe.Item(0).Row.Item("Viscosity") = DRP_Eingabe.Viskosität
        Dataview_XML_Eingabe.Item(0).Row.Item("Viscosity_Unit") = DRP_Eingabe.Viskosität_Einheit
        Dataview_XML_Eingabe.Item(0).Row.Item("Viscosity_Unit_ID") = DRP_Eingabe.Viskosität_Einheit_ID
        ' Prefixing "" & turns a Nothing string into "" before it is stored. Assignments without
        ' the prefix, such as the fluid text above, pass the value through unchanged.
        Dataview_XML_Eingabe.Item(0).Row.Item("Unit_Reference_Conditions") = "" & DRP_Eingabe.Bezugsgrösse_TXT
        Dataview_XML_Eingabe.Item(0).Row.Item("Unit_Reference_Conditions_ID") = DRP_Eingabe.Bezugs_nr
        Dataview_XML_Eingabe.Item(0).Row.Item("Qmax") = DRP_Eingabe.Qmax
        Dataview_XML_Eingabe.Item(0).Row.Item("Qmax_Unit") = DRP_Eingabe.qmax_Einheit
        Dataview_XML_Eingabe.Item(0).Row.Item("Qmax_Unit_ID") = DRP_Eingabe.qmax_Einheit_Nr

        'Ausgabe Fenberix Klassik
        If DRP_Eingabe.Modell <> "FENBERIX" Then

            ' The comparison is an exact string match, which is case-sensitive under the default
            ' Option Compare Binary, so any other spelling of the model falls into this branch.
            ' RM_MSCODE is the model code with the option string appended; the options alone go to
            ' RM_Options further down.
            Dataview_XML_Eingabe.Item(0).Row.Item("RM_MSCODE") = DRP_Eingabe.Modell_code & DRP_Eingabe.DBE_Optionen 'modellcode inbegriffen
            ' These three calculation results are stored without the "" & prefix, so the columns
            ' receive the values in their original type rather than as text.
            Dataview_XML_Eingabe.Item(0).Row.Item("RM_DF_min") = DRP_Berechnung.SKAW
            Dataview_XML_Eingabe.Item(0).Row.Item("RM_DF_max") = DRP_Berechnung.SKEW
            Dataview_XML_Eingabe.Item(0).Row.Item("RM_DF_Step") = DRP_Berechnung.Teiler
            ' The pressure drop is formatted with the current culture and suffixed with " mbar",
            ' so 12.5 becomes "12.5 mbar", or "12,5 mbar" under a comma-decimal culture.
            Dataview_XML_Eingabe.Item(0).Row.Item("RM_pressure_drop") = "" & DRP_Berechnung.Druckverlust.ToString & " mbar"
            Dataview_XML_Eingabe.Item(0).Row.Item("RM_Max_pressure") = "" & DRP_Eingabe.Anzeige_Maxdruck_eff
            Dataview_XML_Eingabe.Item(0).Row.Item("RM_Cone_Type") = "" & DRP_Eingabe.Auswahl_Rohr_TXT
            ' The limit-switch and controller selections are Booleans and are assigned directly,
            ' matching the Boolean type that xml_löschen gives the corresponding newer-layout
            ' columns.
            Dataview_XML_Eingabe.Item(0).Row.Item("RM_Limit_Switch") = DRP_Eingabe.Auswahl_Grenzwert
            Dataview_XML_Eingabe.Item(0).Row.Item("RM_SWK_material") = "" & DRP_Eingabe.Auswahl_SWK_Werkstoff_Text
            Dataview_XML_Eingabe.Item(0).Row.Item("RM_Selection_Device") = "" & DRP_Eingabe.Auswahl_Anzeigestring
            Dataview_XML_Eingabe.Item(0).Row.Item("RM_Selection_with_ Controller") = DRP_Eingabe.Auswahl_Geräteausf_Mit_Regler
            Dataview_XML_Eingabe.Item(0).Row.Item("RM_Selection_Controller") = "" & DRP_Eingabe.Auswahl_Opt_Regler_Bezeichnungung
            Dataview_XML_Eingabe.Item(0).Row.Item("RM_Selection_Nominal_Width") = "" & DRP_Eingabe.Auswahl_Nennweite_TXT
            Dataview_XML_Eingabe.Item(0).Row.Item("RM_Selection_Connection_Size") = "" & DRP_Eingabe.Auswahl_Prozessanschluss_txt
            Dataview_XML_Eingabe.Item(0).Row.Item("RM_Selection_model_version") = "" & DRP_Eingabe.Auswahl_Geräteausf_txt
            Dataview_XML_Eingabe.Item(0).Row.Item("RM_Selection_Indicator") = "" & DRP_Eingabe.Auswahl_Anzeigeteil_TXT
            Dataview_XML_Eingabe.Item(0).Row.Item("RM_Selection_Housing") = "" & DRP_Eingabe.Auswahl_Gehäuse_txt
            Dataview_XML_Eingabe.Item(0).Row.Item("RM_Selection_Power") = "" & DRP_Eingabe.Auswahl_HIAUS_txt
            Dataview_XML_Eingabe.Item(0).Row.Item("RM_Selection_Connection") = "" & DRP_Eingabe.Auswahl_Anschluss_txt
            Dataview_XML_Eingabe.Item(0).Row.Item("RM_Selection_Fitting") = "" & DRP_Eingabe.Auswahl_Armatur_txt
            Dataview_XML_Eingabe.Item(0).Row.Item("RM_Selection_Scale_Style") = "" & DRP_Eingabe.Auswahl_Skalenausf_txt
            ' The Z-number is stored three ways: the fixed prefix "811" alone, the entered number
            ' alone in RM_Z-Number2, and the combined form in RM_Z-Number. An entered "42"
            ' therefore gives "811", "42" and "811 - 42".
            Dataview_XML_Eingabe.Item(0).Row.Item("RM_Z-Number1") = "811"
            Dataview_XML_Eingabe.Item(0).Row.Item("RM_Z-Number2") = "" & DRP_Eingabe.DBE_Z_Nummer
            Dataview_XML_Eingabe.Item(0).Row.Item("RM_Editor") = "" & DRP_Eingabe.DBE_Bearbeiter
            Dataview_XML_Eingabe.Item(0).Row.Item("RM_Datasheet") = "" & DRP_Eingabe.DBE_Datenblatt
            Dataview_XML_Eingabe.Item(0).Row.Item("RM_Pos") = "" & DRP_Eingabe.DBE_Pos
            Dataview_XML_Eingabe.Item(0).Row.Item("RM_Amount") = "" & DRP_Eingabe.DBE_Stück

            ' The 20 mA values are written only when that input is visible. Otherwise the RM_20ma
            ' columns are set to 0 and an empty unit here, because xml_löschen does not clear them.
            If DRP_Eingabe.DBE_20mA_visible = True Then
                Dataview_XML_Eingabe.Item(0).Row.Item("RM_20ma") = DRP_Eingabe.DBE_20mA
                Dataview_XML_Eingabe.Item(0).Row.Item("RM_20ma_Unit") = "" & DRP_Eingabe.DBE_20mA_Einheit
            Else
                Dataview_XML_Eingabe.Item(0).Row.Item("RM_20ma") = 0
                Dataview_XML_Eingabe.Item(0).Row.Item("RM_20ma_Unit") = ""
            End If

            Dataview_XML_Eingabe.Item(0).Row.Item("RM_Options") = "" & DRP_Eingabe.DBE_Optionen 'nur die options
            Dataview_XML_Eingabe.Item(0).Row.Item("RM_Options_TxT_BG") = "" & DRP_Eingabe.DBE_OPT_BG
            Dataview_XML_Eingabe.Item(0).Row.Item("RM_Options_TXT_B") = "" & DRP_Eingabe.DBE_OPT_B0B1
            Dataview_XML_Eingabe.Item(0).Row.Item("RM_Z-Number") = "811 - " & DRP_Eingabe.DBE_Z_Nummer
            Dataview_XML_Eingabe.Item(0).Row.Item("RM_Remarks") = "" & DRP_Eingabe.DBE_Bemerkung

        Else 'Ausgabe Fenberix
            ' In the FENBERIX branch, none of the RM_ columns are written.
            Dataview_XML_Eingabe.Item(0).Row.Item("RMass_Model") = "" & DRP_Eingabe.RA_Anzeige_Modell_TEXT
            ' Model number and selection are stored as raw values, while the texts use the "" &
            ' prefix. Fenberix_Auswahl_gerät comes from module-level state rather than from
            ' DRP_Eingabe, so it must already be set before this branch runs.
            Dataview_XML_Eingabe.Item(0).Row.Item("RMass_Model_Nr") = DRP_Eingabe.RA_ANz_Modelle_merke
            Dataview_XML_Eingabe.Item(0).Row.Item("RMass_Model_Selection_Nr") = Fenberix_Auswahl_gerät
            Dataview_XML_Eingabe.Item(0).Row.Item("RMass_pressure_drop_TXT") = "" & DRP_Eingabe.RA_Umrechnung_p2_Einheit
            Dataview_XML_Eingabe.Item(0).Row.Item("RMass_Imp_Freq_TXT") = "" & DRP_Eingabe.RA_Umrechnung_Genauigkeit_Bezeichnung
            Dataview_XML_Eingabe.Item(0).Row.Item("RMass_Velocity_TXT") = "" & DRP_Eingabe.RA_Umrechnung_v2_Einheit
            Dataview_XML_Eingabe.Item(0).Row.Item("RMass_Client") = "" & DRP_Eingabe.DBE_Kunde
            Dataview_XML_Eingabe.Item(0).Row.Item("RMass_TagNr") = "" & DRP_Eingabe.DBE_tag
            Dataview_XML_Eingabe.Item(0).Row.Item("RMass_Remark") = "" & DRP_Eingabe.DBE_Bemerkung

        End If
        ' Called only after every column of this layout has been written, so whatever it does with
        ' the row sees the values from this call.
        XML_einfügen_Durep_K()
    End Sub

    ''' <summary>
    ''' Fills the newer layout: the file header, model, fluid and reference-condition columns are
    ''' always written. For models other than FENBERIX, the device selection, order data and options
    ''' follow. The physical inputs and calculation results of the older layout are not part of this
    ''' layout, except the pressure drop text.
    ''' </summary>
    Sub xml_einfügen()
        ' Reset first, so that a FENBERIX model and a hidden 20 mA input leave their columns at
        ' the cleared defaults.
        xml_löschen()

        'File-----------------------------------
        Dataview_XML_Eingabe.Item(0).Row.Item("Language") = Sprache
        ' Same version string as in xml_löschen. It is written again here so that the header is
        ' refreshed on every fill.
        Dataview_XML_Eingabe.Item(0).Row.Item("DB_Version") = DB_Version & "/" & DB_Version2 & "/" & DB_Version3 & "/" & DB_version5
        Dataview_XML_Eingabe.Item(0).Row.Item("Prog_Version") = "Vers. 3.7"

        'Eingabe Daten -----------------------------
        Dataview_XML_Eingabe.Item(0).Row.Item("LongDate") = Now()
        Dataview_XML_Eingabe.Item(0).Row.Item("Model") = DRP_Eingabe.Modell
        Dataview_XML_Eingabe.Item(0).Row.Item("Model_no") = DRP_Eingabe.Modell_Nr
        Dataview_XML_Eingabe.Item(0).Row.Item("Model_ImageIndex") = DRP_Eingabe.Modell_Image_index

        ' The fluid text and formula are stored as they come, without the "" & prefix used for
        ' most other text columns.
        Dataview_XML_Eingabe.Item(0).Row.Item("Fluid_TXT") = DRP_Eingabe.Messstoff_TXT
        Dataview_XML_Eingabe.Item(0).Row.Item("Fluid_Formula") = DRP_Eingabe.Messstoff_Fomel
        Dataview_XML_Eingabe.Item(0).Row.Item("Unit_Reference_Conditions") = "" & DRP_Eingabe.Bezugsgrösse_TXT
        Dataview_XML_Eingabe.Item(0).Row.Item("Unit_Reference_Conditions_ID") = DRP_Eingabe.Bezugs_nr


        'Ausgabe Fenberix Klassik
        If DRP_Eingabe.Modell <> "FENBERIX" Then

            ' Runs only when the model is not FENBERIX. For FENBERIX this method leaves every
            ' column from here on at the values set by xml_löschen.
            Dataview_XML_Eingabe.Item(0).Row.Item("MSCODE") = DRP_Eingabe.Modell_code & DRP_Eingabe.DBE_Optionen 'modellcode incl.
            ' Same formatting as the older layout: culture-dependent number plus " mbar", for
            ' example "12.5 mbar".
            Dataview_XML_Eingabe.Item(0).Row.Item("pressure_drop") = "" & DRP_Berechnung.Druckverlust.ToString & " mbar"
            Dataview_XML_Eingabe.Item(0).Row.Item("Max_pressure") = "" & DRP_Eingabe.Anzeige_Maxdruck_eff
            Dataview_XML_Eingabe.Item(0).Row.Item("Cone_Type") = "" & DRP_Eingabe.Auswahl_Rohr_TXT
            ' Boolean selections are assigned directly and keep their type. Note the space inside
            ' the controller column name on the next line.
            Dataview_XML_Eingabe.Item(0).Row.Item("Limit_Switch") = DRP_Eingabe.Auswahl_Grenzwert
            Dataview_XML_Eingabe.Item(0).Row.Item("SWK_material") = "" & DRP_Eingabe.Auswahl_SWK_Werkstoff_Text
            Dataview_XML_Eingabe.Item(0).Row.Item("Selection_Device") = "" & DRP_Eingabe.Auswahl_Anzeigestring
            Dataview_XML_Eingabe.Item(0).Row.Item("Selection_with_ Controller") = DRP_Eingabe.Auswahl_Geräteausf_Mit_Regler
            Dataview_XML_Eingabe.Item(0).Row.Item("Selection_Controller") = "" & DRP_Eingabe.Auswahl_Opt_Regler_Bezeichnungung
            Dataview_XML_Eingabe.Item(0).Row.Item("Selection_Nominal_Width") = "" & DRP_Eingabe.Auswahl_Nennweite_TXT
            Dataview_XML_Eingabe.Item(0).Row.Item("Selection_Connection_Size") = "" & DRP_Eingabe.Auswahl_Prozessanschluss_txt
            Dataview_XML_Eingabe.Item(0).Row.Item("Selection_model_version") = "" & DRP_Eingabe.Auswahl_Geräteausf_txt
            Dataview_XML_Eingabe.Item(0).Row.Item("Selection_Indicator") = "" & DRP_Eingabe.Auswahl_Anzeigeteil_TXT
            Dataview_XML_Eingabe.Item(0).Row.Item("Selection_Housing") = "" & DRP_Eingabe.Auswahl_Gehäuse_txt
            Dataview_XML_Eingabe.Item(0).Row.Item("Selection_Power") = "" & DRP_Eingabe.Auswahl_HIAUS_txt
            Dataview_XML_Eingabe.Item(0).Row.Item("Selection_Connection") = "" & DRP_Eingabe.Auswahl_Anschluss_txt
            Dataview_XML_Eingabe.Item(0).Row.Item("Selection_Fitting") = "" & DRP_Eingabe.Auswahl_Armatur_txt
            Dataview_XML_Eingabe.Item(0).Row.Item("Selection_Scale_Style") = "" & DRP_Eingabe.Auswahl_Skalenausf_txt
            Dataview_XML_Eingabe.Item(0).Row.Item("Editor") = "" & DRP_Eingabe.DBE_Bearbeiter
            Dataview_XML_Eingabe.Item(0).Row.Item("Datasheet") = "" & DRP_Eingabe.DBE_Datenblatt
            Dataview_XML_Eingabe.Item(0).Row.Item("Pos") = "" & DRP_Eingabe.DBE_Pos
            Dataview_XML_Eingabe.Item(0).Row.Item("Amount") = "" & DRP_Eingabe.DBE_Stück

            ' No Else is needed here, because xml_löschen has already set T20ma to 0 and
            ' T20ma_Unit to "". The older layout writes those defaults explicitly instead.
            If DRP_Eingabe.DBE_20mA_visible = True Then
                Dataview_XML_Eingabe.Item(0).Row.Item("T20ma") = DRP_Eingabe.DBE_20mA
                Dataview_XML_Eingabe.Item(0).Row.Item("T20ma_Unit") = "" & DRP_Eingabe.DBE_20mA_Einheit
            End If

            Dataview_XML_Eingabe.Item(0).Row.Item("Options") = "" & DRP_Eingabe.DBE_Optionen 'nur die options
            Dataview_XML_Eingabe.Item(0).Row.Item("Options_TxT_BG") = "" & DRP_Eingabe.DBE_OPT_BG
            Dataview_XML_Eingabe.Item(0).Row.Item("Options_TXT_B") = "" & DRP_Eingabe.DBE_OPT_B0B1
            ' Combines the fixed prefix with the entered number, so "42" is stored as "811 - 42".
            ' The newer layout has no separate parts for the prefix and the number.
            Dataview_XML_Eingabe.Item(0).Row.Item("Z-Number") = "811 - " & DRP_Eingabe.DBE_Z_Nummer
            Dataview_XML_Eingabe.Item(0).Row.Item("Remarks") = "" & DRP_Eingabe.DBE_Bemerkung

        Else 'Ausgabe Fenberix

        End If
        ' As in the older layout, this call comes last, after all columns of the newer layout are
        ' set, for both branches.
        XML_einfügen_Durep_K()
    End Sub



#End Region


End Module
