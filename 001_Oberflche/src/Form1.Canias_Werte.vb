' Takes one record from the Dataview_canias view, loads its values into the shared DRP_Eingabe
' input object, validates them against the selected device model, runs the flow-meter calculation
' over the candidate tube combinations and then checks whether a computed result matches the model
' code in DRP_Eingabe.Canias_MSCODE. The public methods are meant to run in that order.
' canias_Werte_uebertragen fills inputs and conversion factors, and canias_Werte_prüfen sets
' Canias_Fehler and prepares Dataview_Rohrkombi with every row flagged ERR_ru.
' canias_Rotameter_berechnen clears and then ranks the "Anzeige" table, and
' canias_Rotameter_controlle reads that table to set Canias_Model_Match, Canius_ERRNUM and
' Canias_LTEXT. State passes through form-level fields and shared data views rather than return
' values, and a stop handler disables Timer_Canias.
Imports System.Resources
Imports rrp

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the fields of row R_ID into DRP_Eingabe, resolving each unit ID through the Suche_*
    ''' lookups, and ends by computing conversion factors. R_ID is a position in Dataview_canias, so
    ''' it depends on that view's current filter and sort.
    ''' </summary>
    Public Sub canias_Werte_uebertragen(ByVal R_ID As Integer)
        '(Sprache, Messstoff_Gas, Canias_medium, Temperatur, Temperatur_ID, Druck, Druck_ID, 
        'Druck_Ueberdruck, canius_dichte, dichte_einheit_id, viskosität, viskosität_einheit_id,
        'qmax, qmax_einheit_id, caniuzs_bezugsdruck)

        DRP_Eingabe.Canias_Sprache = "" + Dataview_canias(R_ID).Row("LANGU")
        ' The language is applied first, before the unit lookups below; Suche_Ueberdruck_Einheit
        ' receives Sprache as an argument.
        Sprache = DRP_Eingabe.Canias_Sprache
        Sprache_wechseln(Sprache)

        '--------Messstoff-------------------------
        If Dataview_canias(R_ID).Row("GAS") = 0 Then
            DRP_Eingabe.Messstoff_Gas = True
        Else
            DRP_Eingabe.Messstoff_Gas = False
        End If

        DRP_Eingabe.Canias_Medium = "" + Dataview_canias(R_ID).Row("MEDIUM")
        DRP_Eingabe.Messstoff_TXT = DRP_Eingabe.Canias_Medium
        ' Medium_Hand is True when Medium_vorhanden does not find the medium text; only then is
        ' reading the stored medium data skipped below.
        DRP_Eingabe.Medium_Hand = Not Medium_vorhanden(DRP_Eingabe.Messstoff_TXT)

        '---Temperatur-----------------------------
        DRP_Eingabe.Temperatur = Dataview_canias(R_ID).Row("TEMP")
        DRP_Eingabe.Temperatur_ID = Dataview_canias(R_ID).Row("TEMPEINHEITID")
        DRP_Eingabe.Temperatur_Einheit = Suche_Temperatur_Einheit(DRP_Eingabe.Temperatur_ID)

        '------------Druck------------------------
        DRP_Eingabe.Druck = Dataview_canias(R_ID).Row("DRUCK")
        DRP_Eingabe.Druck_Einheit_id = Dataview_canias(R_ID).Row("DRUCKEINHEITID")
        DRP_Eingabe.Druck_Einheit = Suche_Druck_Einheit(DRP_Eingabe.Druck_Einheit_id)
        DRP_Eingabe.Druck_ÜD_ID = Dataview_canias(R_ID).Row("DRUCKUED")
        DRP_Eingabe.Druck_ÜD = Suche_Ueberdruck_Einheit(DRP_Eingabe.Druck_ÜD_ID, Sprache)

        '-----------------Dichte--------------------
        If Not DRP_Eingabe.Medium_Hand Then
            ' Runs before density is read from the row, so the row values assigned on the next
            ' lines take precedence over any density this call may have set.
            Medium_Daten_auslesen_neu(DRP_Eingabe.Messstoff_TXT)
        End If
        DRP_Eingabe.Dichte = Dataview_canias(R_ID).Row("dichte")
        DRP_Eingabe.Dichte_Einheit_ID = Dataview_canias(R_ID).Row("DICHTEEINHEITID")
        DRP_Eingabe.Dichte_Einheit = Suche_Dichte_Einheit(DRP_Eingabe.Dichte_Einheit_ID)


        '-----------Viskosität-----------------------
        DRP_Eingabe.Viskosität = Dataview_canias(R_ID).Row("VISKO")
        DRP_Eingabe.Viskosität_Einheit_ID = Dataview_canias(R_ID).Row("VISKOEINHEITID")
        DRP_Eingabe.Viskosität_Einheit = Suche_Viskosität_Einheit(DRP_Eingabe.Viskosität_Einheit_ID)

        '-----------Skalenende-----------------------
        DRP_Eingabe.Qmax = Dataview_canias(R_ID).Row("SKALENEND")
        DRP_Eingabe.Qmax_einheit_ID = Dataview_canias(R_ID).Row("SKALENEINHEITID")
        DRP_Eingabe.qmax_Einheit = Suche_DF_Einheit(DRP_Eingabe.Qmax_einheit_ID)
        canias_suche_Bezug(DRP_Eingabe.Qmax_einheit_ID)

        '---------------------Zusatzinformationen---------------
        DRP_Eingabe.Canias_Medium = "" + Dataview_canias(R_ID).Row("MEDIUM")
        ' The long text and error number are reset here so canias_Rotameter_controlle can prefix
        ' messages and set 98 from a clean state.
        DRP_Eingabe.Canias_LTEXT = ""
        DRP_Eingabe.Canius_ERRNUM = 0

        'Setzen der Konvertierungsfaktoren
        Temp_umrechnung(DRP_Eingabe.Temperatur, DRP_Eingabe.Temperatur_Einheit)
        Druck_umrechnung()
        Viskosität_Umrechnen_WERT_zu_mPAS()
        Dichte_Umrechnung()
        Qmax_Umrechnung()

    End Sub

    ''' <summary>
    ''' Validates the transferred values against the current model and leaves the outcome in
    ''' Canias_Fehler. It is 2 when the vapour-pressure check, a non-positive density or viscosity,
    ''' or a failed Fenberix density check jumps to fehler, and 0 otherwise, including the early
    ''' exits. R_ID is not read.
    ''' </summary>
    Public Sub canias_Werte_prüfen(ByVal R_ID As Integer)
        Dim a As Integer
        Canias_Fehler = 0

        '-------------------Medium----------------------
        DRP_Eingabe.Medium_Hand = Not Medium_vorhanden(DRP_Eingabe.Messstoff_TXT)
        If Not DRP_Eingabe.Medium_Hand Then
            Medium_Daten_auslesen_neu(DRP_Eingabe.Messstoff_TXT)
            If pruefung_auf_Dampfdruck() = True Then GoTo fehler
        End If

        '--------------------------------------------------

        If Fenberix_Auswahl Then

            Modell_DrucK_prüfung1(DRP_Eingabe.Messstoff_Gas)

            Modell_Fenberix_Viskositäts_prüfung()

            If DRP_Eingabe.Dichte <= 0 Or DRP_Eingabe.Viskosität <= 0 Then GoTo fehler

            ' RMass_berechnung runs only when the Fenberix density check passes, and
            ' Canias_Model_Match is cleared first.
            If Modell_Fenberix_Dichte_prüfung() Then
                DRP_Eingabe.Canias_Model_Match = False

                RMass_berechnung()
            Else
                GoTo fehler
            End If

        Else


            DRP_Eingabe.DBE_20mA_visible = False
            DRP_Eingabe.Auswahl_Grenzwert = False
            DRP_Eingabe.Auswahl_Geräteausf_mit_regler_möglich = False

            'Überprüfen, ob Grenzwertschaltung bzw. Geräteausführung mit Grenzwertschalter möglich ist.
            Dataview_Modelle.RowFilter = "Modell='" & Replace(DRP_Eingabe.Modell, "'", "''") & "'"
            ' With zero or several matching rows, Modell_Grenzwertschalter keeps its previous
            ' value.
            If Dataview_Modelle.Count = 1 Then
                DRP_Eingabe.Modell_Grenzwertschalter = Dataview_Modelle.Item(0).Row("Anz_Grenzw")
            End If

            'Anweisungen für die Überprüfung der einzelnen Eingabewerte
            Modell_Temperatur_prüfung()
            Modell_DrucK_prüfung1(DRP_Eingabe.Messstoff_Gas)
            Modell_Druck_prüfung()
            ' A model of "?" ends the checks without setting Canias_Fehler, so the caller sees 0.
            If DRP_Eingabe.Modell = "?" Then Exit Sub

            SAP_Modell_Viskosität_prüfung(DRP_Eingabe.Messstoff_Gas)
            Modell_Dichte_prüfung(DRP_Eingabe.Messstoff_Gas)
            If Modell_DF_Prüfung_1(DRP_Eingabe.Messstoff_Gas) = True Then
                Modell_DF_Prüfung_2(DRP_Eingabe.Messstoff_Gas)

                ' The models RAMC, RAGM, RAKD and RAGR each have their own tube combination table,
                ' and every other model uses the general "Rohrkombi" table. The new view starts
                ' without a filter or sort.
                Select Case DRP_Eingabe.Modell
                    Case "RAMC"
                        Dataview_Rohrkombi = New DataView(Dataset_DRP.Tables("Rohrkombi_MC"), "", "", _
                            DataViewRowState.CurrentRows)
                    Case "RAGM"
                        Dataview_Rohrkombi = New DataView(Dataset_DRP.Tables("Rohrkombi_GM"), "", "", _
                            DataViewRowState.CurrentRows)
                    Case "RAKD"
                        Dataview_Rohrkombi = New DataView(Dataset_DRP.Tables("Rohrkombi_KD"), "", "", _
                            DataViewRowState.CurrentRows)
                    Case "RAGR"
                        Dataview_Rohrkombi = New DataView(Dataset_DRP.Tables("Rohrkombi_GR"), "", "", _
                            DataViewRowState.CurrentRows)
                    Case Else
                        Dataview_Rohrkombi = New DataView(Dataset_DRP.Tables("Rohrkombi"), "", "", _
                            DataViewRowState.CurrentRows)
                End Select

                ' Every row starts flagged ERR_ru = True, and canias_Rotameter_berechnen later
                ' keeps only rows whose flag is False, so a row stays excluded unless the
                ' calculation clears it. The loop runs from 1 to Count and indexes a - 1, covering
                ' positions 0 through Count - 1 and doing nothing on an empty view.
                For a = 1 To Dataview_Rohrkombi.Count
                    Dataview_Rohrkombi.Item(a - 1).BeginEdit()
                    Dataview_Rohrkombi.Item(a - 1).Row.Item("ERR_ru") = True
                    Dataview_Rohrkombi.Item(a - 1).EndEdit()
                Next
                If DRP_Eingabe.Dichte <= 0 Or DRP_Eingabe.Viskosität <= 0 Then GoTo fehler
            Else
                ' When the first flow check fails, no tube combinations are prepared and
                ' Canias_Fehler stays 0; only a status message is shown.
                INFO_Status(3, "problem checking value ")
            End If
        End If

        Exit Sub

fehler:

        Canias_Fehler = 2
        Exit Sub
    End Sub

    ''' <summary>
    ''' Runs the calculation for every candidate tube combination, then a refinement pass over the
    ''' combinations not flagged ERR_ru, and finally ranks the results in the "Anzeige" table so
    ''' that only the best row stays visible through Dataview_Anzeige. Each failure shows a numbered
    ''' message and exits early.
    ''' </summary>
    Public Sub canias_Rotameter_berechnen()

        Dim a As Integer
        Dim filter_1, filter_2 As String

        BT_Modell_Code.Enabled = False
        ' Both the display table and the shared "Anzeige" table are cleared so results from an
        ' earlier record do not mix with this run.
        DataTable_Anzeige.Clear()
        Dataset_DRP.Tables("Anzeige").Clear()
        DRP_Eingabe.Auswahl_Gegendruckregler = False
        DRP_Eingabe.Auswahl_Gegendruckregler = False

        filter_Rohrkombi()

        SKT_MAX = 0
        ' The count is read after filter_Rohrkombi runs; zero candidates shows message 41 and
        ' stops.
        If DRP_Eingabe.Anzahl_mögliche_Rohrkombinationen = 0 Then
            Meldungen_Löschen()
            Meldungen_Anzeigen(41, 0, 0)
            Meldungen_Fenster_aktiv()
            Exit Sub
        End If

        'Bestimmen der Kennlinie für den groben Durchflussbereich

        For a = 0 To DRP_Eingabe.Anzahl_mögliche_Rohrkombinationen - 1
            Dichte_Umrechnung()
            Zuordnen_Rohrkombi_DRP_Berechnung(a)
            Berechnung_vorgabe(a)
            Berechnung_Betrieb(a)
        Next a
        ' rubbelfehler is checked once, after all combinations are processed, so it ends the run
        ' with message 12 no matter how many combinations succeeded.
        If rubbelfehler = True Then
            Meldungen_Löschen()
            Meldungen_Anzeigen(12, 0, 0)
            Meldungen_Fenster_aktiv()
            Exit Sub
        End If




        ' Set True before the refinement pass; if no call to Berechnung_Vor_Skalenteilung sets it
        ' False, message 33 is shown and no ranking happens.
        FehlerSkalierung = True
        'Verfeinerung für den Skalenendwert und c-Wert
        filter_1 = Dataview_Rohrkombi.RowFilter
        ' The ERR_ru condition is appended to the filter already on the view, so the view must
        ' carry a non-empty filter at this point. The count is then recomputed, so the refinement
        ' loop covers only the remaining combinations.
        filter_2 = filter_1 & " and ERR_ru=false"
        Dataview_Rohrkombi.RowFilter = filter_2
        DRP_Eingabe.Anzahl_mögliche_Rohrkombinationen = Dataview_Rohrkombi.Count

        For a = 0 To DRP_Eingabe.Anzahl_mögliche_Rohrkombinationen - 1
            Berechnung_Vor_Skalenteilung(a)
        Next a

        'Durchflussgrenzen für die richtige Skaleneinteilung
        If FehlerSkalierung Then
            Meldungen_Anzeigen(33, 0, 0)
            Meldungen_Fenster_aktiv()
            Exit Sub
        End If

        Dataview_Anzeige = New DataView(Dataset_DRP.Tables("Anzeige"), "", "", DataViewRowState.CurrentRows)

        If Dataview_Anzeige.Count > 0 Then
            ' The scaling type of the first row, in table order because the view has no sort yet,
            ' decides the ranking for all rows. Type 3 puts standard rows first (False sorts
            ' before True, so DESC lists True first) and then smaller ABW; type 2 prefers the
            ' largest SKEW and type 1 the smallest. Any other type leaves Reihe unassigned.
            Select Case Dataview_Anzeige.Item(0).Row("SKT_Typ")
                Case 3
                    Dataview_Anzeige.Sort = "standard DESC,ABW"

                    ' Reihe records each row's rank in the sorted view; for example, with type 2
                    ' and SKEW values 10, 25 and 18, the rows get Reihe 2, 0 and 1.
                    For a = 0 To Dataview_Anzeige.Count - 1
                        Dataview_Anzeige.Item(a).BeginEdit()
                        Dataview_Anzeige.Item(a).Row.Item("Reihe") = a
                        Dataview_Anzeige.Item(a).EndEdit()
                    Next

                Case 2
                    Dataview_Anzeige.Sort = "SKEW Desc"

                    For a = 0 To Dataview_Anzeige.Count - 1
                        Dataview_Anzeige.Item(a).BeginEdit()
                        Dataview_Anzeige.Item(a).Row.Item("Reihe") = a
                        Dataview_Anzeige.Item(a).EndEdit()
                    Next

                Case 1
                    Dataview_Anzeige.Sort = "SKEW"

                    For a = 0 To Dataview_Anzeige.Count - 1
                        Dataview_Anzeige.Item(a).BeginEdit()
                        Dataview_Anzeige.Item(a).Row.Item("Reihe") = a
                        Dataview_Anzeige.Item(a).EndEdit()
                    Next

            End Select
        Else
            Dataview_Anzeige.RowFilter = "Reihe=0"
        End If
        ' Filtering on Reihe = 0 leaves only the top-ranked row visible through Dataview_Anzeige.
        Dataview_Anzeige.RowFilter = "Reihe=0"

    End Sub

    ''' <summary>
    ''' Compares the computed results with the model code from Canias_MSCODE and requires at least
    ''' one "Anzeige" row of scaling type 3. Without one, it records error 98 with a hint about the
    ''' flow range, or clears Canias_Model_Match when there are no results at all. For the listed
    ''' models it then searches the type 3 rows for one whose codes equal a fixed slice of
    ''' Canias_MSCODE.
    ''' </summary>
    Public Sub canias_Rotameter_controlle()

        Dim a As Integer
        Dim str As String

        ' A fresh view sees every row of the table, regardless of the Reihe filter on
        ' Dataview_Anzeige.
        dataview_Anzeige2 = New DataView(Dataset_DRP.Tables("Anzeige"), "", "", DataViewRowState.CurrentRows)
        If dataview_Anzeige2.Count > 0 Then
            str = dataview_Anzeige2.RowFilter
            dataview_Anzeige2.RowFilter = "SKT_Typ=3"
            ' With no type 3 rows, type 2 rows add "DF too high" and type 1 rows add "DF too low",
            ' each as a prefix, so with both the low text comes first. Canius_ERRNUM is 98 on this
            ' path even when neither type is present.
            If dataview_Anzeige2.Count = 0 Then
                dataview_Anzeige2.RowFilter = "SKT_Typ=2"
                If dataview_Anzeige2.Count > 0 Then
                    DRP_Eingabe.Canius_ERRNUM = 98
                    DRP_Eingabe.Canias_LTEXT = "DF too high " + DRP_Eingabe.Canias_LTEXT
                End If
                dataview_Anzeige2.RowFilter = "SKT_Typ=1"
                If dataview_Anzeige2.Count > 0 Then
                    DRP_Eingabe.Canius_ERRNUM = 98
                    DRP_Eingabe.Canias_LTEXT = "DF too low " + DRP_Eingabe.Canias_LTEXT
                End If
                DRP_Eingabe.Canius_ERRNUM = 98
                ' Restores the filter saved above, which for this fresh view is the unfiltered
                ' state.
                dataview_Anzeige2.RowFilter = str
                Exit Sub
            End If
        Else
            DRP_Eingabe.Canias_Model_Match = False
            Exit Sub
        End If

        ' From here the view still filters on SKT_Typ = 3, so only those rows are compared. Each
        ' loop copies a row's codes into DRP_Eingabe and DRP_Berechnung before comparing, so if
        ' nothing matches, the values of the last row examined remain set. Models not listed leave
        ' Canias_Model_Match unchanged.
        Select Case DRP_Eingabe.Modell
            Case "RAMC"
                DRP_Eingabe.Canias_Model_Match = False
                For a = 0 To dataview_Anzeige2.Count - 1
                    DRP_Eingabe.Auswahl_MR_SWK_CODE = dataview_Anzeige2.Item(a).Row("Code")
                    DRP_Eingabe.Auswahl_SWK_Code = dataview_Anzeige2.Item(a).Row("SWK_Code")
                    DRP_Eingabe.Auswahl_MR_Code = dataview_Anzeige2.Item(a).Row("Mr_Code")
                    DRP_Eingabe.Auswahl_SWK_Index = dataview_Anzeige2.Item(a).Row("SWK_INDEX")
                    DRP_Eingabe.Auswahl_SWK_Werkstoff_Nr = dataview_Anzeige2.Item(a).Row("Nr_SWK_Werkst")

                    DRP_Berechnung.SWK_index = dataview_Anzeige2.Item(a).Row("SWK_INDEX")
                    DRP_Berechnung.SKAW = dataview_Anzeige2.Item(a).Row("SKAW")
                    DRP_Berechnung.SKEW = dataview_Anzeige2.Item(a).Row("SKEW")
                    DRP_Berechnung.Kennlinienfeld_Bez = dataview_Anzeige2.Item(a).Row("Kennlinie")
                    DRP_Berechnung.Teiler = dataview_Anzeige2.Item(a).Row("Teiler")

                    ' Mid is 1-based, so characters 10 through 16 of Canias_MSCODE are compared
                    ' with the row's Code. For a shorter string, Mid returns fewer characters or
                    ' an empty string rather than failing.
                    If Mid(DRP_Eingabe.Canias_MSCODE, 10, 7) = DRP_Eingabe.Auswahl_MR_SWK_CODE Then
                        ' A matching row marked non-standard still counts as a match; it only adds
                        ' "not standard " to the long text.
                        If Not dataview_Anzeige2.Item(a).Row("Standard") Then
                            DRP_Eingabe.Canias_LTEXT = "not standard " + DRP_Eingabe.Canias_LTEXT
                        End If
                        DRP_Eingabe.Canias_Model_Match = True
                        Exit For
                    End If
                Next

            Case "RAKD"
                DRP_Eingabe.Canias_Model_Match = False
                For a = 0 To dataview_Anzeige2.Count - 1

                    DRP_Eingabe.Auswahl_MR_SWK_CODE = dataview_Anzeige2.Item(a).Row("Code")
                    DRP_Eingabe.Auswahl_SWK_Code = dataview_Anzeige2.Item(a).Row("SWK_Code")
                    DRP_Eingabe.Auswahl_MR_Code = dataview_Anzeige2.Item(a).Row("Mr_Code")
                    DRP_Eingabe.Auswahl_SWK_Index = dataview_Anzeige2.Item(a).Row("SWK_INDEX")
                    DRP_Eingabe.Auswahl_SWK_Werkstoff_Nr = dataview_Anzeige2.Item(a).Row("Nr_SWK_Werkst")

                    DRP_Berechnung.SWK_index = dataview_Anzeige2.Item(a).Row("SWK_INDEX")
                    DRP_Berechnung.SKAW = dataview_Anzeige2.Item(a).Row("SKAW")
                    DRP_Berechnung.SKEW = dataview_Anzeige2.Item(a).Row("SKEW")
                    DRP_Berechnung.Kennlinienfeld_Bez = dataview_Anzeige2.Item(a).Row("Kennlinie")
                    DRP_Berechnung.Teiler = dataview_Anzeige2.Item(a).Row("Teiler")

                    ' Works as for RAMC but compares characters 10 through 14 with Code.
                    If Mid(DRP_Eingabe.Canias_MSCODE, 10, 5) = DRP_Eingabe.Auswahl_MR_SWK_CODE Then
                        If Not dataview_Anzeige2.Item(a).Row("Standard") Then
                            DRP_Eingabe.Canias_LTEXT = "not standard " + DRP_Eingabe.Canias_LTEXT
                        End If
                        DRP_Eingabe.Canias_Model_Match = True
                        Exit For
                    End If
                Next

            Case "RAGL", "RAGH", "RAGG", "RAGK", "RAQN"

                DRP_Eingabe.Canias_Model_Match = False
                For a = 0 To dataview_Anzeige2.Count - 1

                    DRP_Eingabe.Auswahl_MR_SWK_CODE = dataview_Anzeige2.Item(a).Row("Code")
                    DRP_Eingabe.Auswahl_SWK_Code = dataview_Anzeige2.Item(a).Row("SWK_Code")
                    DRP_Eingabe.Auswahl_MR_Code = dataview_Anzeige2.Item(a).Row("Mr_Code")
                    DRP_Eingabe.Auswahl_SWK_Index = dataview_Anzeige2.Item(a).Row("SWK_INDEX")
                    DRP_Eingabe.Auswahl_SWK_Werkstoff_Nr = dataview_Anzeige2.Item(a).Row("Nr_SWK_Werkst")

                    DRP_Berechnung.SWK_index = dataview_Anzeige2.Item(a).Row("SWK_INDEX")
                    DRP_Berechnung.SKAW = dataview_Anzeige2.Item(a).Row("SKAW")
                    DRP_Berechnung.SKEW = dataview_Anzeige2.Item(a).Row("SKEW")
                    DRP_Berechnung.Kennlinienfeld_Bez = dataview_Anzeige2.Item(a).Row("Kennlinie")
                    DRP_Berechnung.Teiler = dataview_Anzeige2.Item(a).Row("Teiler")
                    ' These models are matched on two slices, characters 18 to 22 against Mr_Code
                    ' and 24 to 29 against SWK_Code, and both must be equal.
                    If Mid(DRP_Eingabe.Canias_MSCODE, 18, 5) = DRP_Eingabe.Auswahl_MR_Code And Mid(DRP_Eingabe.Canias_MSCODE, 24, 6) = DRP_Eingabe.Auswahl_SWK_Code Then
                        If Not dataview_Anzeige2.Item(a).Row("Standard") Then
                            DRP_Eingabe.Canias_LTEXT = "not standard " + DRP_Eingabe.Canias_LTEXT
                        End If
                        DRP_Eingabe.Canias_Model_Match = True
                        Exit For
                    End If
                Next

            Case "RAGR"
                DRP_Eingabe.Canias_Model_Match = False
                For a = 0 To dataview_Anzeige2.Count - 1

                    DRP_Eingabe.Auswahl_MR_SWK_CODE = dataview_Anzeige2.Item(a).Row("Code")
                    DRP_Eingabe.Auswahl_SWK_Code = dataview_Anzeige2.Item(a).Row("SWK_Code")
                    DRP_Eingabe.Auswahl_MR_Code = dataview_Anzeige2.Item(a).Row("Mr_Code")
                    DRP_Eingabe.Auswahl_SWK_Index = dataview_Anzeige2.Item(a).Row("SWK_INDEX")
                    DRP_Eingabe.Auswahl_SWK_Werkstoff_Nr = dataview_Anzeige2.Item(a).Row("Nr_SWK_Werkst")

                    DRP_Berechnung.SWK_index = dataview_Anzeige2.Item(a).Row("SWK_INDEX")
                    DRP_Berechnung.SKAW = dataview_Anzeige2.Item(a).Row("SKAW")
                    DRP_Berechnung.SKEW = dataview_Anzeige2.Item(a).Row("SKEW")
                    DRP_Berechnung.Kennlinienfeld_Bez = dataview_Anzeige2.Item(a).Row("Kennlinie")
                    DRP_Berechnung.Teiler = dataview_Anzeige2.Item(a).Row("Teiler")
                    ' RAGR uses earlier positions: characters 7 to 11 against Mr_Code and 13 to 18
                    ' against SWK_Code.
                    If Mid(DRP_Eingabe.Canias_MSCODE, 7, 5) = DRP_Eingabe.Auswahl_MR_Code And Mid(DRP_Eingabe.Canias_MSCODE, 13, 6) = DRP_Eingabe.Auswahl_SWK_Code Then
                        If Not dataview_Anzeige2.Item(a).Row("Standard") Then
                            DRP_Eingabe.Canias_LTEXT = "not standard " + DRP_Eingabe.Canias_LTEXT
                        End If
                        DRP_Eingabe.Canias_Model_Match = True
                        Exit For
                    End If
                Next

        End Select
    End Sub

    Private Sub mer_MenuItem8_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem8.Click

    End Sub

    Private Sub Canias_stop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Canias_stop.Click
        ' Disabling Timer_Canias stops further Tick events; ampel_canias is then called with 2.
        Timer_Canias.Enabled = False
        ampel_canias(2)
    End Sub

End Class
