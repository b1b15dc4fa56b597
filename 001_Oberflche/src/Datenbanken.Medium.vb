' Looks up physical data of a measured medium for the shared input record DRP_Eingabe, and loads
' pending transfer records from an ODBC source. The medium is found by its language-dependent name
' in Dataview_Medium_Temp. Its temperature-keyed rows of Messstoff_temp_Kenndaten are then read
' through the shared Dataview_Medium_Kenndaten, either at an exact temperature or by passing the
' nearest lower and higher rows to abrox. Range checks against the lowest and highest tabulated
' temperature end in error codes or on-screen messages, and the error labels zero the density,
' viscosity and vapour pressure fields. suche_Medium_Kenndaten sets the name filter whose row 0
' Medium_Temp_im_Bereich and Medium_Daten_auslesen_neu later read. Each routine replaces the
' filters on the shared views, so a caller sees whatever the last call left there.
Option Strict Off
Option Explicit On
Imports System.Data.Odbc
Partial Module Datenbanken
    ''' <summary>
    ''' Returns True only when a medium row is selected, that medium has tabulated rows, and
    ''' Temperatur_Bezug lies inclusively between its lowest and highest tabulated temperature; e.g.
    ''' with a table from 0 to 100, a Temperatur_Bezug of 100 gives True and 101 gives False. As a
    ''' side effect it stores that range in Medium_Temp_min/max and leaves Dataview_Medium_Kenndaten
    ''' filtered to the medium. The view must already exist; the lookup routines below create it.
    ''' </summary>
    Public Function Medium_Temp_im_Bereich() As Boolean
        Dim ID As Integer
        Dim Bereich As Boolean = False

        If Dataview_Medium_Temp.Count <> 0 Then
            ID = Dataview_Medium_Temp.Item(0).Row.Item("ID")
            ' Only the filter is replaced here; the view keeps the table it was built on.
            Dataview_Medium_Kenndaten.RowFilter = "idm=" + ID.ToString
            Dataview_Medium_Kenndaten.Sort = "Temperatur"
            If Dataview_Medium_Kenndaten.Count > 0 Then
                DRP_Eingabe.Medium_Temp_min = Dataview_Medium_Kenndaten.Item(0).Row.Item("Temperatur")
                DRP_Eingabe.Medium_Temp_max = Dataview_Medium_Kenndaten.Item(Dataview_Medium_Kenndaten.Count - 1).Row.Item("Temperatur")
                Bereich = (DRP_Eingabe.Temperatur_Bezug >= Dataview_Medium_Kenndaten.Item(0).Row.Item("Temperatur")) And (DRP_Eingabe.Temperatur_Bezug <= Dataview_Medium_Kenndaten.Item(Dataview_Medium_Kenndaten.Count - 1).Row.Item("Temperatur"))
            End If
        End If
        Return Bereich
    End Function
    ''' <summary>
    ''' Recomputes Medium_Such_Dichte, Medium_such_Visk and Medium_Sat_Dampfdruck at
    ''' Temperatur_Bezug for the medium in row 0 of Dataview_Medium_Temp. Returns 0 on success, and
    ''' also when no medium is selected. Otherwise it zeroes the result fields at Fehlermeldung and
    ''' returns an error code.
    ''' </summary>
    Public Function Medium_Daten_auslesen_neu(ByVal Bez As String) As Integer
        Dim ID As Long = 0
        Dim Gas As Boolean
        Dim Dichte_kum As Double
        Dim Viskositaet_gd, Dichte, Dichte_gd, Viskositaet As Double
        Dim DPS_ku, DPS_go As Double
        Dim Temp_ku, Temp_go As Double
        Dim nichtDaten As Boolean
        Dim Fehler As Integer

        If Dataview_Medium_Temp.Count <> 0 Then
            ID = Dataview_Medium_Temp.Item(0).Row.Item("ID")
            ' For gas input, the normzustand flag decides whether the density row at temperature 0
            ' is read into Dichte_kum, which later becomes Medium_Such_Dichte_IN.
            Gas = Dataview_Medium_Temp.Item(0).Row.Item("normzustand")
            If DRP_Eingabe.Messstoff_Gas And Gas = True Then
                ' Str writes a period as the decimal separator whatever the current culture, and
                ' puts a leading space before non-negative numbers; the DataView filter expression
                ' accepts both. The same holds for every temperature filter below.
                Dataview_Medium_Kenndaten.RowFilter = " Temperatur =" + Str(0) + " and idm=" + ID.ToString
                Dichte_kum = Dataview_Medium_Kenndaten.Item(0).Row.Item("Dichte")
            End If
            ' The view is rebuilt on the full table, so the Temperatur = 0 filter above cannot
            ' hide rows. Sorted by Temperatur, row 0 holds the lowest tabulated temperature and
            ' the last row the highest.
            Dataview_Medium_Kenndaten = New System.Data.DataView(Dataset_DRP.Tables("Messstoff_temp_Kenndaten"), "idm=" + ID.ToString, "Temperatur", DataViewRowState.CurrentRows)
            Dataview_Medium_Kenndaten.Sort = "Temperatur"
            If Dataview_Medium_Kenndaten.Count > 0 Then
                DRP_Eingabe.Medium_Temp_min = Dataview_Medium_Kenndaten.Item(0).Row.Item("Temperatur")
                DRP_Eingabe.Medium_Temp_max = Dataview_Medium_Kenndaten.Item(Dataview_Medium_Kenndaten.Count - 1).Row.Item("Temperatur")
            End If
            ' If the medium has no rows, min and max keep their values from an earlier call and
            ' these checks compare against those. Codes 1, 35 and 36 are the message numbers
            ' suche_Medium_Kenndaten shows for the same cases; gas above the range returns 34
            ' here.
            If DRP_Eingabe.Messstoff_Gas = True Then
                If DRP_Eingabe.Temperatur_Bezug < DRP_Eingabe.Medium_Temp_min Then
                    Fehler = 36
                    GoTo Fehlermeldung
                ElseIf DRP_Eingabe.Temperatur_Bezug > DRP_Eingabe.Medium_Temp_max Then
                    Fehler = 34
                    GoTo Fehlermeldung
                End If
            Else
                If DRP_Eingabe.Temperatur_Bezug < DRP_Eingabe.Medium_Temp_min Then
                    Fehler = 1
                    GoTo Fehlermeldung
                ElseIf DRP_Eingabe.Temperatur_Bezug > DRP_Eingabe.Medium_Temp_max Then
                    Fehler = 35
                    GoTo Fehlermeldung
                End If
            End If
            ' An exact table hit is copied directly; otherwise the two neighbouring rows are
            ' looked up.
            Dataview_Medium_Kenndaten.RowFilter = " Temperatur =" + Str(DRP_Eingabe.Temperatur_Bezug) + " and idm=" + ID.ToString
            If Dataview_Medium_Kenndaten.Count > 0 Then
                Druck_umrechnung()
                DRP_Eingabe.Medium_Such_Dichte = Dataview_Medium_Kenndaten.Item(0).Row.Item("Dichte")
                DRP_Eingabe.Medium_such_Visk = Dataview_Medium_Kenndaten.Item(0).Row.Item("Viskositaet")
                DRP_Eingabe.Medium_Sat_Dampfdruck = Dataview_Medium_Kenndaten.Item(0).Row.Item("Sat_Dampfdruck")
            Else
                ' Example: with rows at 0, 20 and 40 and a Temperatur_Bezug of 25, the lower
                ' filter keeps 0 and 20 and its last row (20) is taken, while the upper filter
                ' keeps only 40, taken as row 0. A temperature outside the table leaves one side
                ' empty and sets nichtDaten.
                Dataview_Medium_Kenndaten.RowFilter = " Temperatur <" + Str(DRP_Eingabe.Temperatur_Bezug) + " and idm=" + ID.ToString
                If Dataview_Medium_Kenndaten.Count > 0 Then
                    Temp_ku = Dataview_Medium_Kenndaten.Item(Dataview_Medium_Kenndaten.Count - 1).Row.Item("Temperatur")
                    Dichte = Dataview_Medium_Kenndaten.Item(Dataview_Medium_Kenndaten.Count - 1).Row.Item("Dichte")
                    Viskositaet = Dataview_Medium_Kenndaten.Item(Dataview_Medium_Kenndaten.Count - 1).Row.Item("Viskositaet")
                    DPS_ku = Dataview_Medium_Kenndaten.Item(Dataview_Medium_Kenndaten.Count - 1).Row.Item("Sat_Dampfdruck")
                Else
                    nichtDaten = True
                End If
                Dataview_Medium_Kenndaten.RowFilter = " Temperatur >" + Str(DRP_Eingabe.Temperatur_Bezug) + " and idm=" + ID.ToString
                If Dataview_Medium_Kenndaten.Count > 0 Then
                    Temp_go = Dataview_Medium_Kenndaten.Item(0).Row.Item("Temperatur")
                    Dichte_gd = Dataview_Medium_Kenndaten.Item(0).Row.Item("Dichte")
                    Viskositaet_gd = Dataview_Medium_Kenndaten.Item(0).Row.Item("Viskositaet")
                    DPS_go = Dataview_Medium_Kenndaten.Item(0).Row.Item("Sat_Dampfdruck")
                Else
                    nichtDaten = True
                End If
                If Not nichtDaten Then
                    Druck_umrechnung()
                    If DRP_Eingabe.Messstoff_Gas = True Then
                        ' For gas, the value from abrox is scaled by Druck_Bezug / 1.013; e.g. a
                        ' Druck_Bezug of 2.026 doubles it.
                        DRP_Eingabe.Medium_Such_Dichte = abrox(DRP_Eingabe.Temperatur_Bezug, Temp_ku, Temp_go, Dichte, Dichte_gd) * DRP_Eingabe.Druck_Bezug / 1.013
                        ' The Dichte_IN and Dichte_rel conversions start from DRP_Eingabe.Dichte,
                        ' not from the density just computed.
                        If Gas = True Then
                            DRP_Eingabe.Medium_Such_Dichte_IN = Dichte_kum
                        Else
                            DRP_Eingabe.Dichte_IN = DRP_Eingabe.Dichte * Umrechnung_Norm_Betrieb(DRP_Eingabe.Temperatur_Bezug, DRP_Eingabe.Druck_Bezug)
                            'Macht in Medium Daten auslesen neu keinen Sinn!!!
                            DRP_Eingabe.Dichte_rel = DRP_Eingabe.Dichte * Umrechnung_Bezug_Betrieb(DRP_Eingabe.Temperatur_Bezug, DRP_Eingabe.Druck_Bezug, Temp_rel_C(DRP_Eingabe.Bezug_ID), Druck_rel_bar(DRP_Eingabe.Bezug_ID))
                        End If
                    End If
                    DRP_Eingabe.Medium_such_Visk = abrox(DRP_Eingabe.Temperatur_Bezug, Temp_ku, Temp_go, Viskositaet, Viskositaet_gd)
                    DRP_Eingabe.Medium_Sat_Dampfdruck = abrox(DRP_Eingabe.Temperatur_Bezug, Temp_ku, Temp_go, DPS_ku, DPS_go)
                    ' Liquids get the unscaled density from abrox. For gas input this condition is
                    ' false, so only the gas branch above writes Medium_Such_Dichte.
                    If DRP_Eingabe.Messstoff_Gas <> True Then DRP_Eingabe.Medium_Such_Dichte = abrox(DRP_Eingabe.Temperatur_Bezug, Temp_ku, Temp_go, Dichte, Dichte_gd)
                Else
                    DRP_Eingabe.Medium_Such_Dichte_IN = 0
                End If
            End If
        End If
        ' Repeated outside the lookup, so that the exact-match path and the no-neighbour path also
        ' end with Dichte_kum in Medium_Such_Dichte_IN for gas media that carry the normzustand
        ' flag.
        If DRP_Eingabe.Messstoff_Gas And Gas = True Then
            DRP_Eingabe.Medium_Such_Dichte_IN = Dichte_kum
        End If
        Return 0
' Reached only by GoTo. It clears the density, viscosity and vapour pressure fields so that a
' failed range check leaves no earlier result behind, then returns the code.
Fehlermeldung:
        DRP_Eingabe.Viskosität = 0
        DRP_Eingabe.Medium_Sat_Dampfdruck = 0
        DRP_Eingabe.Dichte_IN = 0
        DRP_Eingabe.Dichte = 0
        DRP_Eingabe.Medium_Such_Dichte = 0
        DRP_Eingabe.Medium_such_Visk = 0
        Return Fehler
    End Function
    ''' <summary>
    ''' Selects the medium by name, loads its preset values into DRP_Eingabe and sets Dichte,
    ''' Viskosität and Medium_Sat_Dampfdruck at SuchTemperatur. Range and phase problems are
    ''' reported through Meldungen_Löschen, Meldungen_Anzeigen and Meldungen_Fenster_aktiv before
    ''' the fields are zeroed; no code is returned to the caller.
    ''' </summary>
    Public Sub suche_Medium_Kenndaten(ByVal Bez As String, ByVal SuchTemperatur As Double, ByVal Ist_gas As Boolean)
        Dim ID As Long
        Dim DPS_ku, DPS_go As Double
        Dim Temp_ku, Temp_go As Double
        Dim Dichte_ku, Dichte_gd, Viskositaet_ku, Viskositaet_go As Double
        Dim nichtDaten As Boolean
        Fehlermeldung_aktiv = False
        ' Sprache picks the name column, and quotes in the name are doubled so the filter literal
        ' stays valid. Any other Sprache value keeps the previous filter.
        Select Case Sprache
            Case 0
                Dataview_Medium_Temp.RowFilter = "Bezeichnung_D='" + Bez.Trim.Replace("'", "''") + "'"
            Case 1
                Dataview_Medium_Temp.RowFilter = "Bezeichnung_E='" + Bez.Trim.Replace("'", "''") + "'"
            Case 2
                Dataview_Medium_Temp.RowFilter = "Bezeichnung_F='" + Bez.Trim.Replace("'", "''") + "'"
        End Select
        ' Exactly one match is needed. None or several matches switch to manual entry with ID 0,
        ' which then filters the Kenndaten rows to idm 0.
        If Dataview_Medium_Temp.Count = 1 Then
            ID = Dataview_Medium_Temp.Item(0).Row.Item("ID")
            DRP_Eingabe.Messstoff_Bezugszustand = Dataview_Medium_Temp.Item(0).Row.Item("Normzustand")
            DRP_Eingabe.Messstoff_Vorgabe_Temp = Dataview_Medium_Temp.Item(0).Row.Item("vorwahl_grd_C")
            DRP_Eingabe.Medium_Krit_Temp = Dataview_Medium_Temp.Item(0).Row.Item("krit_temp")
            DRP_Eingabe.Messstoff_Vorgabe_Druck = Dataview_Medium_Temp.Item(0).Row.Item("vorwahl_bar")
            ' When Fenberix_Auswahl is set and the medium is a gas, the preset pressure is raised
            ' to at least 1.5. For example, 1.0 becomes 1.5.
            If Fenberix_Auswahl And DRP_Eingabe.Messstoff_Gas = True Then
                If DRP_Eingabe.Messstoff_Vorgabe_Druck < 1.5 Then
                    DRP_Eingabe.Messstoff_Vorgabe_Druck = 1.5
                End If
            End If
            ' With temp_vorwahl set, the medium's preset temperature replaces the caller's
            ' SuchTemperatur for every lookup that follows.
            If temp_vorwahl Then SuchTemperatur = DRP_Eingabe.Messstoff_Vorgabe_Temp
            DRP_Eingabe.Medium_Hand = False
        Else
            ID = 0
            DRP_Eingabe.Medium_Hand = True
        End If
        Dataview_Medium_Kenndaten = New System.Data.DataView(Dataset_DRP.Tables("Messstoff_temp_Kenndaten"), "idm=" & ID.ToString, "Temperatur", DataViewRowState.CurrentRows)
        Dataview_Medium_Kenndaten.Sort = "Temperatur"
        ' Range checks run only when the medium has rows, and Fehlermeldung_aktiv records that a
        ' range message was shown.
        If Dataview_Medium_Kenndaten.Count > 0 Then
            DRP_Eingabe.Medium_Temp_min = Dataview_Medium_Kenndaten.Item(0).Row.Item("Temperatur")
            DRP_Eingabe.Medium_Temp_max = Dataview_Medium_Kenndaten.Item(Dataview_Medium_Kenndaten.Count - 1).Row.Item("Temperatur")
            If Not Ist_gas Then
                If SuchTemperatur < DRP_Eingabe.Medium_Temp_min Then
                    Fehlermeldung_aktiv = True
                    Meldungen_Löschen()
                    Meldungen_Anzeigen(1, DRP_Eingabe.Medium_Temp_min, 0)
                    Meldungen_Fenster_aktiv()
                    GoTo Fehlermeldung
                ElseIf SuchTemperatur > DRP_Eingabe.Medium_Temp_max Then
                    Fehlermeldung_aktiv = True
                    Meldungen_Löschen()
                    Meldungen_Anzeigen(35, 0, 0)
                    Meldungen_Fenster_aktiv()
                    GoTo Fehlermeldung
                End If
            End If
            ' Gas above the range shows message 1 with both limits; gas below the range shows
            ' message 36.
            If Ist_gas Then
                If SuchTemperatur > DRP_Eingabe.Medium_Temp_max Then
                    Fehlermeldung_aktiv = True
                    Meldungen_Löschen()
                    Meldungen_Anzeigen(1, DRP_Eingabe.Medium_Temp_min, DRP_Eingabe.Medium_Temp_max)
                    Meldungen_Fenster_aktiv()
                    GoTo Fehlermeldung
                ElseIf SuchTemperatur < DRP_Eingabe.Medium_Temp_min Then
                    Fehlermeldung_aktiv = True
                    Meldungen_Löschen()
                    Meldungen_Anzeigen(36, 0, 0)
                    Meldungen_Fenster_aktiv()
                    GoTo Fehlermeldung
                End If
            End If
        End If
        Dataview_Medium_Kenndaten.RowFilter = " Temperatur =" + Str(SuchTemperatur) + " and idm=" + ID.ToString
        If Dataview_Medium_Kenndaten.Count > 0 Then
            If Ist_gas Then
                ' Gas density is scaled by Druck_Bezug / 1.013 before Dichte_IN and Dichte_rel are
                ' derived from it.
                DRP_Eingabe.Dichte = Dataview_Medium_Kenndaten.Item(0).Row.Item("Dichte") * DRP_Eingabe.Druck_Bezug / 1.013
                DRP_Eingabe.Dichte_IN = DRP_Eingabe.Dichte * Umrechnung_Norm_Betrieb(DRP_Eingabe.Temperatur_Bezug, DRP_Eingabe.Druck_Bezug)
                'Macht in Medium Daten auslesen neu keinen Sinn!!!
                DRP_Eingabe.Dichte_rel = DRP_Eingabe.Dichte * Umrechnung_Bezug_Betrieb(DRP_Eingabe.Temperatur_Bezug, DRP_Eingabe.Druck_Bezug, Temp_rel_C(DRP_Eingabe.Bezug_ID), Druck_rel_bar(DRP_Eingabe.Bezug_ID))
            Else
                DRP_Eingabe.Dichte = Dataview_Medium_Kenndaten.Item(0).Row.Item("Dichte")
            End If
            DRP_Eingabe.Viskosität = Dataview_Medium_Kenndaten.Item(0).Row.Item("Viskositaet")
            DRP_Eingabe.Medium_Sat_Dampfdruck = Dataview_Medium_Kenndaten.Item(0).Row.Item("Sat_Dampfdruck")
        Else
            Dataview_Medium_Kenndaten.RowFilter = " Temperatur <" + Str(SuchTemperatur) + " and idm=" + ID.ToString
            If Dataview_Medium_Kenndaten.Count > 0 Then
                Temp_ku = Dataview_Medium_Kenndaten.Item(Dataview_Medium_Kenndaten.Count - 1).Row.Item("Temperatur")
                Dichte_ku = Dataview_Medium_Kenndaten.Item(Dataview_Medium_Kenndaten.Count - 1).Row.Item("Dichte")
                Viskositaet_ku = Dataview_Medium_Kenndaten.Item(Dataview_Medium_Kenndaten.Count - 1).Row.Item("Viskositaet")
                DPS_ku = Dataview_Medium_Kenndaten.Item(Dataview_Medium_Kenndaten.Count - 1).Row.Item("Sat_Dampfdruck")
            Else
                nichtDaten = True
            End If
            Dataview_Medium_Kenndaten.RowFilter = " Temperatur >" + Str(SuchTemperatur) + " and idm=" + ID.ToString
            If Dataview_Medium_Kenndaten.Count > 0 Then
                Temp_go = Dataview_Medium_Kenndaten.Item(0).Row.Item("Temperatur")
                Dichte_gd = Dataview_Medium_Kenndaten.Item(0).Row.Item("Dichte")
                Viskositaet_go = Dataview_Medium_Kenndaten.Item(0).Row.Item("Viskositaet")
                DPS_go = Dataview_Medium_Kenndaten.Item(0).Row.Item("Sat_Dampfdruck")
            Else
                nichtDaten = True
            End If
            If Not nichtDaten Then
                ' Uses the same neighbour selection as Medium_Daten_auslesen_neu. For gas, the
                ' scaling and Dichte_IN are applied only after the value from abrox is stored.
                DRP_Eingabe.Dichte = abrox(SuchTemperatur, Temp_ku, Temp_go, Dichte_ku, Dichte_gd)
                If Ist_gas Then
                    DRP_Eingabe.Dichte = DRP_Eingabe.Dichte * DRP_Eingabe.Druck_Bezug / 1.013
                    DRP_Eingabe.Dichte_IN = DRP_Eingabe.Dichte * Umrechnung_Norm_Betrieb(DRP_Eingabe.Temperatur_Bezug, DRP_Eingabe.Druck_Bezug)
                End If
                DRP_Eingabe.Viskosität = abrox(SuchTemperatur, Temp_ku, Temp_go, Viskositaet_ku, Viskositaet_go)
                DRP_Eingabe.Medium_Sat_Dampfdruck = abrox(SuchTemperatur, Temp_ku, Temp_go, DPS_ku, DPS_go)
            Else
                DRP_Eingabe.Dichte_IN = 0
                DRP_Eingabe.Dichte_rel = 0
            End If
        End If
        ' Phase check against the vapour pressure: a liquid needs Druck_Bezug strictly above
        ' Medium_Sat_Dampfdruck, and a gas needs at most that value. For example, a vapour
        ' pressure of 2 with a Druck_Bezug of 2 fails for a liquid and passes for a gas.
        If Not Ist_gas Then
            If DRP_Eingabe.Druck_Bezug <= DRP_Eingabe.Medium_Sat_Dampfdruck Then
                Meldungen_Löschen()
                Meldungen_Anzeigen(35, 0, 0)
                Meldungen_Fenster_aktiv()
                GoTo Fehlermeldung
            End If
        End If
        If Ist_gas Then
            If DRP_Eingabe.Druck_Bezug > DRP_Eingabe.Medium_Sat_Dampfdruck Then
                Meldungen_Löschen()
                Meldungen_Anzeigen(36, 0, 0)
                Meldungen_Fenster_aktiv()
                GoTo Fehlermeldung
            End If
        End If
        Exit Sub
' Zeroes the result fields, while Medium_Temp_min/max and the preset values read above stay set.
Fehlermeldung:
        DRP_Eingabe.Viskosität = 0
        DRP_Eingabe.Medium_Sat_Dampfdruck = 0
        DRP_Eingabe.Dichte_IN = 0
        DRP_Eingabe.Dichte = 0
    End Sub
    ''' <summary>
    ''' A simpler lookup with the same name selection and neighbour search, but with no range or
    ''' phase checks, no messages and no vapour pressure.
    ''' </summary>
    Public Sub suche_Medium_Kenndaten_alt(ByVal Bez As String, ByVal SuchTemperatur As Double, ByVal Ist_gas As Boolean)
        Select Case Sprache
            Case 0
                Dataview_Medium_Temp.RowFilter = "Bezeichnung_D='" + Bez.Trim.Replace("'", "''") + "'"
            Case 1
                Dataview_Medium_Temp.RowFilter = "Bezeichnung_E='" + Bez.Trim.Replace("'", "''") + "'"
            Case 2
                Dataview_Medium_Temp.RowFilter = "Bezeichnung_F='" + Bez.Trim.Replace("'", "''") + "'"
        End Select
        Dim ID As Long
        Dim Temp_ku, Temp_go As Double
        Dim Dichte_ku, Dichte_gd, Viskositaet_ku, Viskositaet_go As Double
        Dim nichtDaten As Boolean
        If Dataview_Medium_Temp.Count = 1 Then
            ID = Dataview_Medium_Temp.Item(0).Row.Item("ID")
            DRP_Eingabe.Medium_Hand = False
        Else
            ID = 0
            DRP_Eingabe.Medium_Hand = True
        End If
        ' Gas data is always read at 0 °C here. The tabulated value goes to Dichte_IN, and Dichte
        ' is obtained by dividing by Umrechnung_Norm_Betrieb, whereas suche_Medium_Kenndaten
        ' multiplies.
        If Ist_gas Then SuchTemperatur = 0
        Dataview_Medium_Kenndaten = New System.Data.DataView(Dataset_DRP.Tables("Messstoff_temp_Kenndaten"), "idm=" & ID.ToString, "Temperatur", DataViewRowState.CurrentRows)
        Dataview_Medium_Kenndaten.Sort = "Temperatur"
        If Dataview_Medium_Kenndaten.Count > 0 Then
            DRP_Eingabe.Medium_Temp_min = Dataview_Medium_Kenndaten.Item(0).Row.Item("Temperatur")
            DRP_Eingabe.Medium_Temp_max = Dataview_Medium_Kenndaten.Item(Dataview_Medium_Kenndaten.Count - 1).Row.Item("Temperatur")
        End If
        Dataview_Medium_Kenndaten.RowFilter = " Temperatur =" + Str(SuchTemperatur) + " and idm=" + ID.ToString
        If Dataview_Medium_Kenndaten.Count > 0 Then
            If Ist_gas Then
                DRP_Eingabe.Dichte_IN = Dataview_Medium_Kenndaten.Item(0).Row.Item("Dichte")
                DRP_Eingabe.Dichte = DRP_Eingabe.Dichte_IN / Umrechnung_Norm_Betrieb(DRP_Eingabe.Temperatur_Bezug, DRP_Eingabe.Druck_Bezug)
            Else
                DRP_Eingabe.Dichte = Dataview_Medium_Kenndaten.Item(0).Row.Item("Dichte")
            End If
            DRP_Eingabe.Viskosität = Dataview_Medium_Kenndaten.Item(0).Row.Item("Viskositaet")
        Else
            Dataview_Medium_Kenndaten.RowFilter = " Temperatur <" + Str(SuchTemperatur) + " and idm=" + ID.ToString
            If Dataview_Medium_Kenndaten.Count > 0 Then
                Temp_ku = Dataview_Medium_Kenndaten.Item(Dataview_Medium_Kenndaten.Count - 1).Row.Item("Temperatur")
                Dichte_ku = Dataview_Medium_Kenndaten.Item(Dataview_Medium_Kenndaten.Count - 1).Row.Item("Dichte")
                Viskositaet_ku = Dataview_Medium_Kenndaten.Item(Dataview_Medium_Kenndaten.Count - 1).Row.Item("Viskositaet")
            Else
                nichtDaten = True
            End If
            Dataview_Medium_Kenndaten.RowFilter = " Temperatur >" + Str(SuchTemperatur) + " and idm=" + ID.ToString
            If Dataview_Medium_Kenndaten.Count > 0 Then
                Temp_go = Dataview_Medium_Kenndaten.Item(0).Row.Item("Temperatur")
                Dichte_gd = Dataview_Medium_Kenndaten.Item(0).Row.Item("Dichte")
                Viskositaet_go = Dataview_Medium_Kenndaten.Item(0).Row.Item("Viskositaet")
            Else
                nichtDaten = True
            End If
            ' Without both neighbours, Dichte and Viskosität keep their previous values and only
            ' Dichte_IN is reset.
            If Not nichtDaten Then
                DRP_Eingabe.Dichte = abrox(SuchTemperatur, Temp_ku, Temp_go, Dichte_ku, Dichte_gd)
                DRP_Eingabe.Viskosität = abrox(SuchTemperatur, Temp_ku, Temp_go, Viskositaet_ku, Viskositaet_go)
            Else
                DRP_Eingabe.Dichte_IN = 0
            End If
        End If
    End Sub
    Public Sub Einheiten_DB_medium_festlegen_()

    End Sub
    ''' <summary>
    ''' Loads the uebergabe_V records with Freigabe=0, ordered by Kundennr, into Dataset_DRP and
    ''' returns their count. If any step raises an error, it shows a message box and returns -1
    ''' instead.
    ''' </summary>
    Public Function Anbinden_Uebergabe_von_V_offen() As Integer
        On Error GoTo Fehler
        DataAdapter_drp = New OdbcDataAdapter("SELECT * FROM uebergabe_V where Freigabe=0 ORDER By Kundennr", Dataconnector_drp8)
        ' The command builder derives insert, update and delete commands from the select, so
        ' changes to the table can be written back through DataAdapter_drp.
        CB_DRP2 = New System.Data.Odbc.OdbcCommandBuilder(DataAdapter_drp)
        ' FillSchema creates the table with the source's columns and keys on first use. Clear then
        ' drops the rows from an earlier call, so records released since then do not linger after
        ' the new Fill.
        DataAdapter_drp.FillSchema(Dataset_DRP, SchemaType.Source, "uebergabe_V")
        Dataset_DRP.Tables("uebergabe_V").Clear()
        DataAdapter_drp.Fill(Dataset_DRP, "uebergabe_V")
        ' With an empty filter and sort, the view shows all loaded rows in query order.
        Dataview_Uebergabe_von_V = New System.Data.DataView(Dataset_DRP.Tables("uebergabe_V"), "", "", System.Data.DataViewRowState.CurrentRows)
        Return Dataview_Uebergabe_von_V.Count
Fehler:
        MsgBox("Error open Table : Uebergabe_von_V")
        Return -1
    End Function
End Module
