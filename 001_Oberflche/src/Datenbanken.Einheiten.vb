' Fills an export row whose columns are later written out as XML, and resolves unit and lookup IDs
' against shared DataViews. The two XML_einfügen_Durep_K routines copy values from DRP_Eingabe and
' DRP_Berechnung into the first row of Dataview_XML_Eingabe. The older one writes raw values under
' KomNo and SQL_ column names, and the newer one formats numbers as strings through format_XML.
' The Suche_ and canias_ lookups each set a RowFilter on a module-level DataView and read the
' matching row, so that filter stays applied after they return and later readers of the view see
' only those rows. Several routines also write results back into DRP_Eingabe, such as the
' pressure-type ID and the reference selection.
Partial Module Datenbanken

    ''' <summary>
    ''' Older layout: writes unformatted values into columns such as KomNo and the SQL_ fields;
    ''' Dataview_XML_Eingabe must already hold at least one row, since every write goes to index 0.
    ''' </summary>
    Public Sub XML_einfügen_Durep_K_alt()

        Dataview_XML_Eingabe(0).Row("Action") = 0
        Dataview_XML_Eingabe(0).Row("search") = "" & DRP_Eingabe.KH_suche
        Dataview_XML_Eingabe(0).Row("KomNo") = DRP_Eingabe.KH_kom
        ' Date and time are stored as short strings in the current culture's format, not as
        ' DateTime values.
        Dataview_XML_Eingabe(0).Row("date") = Now.ToShortDateString

        Dataview_XML_Eingabe(0).Row("time") = Now.ToShortTimeString
        ' Mid keeps at most the first 10 characters, e.g. an 11-character position "12345678901"
        ' becomes "1234567890"; the leading "" & turns Nothing into an empty string.
        Dataview_XML_Eingabe(0).Row("POS") = "" & Mid(DRP_Eingabe.KH_pos, 1, 10)
        Dataview_XML_Eingabe(0).Row("subPOS") = "" & Mid(DRP_Eingabe.KH_upos, 1, 10)
        Dataview_XML_Eingabe(0).Row("TAG") = "" & DRP_Eingabe.KH_TAGNr
        Dataview_XML_Eingabe(0).Row("Htag") = "" & DRP_Eingabe.KH_HartTagNr
        Dataview_XML_Eingabe(0).Row("ItemNo") = "" & DRP_Eingabe.KH_ItemNr
        Dataview_XML_Eingabe(0).Row("Serial") = "" & DRP_Eingabe.KH_Serial
        Dataview_XML_Eingabe(0).Row("Medium") = "" & DRP_Eingabe.Messstoff_TXT


        If DRP_Eingabe.Messstoff_Gas = True Then
            Dataview_XML_Eingabe(0).Row("Medium0") = "Luft"
        Else
            Dataview_XML_Eingabe(0).Row("Medium0") = "Wasser"
        End If

        Dataview_XML_Eingabe(0).Row("Temperature") = DRP_Eingabe.Temperatur
        Dataview_XML_Eingabe(0).Row("Temperature_Unit") = "" & DRP_Eingabe.Temperatur_Einheit

        Dataview_XML_Eingabe(0).Row("Density") = DRP_Eingabe.Dichte
        Dataview_XML_Eingabe(0).Row("Density_Unit") = "" & DRP_Eingabe.Dichte_Einheit
        Dataview_XML_Eingabe(0).Row("Density_ref") = DRP_Eingabe.Dichte_IN

        Dataview_XML_Eingabe(0).Row("Viscosity") = DRP_Eingabe.Viskosität
        Dataview_XML_Eingabe(0).Row("Viscosity_Unit") = "" & DRP_Eingabe.Viskosität_Einheit

        Dataview_XML_Eingabe(0).Row("Pressure") = DRP_Eingabe.Druck
        Dataview_XML_Eingabe(0).Row("Pressure_Unit") = "" & DRP_Eingabe.Druck_Einheit
        Dataview_XML_Eingabe(0).Row("Pressure_Typ_TXT") = "" & DRP_Eingabe.Druck_ÜD

        ' Maps the pressure-type text to an ID in both the row and DRP_Eingabe: gauge texts give
        ' 2, absolute gives 1, vacuum texts give 3; text that matches no case leaves both the
        ' column and Druck_ÜD_ID as they were.
        Select Case DRP_Eingabe.Druck_ÜD
            Case "über", "gauge", "mesure", "Überdruck"
                Dataview_XML_Eingabe(0).Row("Pressure_Typ") = 2
                DRP_Eingabe.Druck_ÜD_ID = 2
            Case "abs.", "abs."
                Dataview_XML_Eingabe(0).Row("Pressure_Typ") = 1
                DRP_Eingabe.Druck_ÜD_ID = 1
            Case "unter", "vacuum", "vide", "Unterdruck"
                Dataview_XML_Eingabe(0).Row("Pressure_Typ") = 3
                DRP_Eingabe.Druck_ÜD_ID = 3
        End Select

        If DRP_Eingabe.Messstoff_Gas = True Then
        Else
        End If

        ' Stores True only when the reference number is 2; any other value stores False.
        Dataview_XML_Eingabe(0).Row("SQL_USA") = (DRP_Eingabe.Bezugs_nr = 2)
        Dataview_XML_Eingabe(0).Row("SQL_Bezugs_druck") = DRP_Eingabe.Bezug_druck
        Dataview_XML_Eingabe(0).Row("SQL_Bezugs_temp") = DRP_Eingabe.Bezug_temp
        Dataview_XML_Eingabe(0).Row("SQL_Gas") = DRP_Eingabe.Messstoff_Gas
        Dataview_XML_Eingabe(0).Row("SQL_MB_von") = DRP_Berechnung.SKAW
        Dataview_XML_Eingabe(0).Row("SQL_MB_bis") = DRP_Berechnung.SKEW
        Dataview_XML_Eingabe(0).Row("SQL_MB_teilung") = DRP_Berechnung.Teiler

        ' With the 20 mA field shown, the entered adjustment value is used; otherwise SKEW, the
        ' same value stored in SQL_MB_bis, stands in for it.
        If DRP_Eingabe.DBE_20mA_visible = True Then
            Dataview_XML_Eingabe(0).Row("SQL_Abgleich") = DRP_Eingabe.DBE_20mA
        Else
            Dataview_XML_Eingabe(0).Row("SQL_Abgleich") = DRP_Berechnung.SKEW
        End If

        Dataview_XML_Eingabe(0).Row("SQL_MB_MAX") = DRP_Eingabe.Qmax
        Dataview_XML_Eingabe(0).Row("SQL_Einheit") = "" & DRP_Eingabe.qmax_Einheit
        Dataview_XML_Eingabe(0).Row("SQL_mA") = DRP_Eingabe.DBE_20mA_visible
        Dataview_XML_Eingabe(0).Row("SQL_Pneumatik") = False
        Dim Tabellenname As String = Look_TAB_Bez(DRP_Berechnung.Kennlinienfeld_Bez)
        Dataview_XML_Eingabe(0).Row("SQL_SWK_index") = DRP_Berechnung.SWK_index.Trim

    End Sub
    ''' <summary>
    ''' Current layout: takes the same source values as the older routine, but writes numbers as
    ''' culture-formatted strings, uses different column names (customerno, MB_start, Adjustment,
    ''' QMAX) and adds IB and Sizingmap; it also needs a row at index 0.
    ''' </summary>
    Public Sub XML_einfügen_Durep_K()

        Dataview_XML_Eingabe(0).Row("action") = 0
        Dataview_XML_Eingabe(0).Row("search") = "" & DRP_Eingabe.KH_suche
        Dataview_XML_Eingabe(0).Row("customerno") = DRP_Eingabe.KH_kom
        Dataview_XML_Eingabe(0).Row("Date") = Now.ToShortDateString
        Dataview_XML_Eingabe(0).Row("Time") = Now.ToShortTimeString
        Dataview_XML_Eingabe(0).Row("POS") = "" & Mid(DRP_Eingabe.KH_pos, 1, 10)
        Dataview_XML_Eingabe(0).Row("subPOS") = "" & Mid(DRP_Eingabe.KH_upos, 1, 10)
        Dataview_XML_Eingabe(0).Row("TAG") = "" & DRP_Eingabe.KH_TAGNr
        Dataview_XML_Eingabe(0).Row("HTag") = "" & DRP_Eingabe.KH_HartTagNr
        Dataview_XML_Eingabe(0).Row("ItemNo") = "" & DRP_Eingabe.KH_ItemNr
        Dataview_XML_Eingabe(0).Row("Serial") = "" & DRP_Eingabe.KH_Serial
        Dataview_XML_Eingabe(0).Row("Medium") = "" & DRP_Eingabe.Messstoff_TXT


        If DRP_Eingabe.Messstoff_Gas = True Then
            Dataview_XML_Eingabe(0).Row("Medium0") = "Luft"
        Else
            Dataview_XML_Eingabe(0).Row("Medium0") = "Wasser"
        End If

        ' Always one decimal, e.g. 20 becomes "20.0" and 19.96 becomes "20.0"; ToString without a
        ' provider uses the current culture's decimal separator.
        Dataview_XML_Eingabe(0).Row("Temperature") = DRP_Eingabe.Temperatur.ToString("#0.0")
        Dataview_XML_Eingabe(0).Row("Temperature_Unit") = "" & DRP_Eingabe.Temperatur_Einheit

        ' The decimal count comes from Format_sig_Dichte through format_XML; with 3, a density of
        ' 998.2071 is written as "998.207" and 1000 as "1000".
        Dataview_XML_Eingabe(0).Row("Density") = DRP_Eingabe.Dichte.ToString(format_XML(Format_sig_Dichte))
        Dataview_XML_Eingabe(0).Row("density_unit") = "" & DRP_Eingabe.Dichte_Einheit
        Dataview_XML_Eingabe(0).Row("density_ref") = DRP_Eingabe.Dichte_IN.ToString(format_XML(6))

        Dataview_XML_Eingabe(0).Row("Viscosity") = DRP_Eingabe.Viskosität.ToString(format_XML(6))
        Dataview_XML_Eingabe(0).Row("Viscosity_Unit") = "" & DRP_Eingabe.Viskosität_Einheit

        Dataview_XML_Eingabe(0).Row("pressure") = DRP_Eingabe.Druck.ToString(format_XML(5))
        Dataview_XML_Eingabe(0).Row("pressure_unit") = "" & DRP_Eingabe.Druck_Einheit
        Dataview_XML_Eingabe(0).Row("pressure_typ_txt") = "" & DRP_Eingabe.Druck_ÜD

        Select Case DRP_Eingabe.Druck_ÜD
            Case "über", "gauge", "mesure", "Überdruck"
                Dataview_XML_Eingabe(0).Row("pressure_typ") = 2
                DRP_Eingabe.Druck_ÜD_ID = 2
            Case "abs.", "abs."
                Dataview_XML_Eingabe(0).Row("pressure_typ") = 1
                DRP_Eingabe.Druck_ÜD_ID = 1
            Case "unter", "vacuum", "vide", "Unterdruck"
                Dataview_XML_Eingabe(0).Row("pressure_typ") = 3
                DRP_Eingabe.Druck_ÜD_ID = 3
        End Select

        ' Gases take the on_scale flag from the input; liquids are forced to True.
        If DRP_Eingabe.Messstoff_Gas = True Then
            Dataview_XML_Eingabe(0).Row("IB") = DRP_Eingabe.on_scale
        Else
            'nur bei gasen relevant
            Dataview_XML_Eingabe(0).Row("IB") = True
        End If

        Dataview_XML_Eingabe(0).Row("reference_pressure") = DRP_Eingabe.Bezug_druck.ToString(format_XML(Format_sig_Druck))

        ' Up to three decimals with trailing zeros dropped, e.g. 15 gives "15" and 273.15 gives
        ' "273.15".
        Dataview_XML_Eingabe(0).Row("reference_temperature") = DRP_Eingabe.Bezug_temp.ToString("#0.###")
        Dataview_XML_Eingabe(0).Row("Gas") = DRP_Eingabe.Messstoff_Gas

        Dataview_XML_Eingabe(0).Row("MB_start") = DRP_Berechnung.SKAW.ToString("#0.###")
        Dataview_XML_Eingabe(0).Row("MB_end") = DRP_Berechnung.SKEW.ToString("#0.###")
        Dataview_XML_Eingabe(0).Row("MB_tick") = DRP_Berechnung.Teiler.ToString("#0.###")

        ' The 20 mA value is copied as it is, while the SKEW fallback is formatted to at most
        ' three decimals, so this column can receive either a raw value or a string.
        If DRP_Eingabe.DBE_20mA_visible = True Then
            Dataview_XML_Eingabe(0).Row("Adjustment") = DRP_Eingabe.DBE_20mA
        Else
            Dataview_XML_Eingabe(0).Row("Adjustment") = DRP_Berechnung.SKEW.ToString("#0.###")
        End If

        If DRP_Eingabe.Messstoff_Gas = True Then
            Dataview_XML_Eingabe(0).Row("QMAX") = DRP_Eingabe.Qmax.ToString("#0.###")
        Else
            Dataview_XML_Eingabe(0).Row("QMAX") = DRP_Eingabe.Qmax.ToString("#0.###")
        End If

        Dataview_XML_Eingabe(0).Row("QMAX_Unit") = "" & DRP_Eingabe.qmax_Einheit
        Dataview_XML_Eingabe(0).Row("mA") = DRP_Eingabe.DBE_20mA_visible
        Dataview_XML_Eingabe(0).Row("Pneumatic") = False

        ' Look_TAB_Bez turns Kennlinienfeld_Bez into the table name that is written to Sizingmap
        ' below.
        Dim Tabellenname As String = Look_TAB_Bez(DRP_Berechnung.Kennlinienfeld_Bez)

        ' A blank or whitespace-only index is replaced by "X" so the column is not left empty.
        If DRP_Berechnung.SWK_index.Trim = "" Then
            Dataview_XML_Eingabe(0).Row("SWK_index") = "X"
        Else
            Dataview_XML_Eingabe(0).Row("SWK_index") = DRP_Berechnung.SWK_index.Trim
        End If

        Dataview_XML_Eingabe(0).Row("Sizingmap") = Tabellenname


    End Sub


    ''' <summary>
    ''' IDs 1, 2 and 3 map to °C, °F and K; any other ID falls through the Select and the function
    ''' returns Nothing.
    ''' </summary>
    Public Function Suche_Temperatur_Einheit(ByVal ID As Integer) As String

        Select Case ID
            Case 1
                Return "°C"
            Case 2
                Return "°F"
            Case 3
                Return "K"
        End Select

    End Function

    ''' <summary>
    ''' Filters Dataview_Dichte_Temp by ID and returns Bezeichnung only when exactly one row
    ''' matches; no match or several matches return Nothing, and the filter remains set afterwards.
    ''' </summary>
    Public Function Suche_Dichte_Einheit(ByVal ID As Integer) As String

        Dataview_Dichte_Temp.RowFilter = "ID=" & ID.ToString
        If Dataview_Dichte_Temp.Count = 1 Then
            Return Dataview_Dichte_Temp(0).Row("Bezeichnung")
        End If

    End Function

    ''' <summary>
    ''' Same single-match rule as Suche_Dichte_Einheit, applied to Dataview_druck_Temp.
    ''' </summary>
    Public Function Suche_Druck_Einheit(ByVal ID As Integer) As String

        Dataview_druck_Temp.RowFilter = "ID=" & ID.ToString
        If Dataview_druck_Temp.Count = 1 Then
            Return Dataview_druck_Temp(0).Row("Bezeichnung")
        End If

    End Function

    ''' <summary>
    ''' Same single-match rule, applied to Dataview_Viskosität_temp; its filter also stays in place.
    ''' </summary>
    Public Function Suche_Viskosität_Einheit(ByVal ID As Integer) As String

        Dataview_Viskosität_temp.RowFilter = "ID=" & ID.ToString
        If Dataview_Viskosität_temp.Count = 1 Then
            Return Dataview_Viskosität_temp(0).Row("Bezeichnung")
        End If

    End Function

    ''' <summary>
    ''' Reverse lookup by unit name: the name is quoted inside the filter expression, and the
    ''' function, having no As clause, returns an Object holding the row's ID, or the integer 0 when
    ''' there is not exactly one match.
    ''' </summary>
    Public Function suche_DF_id(ByVal Einheit As String)

        Dataview_DF_temp.RowFilter = "Bezeichnung='" & Einheit & "'"
        If Dataview_DF_temp.Count = 1 Then
            Return Dataview_DF_temp(0).Row("ID")
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Unlike the other ID lookups, this one returns an empty string rather than Nothing when the
    ''' ID does not match exactly one row.
    ''' </summary>
    Public Function Suche_DF_Einheit(ByVal ID As Integer) As String

        Dataview_DF_temp.RowFilter = "ID=" & ID.ToString
        If Dataview_DF_temp.Count = 1 Then
            Return Dataview_DF_temp(0).Row("Bezeichnung")
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Filters on the Nr column, then picks Bezeichnung_D, _E or _F for Sprache 0, 1 or 2; any
    ''' other Sprache, or no single match, returns Nothing.
    ''' </summary>
    Public Function Suche_Ueberdruck_Einheit(ByVal ID As Integer, ByVal Sprache As Integer) As String

        Dataview_Ueberdruck_temp.RowFilter = "Nr=" & ID.ToString
        If Dataview_Ueberdruck_temp.Count = 1 Then
            Select Case Sprache
                Case 0
                    Return Dataview_Ueberdruck_temp(0).Row("Bezeichnung_D")
                Case 1
                    Return Dataview_Ueberdruck_temp(0).Row("Bezeichnung_E")
                Case 2
                    Return Dataview_Ueberdruck_temp(0).Row("Bezeichnung_F")
            End Select
        End If

    End Function

    ''' <summary>
    ''' Takes the first row among any matches on the trimmed code and returns its ID; when nothing
    ''' matches the result is 0.
    ''' </summary>
    Public Function canias_suche_Werkstoff(ByVal Bezeichnung As String) As Integer

        Dataview_Werkstoff.RowFilter = "CODE='" & Bezeichnung.Trim & "'"
        Dim nr As Integer = 0
        If Dataview_Werkstoff.Count > 0 Then
            nr = Dataview_Werkstoff(0).Row("ID")
        End If
        Return nr

    End Function

    ''' <summary>
    ''' Only an exact single match updates both the tube number and its text; otherwise the earlier
    ''' selection in DRP_Eingabe is kept.
    ''' </summary>
    Public Sub canias_suche_rohr(ByVal Bezeichnung As String)

        Dataview_Messr_typ.RowFilter = "Messrohrtyp='" & Bezeichnung.Trim & "'"
        If Dataview_Messr_typ.Count = 1 Then
            DRP_Eingabe.Auswahl_Rohr_nr = Dataview_Messr_typ(0).Row("ID")
            DRP_Eingabe.Auswahl_Rohr_TXT = Dataview_Messr_typ(0).Row("Messrohrtyp")
        End If

    End Sub

    Public Sub sap_suche_bezug(ByVal Bezeichnung As String)
        ' The column follows the module-level Sprache, and a value outside 0 to 2 leaves the
        ' previous filter in place; the prefix is the first seven characters, e.g. "ABCDEFGHIJ"
        ' filters on "ABCDEFG%", so Bezeichnung needs at least seven characters or Substring
        ' throws.
        Select Case Sprache
            Case 0
                Dataview_Bezug_suche.RowFilter = "Bezeichnung_D like '" & Bezeichnung.Substring(0, 7) & "%'"
            Case 1
                Dataview_Bezug_suche.RowFilter = "Bezeichnung_E like '" & Bezeichnung.Substring(0, 7) & "%'"
            Case 2
                Dataview_Bezug_suche.RowFilter = "Bezeichnung_F like '" & Bezeichnung.Substring(0, 7) & "%'"
        End Select

        ' Both reference fields are set only when exactly one entry matches; otherwise they keep
        ' their values.
        If Dataview_Bezug_suche.Count = 1 Then
            DRP_Eingabe.Bezugs_nr_ID = Dataview_Bezug_suche(0).Row("ID")
            DRP_Eingabe.Bezugs_nr = Dataview_Bezug_suche(0).Row("Nr_einheit")
        End If

    End Sub

    ''' <summary>
    ''' Shares Dataview_DF_temp with suche_DF_id and replaces its filter. Reads Umrechnung into
    ''' Bezugs_nr and derives Bezugs_nr_ID from it: 0 gives 1, 1 gives 3, 2 gives 4, 3 gives 2. Any
    ''' other value leaves Bezugs_nr_ID unchanged.
    ''' </summary>
    Public Sub canias_suche_Bezug(ByVal id As Integer)

        Dataview_DF_temp.RowFilter = "ID=" & id.ToString
        If Dataview_DF_temp.Count = 1 Then
            DRP_Eingabe.Bezugs_nr = Dataview_DF_temp(0).Row("Umrechnung")
            Select Case DRP_Eingabe.Bezugs_nr
                Case 0
                    DRP_Eingabe.Bezugs_nr_ID = 1
                Case 1
                    DRP_Eingabe.Bezugs_nr_ID = 3
                Case 2
                    DRP_Eingabe.Bezugs_nr_ID = 4
                Case 3
                    DRP_Eingabe.Bezugs_nr_ID = 2

            End Select
        End If

    End Sub

    ''' <summary>
    ''' 1 to 6 give that many optional decimals, e.g. format_XML(3) turns 0.12345 into "0.123" and
    ''' 2.5 into "2.5". Values outside 1 to 6 fall back to seven decimals.
    ''' </summary>
    Public Function format_XML(ByVal nachkomma As Integer) As String
        Select Case nachkomma
            Case 1
                Return "#0.#"
            Case 2
                Return "#0.##"
            Case 3
                Return "#0.###"
            Case 4
                Return "#0.####"
            Case 5
                Return "#0.#####"
            Case 6
                Return "#0.######"
            Case Else
                Return "#0.#######"
        End Select
    End Function


End Module
