' Converts user entries into reference values, sizes a flow meter for each tube combination, and
' builds the option lists for the model codes. All routines share module-level state: the input
' record DRP_Eingabe, the per-row record DRP_Berechnung, and DataViews and DataTables over
' Dataset_DRP. The conversions look up factor rows by unit label, and Qmax_Umrechnung needs the
' Temperatur_Bezug, Druck_Bezug and Dichte_bezug set by the earlier conversions. For one Rohrkombi
' row, Zuordnen_Rohrkombi_DRP_Berechnung fills DRP_Berechnung, Berechnung_vorgabe fills the Hvm
' curve and IM_MAX, Berechnung_Betrieb writes the range and scale type back to the row, and
' Berechnung_Vor_Skalenteilung turns rows of the top type into display rows. The
' berechne/Berechnen routines rebuild selection tables, the suche functions map a chosen label
' back to IDs and codes, and Sprache 0, 1 or 2 picks the _D, _E or _F label columns.
Imports System.Math

Module rechenroutinen


    ''' <summary>
    ''' Linear interpolation of Y at Ist_X on the line through (Ref1_X, Ref1_Y) and (Ref2_x,
    ''' Ref2_Y). Ist_X outside the two points extrapolates and nothing is clamped. Equal Y values or
    ''' equal X values return Ref1_Y, which also avoids a division by zero. Example: Ist_X 5 between
    ''' (0, 2) and (10, 4) gives 5/10*2+2 = 3.
    ''' </summary>
    Public Function abrox(ByVal Ist_X As Double, ByVal Ref1_X As Double, ByVal Ref2_x As Double, ByVal Ref1_Y As Double, ByVal Ref2_Y As Double) As Double

        ' Ref1_X<Ist_X<Ref2_x:
        'Abrox=ref1_y+(ist_x-ref1_x)/(ref2_x-ref1_x)*(ref2_y-ref1_y)
        If Ref1_Y = Ref2_Y Or Ref2_x = Ref1_X Then
            abrox = Ref1_Y
        Else
            abrox = (Ist_X - Ref1_X) / (Ref2_x - Ref1_X) * (Ref2_Y - Ref1_Y) + Ref1_Y
            ' An interpolated value of exactly 0 is reported as Ref1_Y instead, so a line that
            ' truly crosses zero at Ist_X yields Ref1_Y there.
            If abrox = 0 Then abrox = Ref1_Y
        End If


    End Function
    ''' <summary>
    ''' Interpolates on log-log axes: a straight line between (log Ref1_X, log Ref1_Y) and (log
    ''' Ref2_x, log Ref2_Y) is evaluated at log Ist_X, and the result is raised back as 10^zw. All X
    ''' and Y values must be positive, because Math.Log10 gives NaN for negative input and negative
    ''' infinity for 0. Example: points (1, 10) and (100, 1000) with Ist_X 10 give 1 - (1-3)/(2-0)*1
    ''' = 2, result 100. Berechnung_vorgabe and Berechnung_Betrieb call it with Rubbel column values
    ''' as X and Kennfeld alpha values as Y.
    ''' </summary>
    Public Function abrox_log(ByVal Ist_X As Double, ByVal Ref1_X As Double, ByVal Ref2_x As Double, ByVal Ref1_Y As Double, ByVal Ref2_Y As Double) As Double

        ' Ref1_X<Ist_X<Ref2_x:
        'Abrox=ref1_y+(ist_x-ref1_x)/(ref2_x-ref1_x)*(ref2_y-ref1_y)
        Dim zw As Double

        If Ref1_Y = Ref2_Y Or Ref2_x = Ref1_X Then
            abrox_log = Ref1_Y
        Else
            zw = Math.Log10(Ref1_Y) - (Math.Log10(Ref1_Y) - Math.Log10(Ref2_Y)) / (Math.Log10(Ref2_x) - Math.Log10(Ref1_X)) * (Math.Log10(Ist_X) - Math.Log10(Ref1_X))
            ' zw = 0 means an interpolated value of 1. It is replaced by Ref1_Y, mirroring the
            ' zero rule in abrox.
            If zw = 0 Then
                abrox_log = Ref1_Y
            Else
                abrox_log = 10 ^ zw

            End If

        End If


    End Function
#Region "Berechnungsroutinen"
    ''' <summary>
    ''' Returns True only when the medium is not entered by hand (Medium_Hand False) and
    ''' Temperatur_Bezug lies outside the inclusive range Medium_Temp_min to Medium_Temp_max. A
    ''' hand-entered medium gives False. Temperatur_Bezug holds the °C value that Temp_umrechnung
    ''' sets.
    ''' </summary>
    Public Function Medium_Temp_prüfung_grenzen() As Boolean
        Dim Temp_ueberschritten As Boolean = False
        If Not DRP_Eingabe.Medium_Hand Then
            If DRP_Eingabe.Temperatur_Bezug >= DRP_Eingabe.Medium_Temp_min And DRP_Eingabe.Temperatur_Bezug <= DRP_Eingabe.Medium_Temp_max Then
                Temp_ueberschritten = False
            Else
                Temp_ueberschritten = True

            End If
        End If
        Medium_Temp_prüfung_grenzen = Temp_ueberschritten
    End Function
    ''' <summary>
    ''' Runs the same range test as Medium_Temp_prüfung_grenzen on the same DRP_Eingabe fields.
    ''' </summary>
    Public Function Medium_Temp_prüfung() As Boolean
        Dim Temp_ueberschritten As Boolean = False
        If Not DRP_Eingabe.Medium_Hand Then
            If DRP_Eingabe.Temperatur_Bezug >= DRP_Eingabe.Medium_Temp_min And DRP_Eingabe.Temperatur_Bezug <= DRP_Eingabe.Medium_Temp_max Then
                Temp_ueberschritten = False
            Else
                Temp_ueberschritten = True
                Temp_ueberschritten = False

            End If
        End If
        Medium_Temp_prüfung = Temp_ueberschritten
    End Function
    ''' <summary>
    ''' Normalises the entered temperature to °C in Temperatur_Bezug and records the unit as
    ''' Temperatur_ID 1 (°C), 2 (°F) or 3 (K). A unit string other than these three exact labels
    ''' changes neither field, so the previous values remain. Examples: 212 °F gives (212-32)*5/9 =
    ''' 100, and 300 K gives 26.85.
    ''' </summary>
    Public Sub Temp_umrechnung(ByVal Temp_aktuell As Double, ByVal Temp_Einheit As String)
        Select Case Temp_Einheit
            Case "°C"

                DRP_Eingabe.Temperatur_Bezug = Temp_aktuell
                DRP_Eingabe.Temperatur_ID = 1
            Case "°F"
                DRP_Eingabe.Temperatur_Bezug = (Temp_aktuell - 32) * 5 / 9
                DRP_Eingabe.Temperatur_ID = 2
            Case "K"
                DRP_Eingabe.Temperatur_Bezug = Temp_aktuell - 273.15
                DRP_Eingabe.Temperatur_ID = 3

        End Select

    End Sub
    ''' <summary>
    ''' Converts a base viscosity back into the unit named in DRP_Eingabe.Viskosität_Einheit, the
    ''' inverse of Viskositaet_zu_mPas. It divides by the unit's Faktor and, for units whose
    ''' Dynamisch flag is False, also by Dichte_bezug. Example: 1.8 with Faktor 1, not dynamic,
    ''' Dichte_bezug 0.9 gives 2. The unit must match exactly one row; an empty or unmatched unit
    ''' returns 0 and leaves the stored factor, flag and ID unchanged.
    ''' </summary>
    Public Function Viskosität_umrechnung_medium(ByVal Visk_grund As Double) As Double
        Dim F As Double
        Dim dynamisch As Boolean

        If DRP_Eingabe.Viskosität_Einheit <> "" Then
            ' The filter is set on the shared Dataview_Viskosität_temp and stays set after the
            ' call, and each viscosity routine here sets its own filter before reading. Trim
            ' removes padding from the stored label before the exact comparison.
            Dataview_Viskosität_temp.RowFilter = "Bezeichnung='" & Trim(DRP_Eingabe.Viskosität_Einheit) & "'"
            If Dataview_Viskosität_temp.Count = 1 Then
                F = Dataview_Viskosität_temp(0).Row("Faktor")
                dynamisch = Dataview_Viskosität_temp(0).Row("Dynamisch")
                DRP_Eingabe.Viskosität_Einheit_F = F
                DRP_Eingabe.Viskosität_Einheit_Dynamisch = dynamisch
                DRP_Eingabe.Viskosität_Einheit_ID = Dataview_Viskosität_temp(0).Row("ID")
                If dynamisch = False Then
                    Viskosität_umrechnung_medium = Visk_grund / F / DRP_Eingabe.Dichte_bezug
                Else
                    Viskosität_umrechnung_medium = Visk_grund / F

                End If

            End If
        End If

Exit_:

    End Function
    ''' <summary>
    ''' Multiplies by the unit factor and, for non-dynamic units, also by Dichte_bezug. It
    ''' returns 0 for an empty or unmatched unit and does not update Viskosität_Einheit_ID.
    ''' </summary>
    Public Function Viskositaet_zu_mPas(ByVal wert As Double, ByVal Einheit As String) As Double
        ' The factor and Dynamisch flag of the matched unit overwrite Viskosität_Einheit_F and
        ' Viskosität_Einheit_Dynamisch, so after a call they describe this Einheit rather than the
        ' one selected in DRP_Eingabe.
        Dim F As Double
        Dim dynamisch As Boolean
        If Einheit <> "" Then
            Dataview_Viskosität_temp.RowFilter = "Bezeichnung='" & Trim(Einheit) & "'"
            If Dataview_Viskosität_temp.Count = 1 Then
                F = Dataview_Viskosität_temp(0).Row("Faktor")
                dynamisch = Dataview_Viskosität_temp(0).Row("Dynamisch")
                DRP_Eingabe.Viskosität_Einheit_F = F
                DRP_Eingabe.Viskosität_Einheit_Dynamisch = dynamisch
                If dynamisch = False Then
                    Viskositaet_zu_mPas = wert * F * DRP_Eingabe.Dichte_bezug
                Else
                    Viskositaet_zu_mPas = wert * F
                End If
            End If
        End If
Exit_:
    End Function
    ''' <summary>
    ''' Converts in two passes: first into the base value as Viskositaet_zu_mPas does, then out of
    ''' it as Viskosität_umrechnung_medium does. Example: 10 in a dynamic unit with Faktor 1,
    ''' converted to a non-dynamic unit with Faktor 1 at Dichte_bezug 0.8, gives 10 and then
    ''' 10/1/0.8 = 12.5. An empty or unmatched source unit leaves temp at 0, so the result is 0, and
    ''' an unmatched target returns 0. Afterwards Viskosität_Einheit_F and _Dynamisch describe the
    ''' target unit.
    ''' </summary>
    Public Function Viskositaet_Einheit_zu_Einheit(ByVal wert As Double, ByVal Einheit_von As String, ByVal Einheit_nach As String) As Double
        Dim F As Double
        Dim dynamisch As Boolean
        Dim temp As Double

        If Einheit_von <> "" Then
            Dataview_Viskosität_temp.RowFilter = "Bezeichnung='" & Trim(Einheit_von) & "'"
            If Dataview_Viskosität_temp.Count = 1 Then
                F = Dataview_Viskosität_temp(0).Row("Faktor")
                dynamisch = Dataview_Viskosität_temp(0).Row("Dynamisch")
                DRP_Eingabe.Viskosität_Einheit_F = F
                DRP_Eingabe.Viskosität_Einheit_Dynamisch = dynamisch
                If dynamisch = False Then

                    temp = wert * F * DRP_Eingabe.Dichte_bezug
                Else
                    temp = wert * F
                End If
            End If
        End If
        'nach einheit
        If Einheit_nach <> "" Then
            Dataview_Viskosität_temp.RowFilter = "Bezeichnung='" & Trim(Einheit_nach) & "'"
            If Dataview_Viskosität_temp.Count = 1 Then
                F = Dataview_Viskosität_temp(0).Row("Faktor")
                dynamisch = Dataview_Viskosität_temp(0).Row("Dynamisch")
                DRP_Eingabe.Viskosität_Einheit_F = F
                DRP_Eingabe.Viskosität_Einheit_Dynamisch = dynamisch
                If dynamisch = False Then
                    Viskositaet_Einheit_zu_Einheit = temp / F / DRP_Eingabe.Dichte_bezug
                Else
                    Viskositaet_Einheit_zu_Einheit = temp / F

                End If
            End If

        End If

Exit_:

    End Function
    ''' <summary>
    ''' Sets Viskosität_bezug from the entered Viskosität: the value times the unit Faktor, and for
    ''' non-dynamic units also times Dichte_bezug, so Dichte_Umrechnung must run first for those
    ''' units. Example: 2 with Faktor 1, non-dynamic, Dichte_bezug 0.9 gives 1.8. Without exactly
    ''' one unit match, Viskosität_bezug keeps its old value. Berechnung_Betrieb forms RUb from
    ''' Viskosität_bezug.
    ''' </summary>
    Public Sub Viskosität_umrechnung()
        Dim F As Double
        Dim dynamisch As Boolean

        If DRP_Eingabe.Viskosität_Einheit <> "" Then
            Dataview_Viskosität_temp.RowFilter = "Bezeichnung='" & Trim(DRP_Eingabe.Viskosität_Einheit) & "'"
            If Dataview_Viskosität_temp.Count = 1 Then
                F = Dataview_Viskosität_temp(0).Row("Faktor")
                dynamisch = Dataview_Viskosität_temp(0).Row("Dynamisch")
                DRP_Eingabe.Viskosität_Einheit_F = F
                DRP_Eingabe.Viskosität_Einheit_Dynamisch = dynamisch


                DRP_Eingabe.Viskosität_bezug = DRP_Eingabe.Viskosität * F
                If dynamisch = False Then
                    DRP_Eingabe.Viskosität_bezug = DRP_Eingabe.Viskosität_bezug * DRP_Eingabe.Dichte_bezug
                End If
            End If
            ' The test also runs when the unit lookup found no row, and then checks the value from
            ' an earlier call. Only the entered Viskosität is reset, not Viskosität_bezug.
            If DRP_Eingabe.Viskosität_bezug < 0 Then
                DRP_Eingabe.Viskosität = 0
            End If
        End If

Exit_:

    End Sub
    ''' <summary>
    ''' Entry value to base value, delegated entirely to Viskosität_umrechnung.
    ''' </summary>
    Public Sub Viskosität_Umrechnen_WERT_zu_mPAS()
        Call Viskosität_umrechnung()

    End Sub
    ''' <summary>
    ''' Overwrites the entered Viskosität with the result of Viskosität_umrechnung_Wert, which
    ''' treats the current Viskosität as a base value and divides it back into the selected unit.
    ''' </summary>
    Public Sub Viskosität_Umrechnen_mPAS_zu_WERT()
        DRP_Eingabe.Viskosität = Viskosität_umrechnung_Wert()
    End Sub
    ''' <summary>
    ''' Inverse of Viskosität_umrechnung applied to DRP_Eingabe.Viskosität: divide by Faktor and,
    ''' for non-dynamic units, also by Dichte_bezug. It returns 0 for an empty or unmatched unit and
    ''' stores nothing in DRP_Eingabe. Example: 1.8 with Faktor 1, non-dynamic, Dichte_bezug 0.9
    ''' gives 2.
    ''' </summary>
    Public Function Viskosität_umrechnung_Wert() As Double
        Dim F As Double
        Dim dynamisch As Boolean
        Dim Wert As Double = 0

        If DRP_Eingabe.Viskosität_Einheit <> "" Then
            Dataview_Viskosität_temp.RowFilter = "Bezeichnung='" & Trim(DRP_Eingabe.Viskosität_Einheit) & "'"
            If Dataview_Viskosität_temp.Count = 1 Then
                F = Dataview_Viskosität_temp(0).Row("Faktor")
                dynamisch = Dataview_Viskosität_temp(0).Row("Dynamisch")
                If dynamisch = False Then
                    Wert = DRP_Eingabe.Viskosität / DRP_Eingabe.Dichte_bezug / F
                Else
                    Wert = DRP_Eingabe.Viskosität / F
                End If
            End If
        End If

Exit_:
        Viskosität_umrechnung_Wert = Wert
    End Function
    ''' <summary>
    ''' Sets Dichte_bezug to Dichte times the Faktor of the row whose Bezeichnung equals
    ''' Dichte_Einheit, and stores that row's ID. The label is not trimmed here, unlike the
    ''' viscosity and pressure lookups, so it must match exactly. With no single match both fields
    ''' keep their previous values. Qmax_Umrechnung, Berechnung_Betrieb and the non-dynamic
    ''' viscosity units all use Dichte_bezug.
    ''' </summary>
    Public Sub Dichte_Umrechnung()
        Dataview_Dichte_Temp.RowFilter = "Bezeichnung='" & DRP_Eingabe.Dichte_Einheit & "'"
        If Dataview_Dichte_Temp.Count = 1 Then
            Dim F As Double = Dataview_Dichte_Temp(0).Row("Faktor")
            DRP_Eingabe.Dichte_Einheit_ID = Dataview_Dichte_Temp(0).Row("ID")
            DRP_Eingabe.Dichte_bezug = DRP_Eingabe.Dichte * F
        End If


Exit_:
    End Sub
    ''' <summary>
    ''' Returns Dichte_bezug divided by the Faktor of DRP_Eingabe.Dichte_Einheit, the inverse of
    ''' Dichte_Umrechnung, or 0 when the unit does not match exactly once. Example: Dichte_bezug 900
    ''' with Faktor 1000 gives 0.9.
    ''' </summary>
    Public Function Dichte_umrechnung_Wert(ByVal Einheit) As Double
        Dim Wert As Double = 0
        Dataview_Dichte_Temp.RowFilter = "Bezeichnung='" & DRP_Eingabe.Dichte_Einheit & "'"
        If Dataview_Dichte_Temp.Count = 1 Then
            Dim F As Double = Dataview_Dichte_Temp(0).Row("Faktor")
            Wert = DRP_Eingabe.Dichte_bezug / F

        End If
        Dichte_umrechnung_Wert = Wert

    End Function
    ''' <summary>
    ''' Applies the same inverse to a given base density dichte_grund, returning 0 when the unit
    ''' does not match exactly once. Example: 1.2 with Faktor 0.001 gives 1200.
    ''' </summary>
    Public Function Dichte_umrechnung_Medium(ByVal dichte_grund As Double) As Double
        Dim Wert As Double = 0
        Dataview_Dichte_Temp.RowFilter = "Bezeichnung='" & DRP_Eingabe.Dichte_Einheit & "'"
        If Dataview_Dichte_Temp.Count = 1 Then
            Dim F As Double = Dataview_Dichte_Temp(0).Row("Faktor")
            Wert = dichte_grund / F

        End If
        Dichte_umrechnung_Medium = Wert

    End Function

    ''' <summary>
    ''' Stores the factor for the pressure-loss display unit RA_Umrechnung_p2_Einheit. An unmatched
    ''' label keeps the previous factor.
    ''' </summary>
    Public Sub Druckverlust_umrechnung()
        Dataview_druck_Temp.RowFilter = "Bezeichnung='" & Trim(DRP_Eingabe.RA_Umrechnung_p2_Einheit) & "'"
        If Dataview_druck_Temp.Count = 1 Then
            DRP_Eingabe.RA_Umrechnung_p2_Faktor = Dataview_druck_Temp(0).Row("Faktor")
        End If
    End Sub
    ''' <summary>
    ''' Maps the accuracy label shown in the current language to its Nr, with Sprache picking the
    ''' label column _D, _E or _F. Any other Sprache value leaves the view's earlier RowFilter in
    ''' place, so the Count test then runs on that older filter. An empty label, or anything other
    ''' than a single match, leaves RA_Umrechnung_Genauigkeit_Nr unchanged.
    ''' </summary>
    Public Sub Genauigkeit_umrechnung()
        If DRP_Eingabe.RA_Umrechnung_Genauigkeit_Bezeichnung <> "" Then
            Select Case Sprache
                Case 0
                    Dataview_Fenberix_Genauigkeit_temp.RowFilter = "Bezeichnung_D='" & DRP_Eingabe.RA_Umrechnung_Genauigkeit_Bezeichnung & "'"
                Case 1
                    Dataview_Fenberix_Genauigkeit_temp.RowFilter = "Bezeichnung_E='" & DRP_Eingabe.RA_Umrechnung_Genauigkeit_Bezeichnung & "'"
                Case 2
                    Dataview_Fenberix_Genauigkeit_temp.RowFilter = "Bezeichnung_F='" & DRP_Eingabe.RA_Umrechnung_Genauigkeit_Bezeichnung & "'"
            End Select
            If Dataview_Fenberix_Genauigkeit_temp.Count = 1 Then
                DRP_Eingabe.RA_Umrechnung_Genauigkeit_Nr = Dataview_Fenberix_Genauigkeit_temp(0).Row("Nr")
            End If
        End If

Exit_:
    End Sub
    ''' <summary>
    ''' Stores the factor for the flow-velocity display unit. The factor stays unchanged when the
    ''' label does not match exactly once.
    ''' </summary>
    Public Sub StröhmungsGeschw_umrechnung()
        Dataview_Fenberix_Ströhmungsgeschw_temp.RowFilter = "Bezeichnung='" & Trim(DRP_Eingabe.RA_Umrechnung_v2_Einheit) & "'"
        If Dataview_Fenberix_Ströhmungsgeschw_temp.Count = 1 Then
            DRP_Eingabe.RA_Umrechnung_v2_Faktor = Dataview_Fenberix_Ströhmungsgeschw_temp(0).Row("Faktor")
        End If
    End Sub
    ''' <summary>
    ''' Builds Druck_Bezug from the entered Druck, its unit factor, and an offset ÜD from the
    ''' overpressure row picked by its label in the current language. A non-negative ÜD is added:
    ''' Druck 2, factor 1, ÜD 1 gives 3. A negative ÜD has the scaled pressure subtracted from its
    ''' magnitude: ÜD -1, Druck 0.2, factor 1 gives 1 - 0.2 = 0.8. An unmatched pressure unit sets
    ''' Druck_Bezug and Druck_Einheit_F to 1, and any exception is caught and ignored, keeping
    ''' whatever was assigned before it.
    ''' </summary>
    Public Sub Druck_umrechnung()
        Dim ÜD As Double
        Try
            If DRP_Eingabe.Druck_ÜD <> "" Then
                Select Case Sprache
                    Case 0
                        Dataview_Ueberdruck_temp.RowFilter = "Bezeichnung_D='" & Trim(DRP_Eingabe.Druck_ÜD) & "'"
                    Case 1
                        Dataview_Ueberdruck_temp.RowFilter = "Bezeichnung_E='" & Trim(DRP_Eingabe.Druck_ÜD) & "'"
                    Case 2
                        Dataview_Ueberdruck_temp.RowFilter = "Bezeichnung_F='" & Trim(DRP_Eingabe.Druck_ÜD) & "'"
                End Select
                If Dataview_Ueberdruck_temp.Count = 1 Then
                    ÜD = Dataview_Ueberdruck_temp(0).Row("UEDruck")
                    DRP_Eingabe.Druck_ÜD_ID = Dataview_Ueberdruck_temp(0).Row("NR")
                End If
            End If
            Dataview_druck_Temp.RowFilter = "Bezeichnung='" & Trim(DRP_Eingabe.Druck_Einheit) & "'"
            If Dataview_druck_Temp.Count = 1 Then
                DRP_Eingabe.Druck_Einheit_F = Dataview_druck_Temp(0).Row("Faktor")
                DRP_Eingabe.Druck_Einheit_id = Dataview_druck_Temp(0).Row("ID")
                If ÜD < 0 Then
                    DRP_Eingabe.Druck_Bezug = -1 * ÜD - DRP_Eingabe.Druck * DRP_Eingabe.Druck_Einheit_F
                Else
                    DRP_Eingabe.Druck_Bezug = DRP_Eingabe.Druck * DRP_Eingabe.Druck_Einheit_F + ÜD
                End If
            Else
                DRP_Eingabe.Druck_Bezug = 1
                DRP_Eingabe.Druck_Einheit_F = 1
            End If
        Catch

        End Try


Exit_:
    End Sub
    ''' <summary>
    ''' Reciprocal of Umrechnung_Norm_Betrieb, equal to Druck_akt / 1.013 * 273.15 / (Temp_akt +
    ''' 273.15) with Temp_akt in °C. Example: 2.026 at 0 °C gives 2. A zero pressure returns 0
    ''' instead of dividing by zero.
    ''' </summary>
    Public Function Umrechnung_Betrieb_Norm(ByVal Temp_akt As Double, ByVal Druck_akt As Double) As Double

        If Druck_akt <> 0 Then

            Umrechnung_Betrieb_Norm = 1 / (1.013 / Druck_akt * (Temp_akt + 273.15) / 273.15)
        Else
            Umrechnung_Betrieb_Norm = 0
        End If


    End Function
    ''' <summary>
    ''' Computes the factor 1.013 / Druck_akt * (Temp_akt + 273.15) / 273.15, which Qmax_Umrechnung
    ''' multiplies into the norm-referenced flow. Example: Druck_akt 2.026 gives 0.5 at 0 °C and 1
    ''' at 273.15 °C. Returns 0 when Druck_akt is 0.
    ''' </summary>
    Public Function Umrechnung_Norm_Betrieb(ByVal Temp_akt As Double, ByVal Druck_akt As Double) As Double

        If Druck_akt <> 0 Then

            Umrechnung_Norm_Betrieb = 1.013 / Druck_akt * (Temp_akt + 273.15) / 273.15
        Else
            Umrechnung_Norm_Betrieb = 0
        End If


    End Function
    ''' <summary>
    ''' Scales from a reference state (Druck_Bezug, Temp_Bezug) to the actual state: Druck_Bezug /
    ''' Druck_akt times the ratio of absolute temperatures. Example: reference 1 at 20 °C and actual
    ''' 2 at 20 °C give 0.5. Druck_akt 0 returns 0.
    ''' </summary>
    Public Function Umrechnung_Bezug_Betrieb(ByVal Temp_akt As Double, ByVal Druck_akt As Double, ByVal Temp_Bezug As Double, ByVal Druck_Bezug As Double) As Double

        If Druck_akt <> 0 Then

            Umrechnung_Bezug_Betrieb = Druck_Bezug / Druck_akt * (Temp_akt + 273.15) / (Temp_Bezug + 273.15)
        Else
            Umrechnung_Bezug_Betrieb = 0
        End If


    End Function
    ''' <summary>
    ''' Inverse of Umrechnung_Bezug_Betrieb for the same four arguments: Druck_akt / Druck_Bezug
    ''' times (Temp_Bezug + 273.15) / (Temp_akt + 273.15). Example: actual 2, reference 1 and equal
    ''' temperatures give 2.
    ''' </summary>
    Public Function Umrechnung_Betrieb_Bezug(ByVal Temp_akt As Double, ByVal Druck_akt As Double, ByVal Temp_Bezug As Double, ByVal Druck_Bezug As Double) As Double

        If Druck_akt <> 0 Then

            Umrechnung_Betrieb_Bezug = Druck_akt / Druck_Bezug * (Temp_Bezug + 273.15) / (Temp_akt + 273.15)
        Else
            Umrechnung_Betrieb_Bezug = 0
        End If


    End Function
    ''' <summary>
    ''' Converts the entered Qmax into Qmax_bezug and keeps the overall factor in Qmax_Einheit_f, so
    ''' that Berechnung_Betrieb can return computed flows to the entry unit via QBm /
    ''' Qmax_Einheit_f. The pair Bezugs_nr / Bezugs_nr_ID selects the reference case. A pair
    ''' matching none of the blocks leaves Qmax_Einheit_f at the plain Faktor and Qmax_bezug at its
    ''' earlier value. Temperatur_Bezug, Druck_Bezug and Dichte_bezug must be set beforehand, and
    ''' nothing changes when the unit label does not match exactly once.
    ''' </summary>
    Public Sub Qmax_Umrechnung()
        Dim F As Double
        Dim Umrechnung As Integer
        Dataview_DF_temp.RowFilter = "Bezeichnung='" & DRP_Eingabe.qmax_Einheit & "'"
        If Dataview_DF_temp.Count = 1 Then
            F = Dataview_DF_temp(0).Row("Faktor")
            DRP_Eingabe.qmax_Einheit_Nr = Dataview_DF_temp(0).Row("ID")
            DRP_Eingabe.Qmax_einheit_ID = DRP_Eingabe.qmax_Einheit_Nr
            DRP_Eingabe.Qmax_Einheit_f = F
            Umrechnung = Dataview_DF_temp(0).Row("Umrechnung")
            DRP_Eingabe.Qmax_Einheit_Verwendung_MC = Dataview_DF_temp(0).Row("Verwendung_MC")
            ' Pair (0, 1) scales Qmax only by the unit factor and clears the reference temperature
            ' and pressure.
            If DRP_Eingabe.Bezugs_nr = 0 And DRP_Eingabe.Bezugs_nr_ID = 1 Then
                'Betriebsciehte Bezug:
                DRP_Eingabe.Qmax_bezug = DRP_Eingabe.Qmax * F
                DRP_Eingabe.Qmax_Einheit_f = F

                Dataview_Bezug_temp.RowFilter = "ID=1"
                DRP_Eingabe.Bezug_temp = 0
                DRP_Eingabe.Bezug_druck = 0
            End If
            ' Pair (3, 2) divides the unit factor by Dichte_bezug, so Qmax 500 with Faktor 1 and
            ' Dichte_bezug 1000 gives Qmax_bezug 0.5. The reference temperature and pressure end
            ' at 0.
            If DRP_Eingabe.Bezugs_nr = 3 And DRP_Eingabe.Bezugs_nr_ID = 2 Then
                'Betriebsciehte Bezug:
                DRP_Eingabe.Qmax_bezug = DRP_Eingabe.Qmax * F / DRP_Eingabe.Dichte_bezug
                DRP_Eingabe.Qmax_Einheit_f = F / DRP_Eingabe.Dichte_bezug
                Dataview_Bezug_temp.RowFilter = "ID=3"
                DRP_Eingabe.Bezug_temp = Dataview_Bezug_temp(0).Row("Temperatur")
                DRP_Eingabe.Bezug_druck = Dataview_Bezug_temp(0).Row("Druck")
                DRP_Eingabe.Bezug_temp = 0
                DRP_Eingabe.Bezug_druck = 0
            End If
            ' The remaining cases apply only to gas. They read row 0 of the Bezug view filtered to
            ' ID 3, 4 or 5, and indexing an empty view throws.
            If DRP_Eingabe.Messstoff_Gas Then
                ' Pair (1, 3) applies Umrechnung_Norm_Betrieb at the operating state. Example:
                ' Qmax 10, Faktor 1, Temperatur_Bezug 0, Druck_Bezug 2.026 give a factor of 0.5
                ' and Qmax_bezug 5.
                If DRP_Eingabe.Bezugs_nr = 1 And DRP_Eingabe.Bezugs_nr_ID = 3 Then
                    'Norm_Bezug 0 0
                    Dataview_Bezug_temp.RowFilter = "ID=3"
                    DRP_Eingabe.Qmax_bezug = DRP_Eingabe.Qmax * F * Umrechnung_Norm_Betrieb(DRP_Eingabe.Temperatur_Bezug, DRP_Eingabe.Druck_Bezug)
                    DRP_Eingabe.Qmax_Einheit_f = F * Umrechnung_Norm_Betrieb(DRP_Eingabe.Temperatur_Bezug, DRP_Eingabe.Druck_Bezug)
                    DRP_Eingabe.Bezug_temp = Dataview_Bezug_temp(0).Row("Temperatur")
                    DRP_Eingabe.Bezug_druck = Dataview_Bezug_temp(0).Row("Druck")
                End If
                ' Pair (2, 4) reads the reference temperature and pressure from row ID 4 before
                ' calling Umrechnung_Bezug_Betrieb, which uses them as the reference state.
                If DRP_Eingabe.Bezugs_nr = 2 And DRP_Eingabe.Bezugs_nr_ID = 4 Then
                    'Norm_Bezug 0 0
                    Dataview_Bezug_temp.RowFilter = "ID=4"
                    DRP_Eingabe.Bezug_temp = Dataview_Bezug_temp(0).Row("Temperatur")
                    DRP_Eingabe.Bezug_druck = Dataview_Bezug_temp(0).Row("Druck")
                    DRP_Eingabe.Qmax_bezug = DRP_Eingabe.Qmax * F * Umrechnung_Bezug_Betrieb(DRP_Eingabe.Temperatur_Bezug, DRP_Eingabe.Druck_Bezug, DRP_Eingabe.Bezug_temp, DRP_Eingabe.Bezug_druck)
                    DRP_Eingabe.Qmax_Einheit_f = F * Umrechnung_Bezug_Betrieb(DRP_Eingabe.Temperatur_Bezug, DRP_Eingabe.Druck_Bezug, DRP_Eingabe.Bezug_temp, DRP_Eingabe.Bezug_druck)
                End If
                ' Pair (0, 5) works like the ID 4 case, with reference row ID 5.
                If DRP_Eingabe.Bezugs_nr = 0 And DRP_Eingabe.Bezugs_nr_ID = 5 Then
                    'Norm_Bezug 0 0
                    Dataview_Bezug_temp.RowFilter = "ID=5"
                    DRP_Eingabe.Bezug_temp = Dataview_Bezug_temp(0).Row("Temperatur")
                    DRP_Eingabe.Bezug_druck = Dataview_Bezug_temp(0).Row("Druck")
                    DRP_Eingabe.Qmax_bezug = DRP_Eingabe.Qmax * F * Umrechnung_Bezug_Betrieb(DRP_Eingabe.Temperatur_Bezug, DRP_Eingabe.Druck_Bezug, DRP_Eingabe.Bezug_temp, DRP_Eingabe.Bezug_druck)
                    DRP_Eingabe.Qmax_Einheit_f = F * Umrechnung_Bezug_Betrieb(DRP_Eingabe.Temperatur_Bezug, DRP_Eingabe.Druck_Bezug, DRP_Eingabe.Bezug_temp, DRP_Eingabe.Bezug_druck)
                End If
            End If

        End If

    End Sub
#End Region

#Region "ALTES Modul"
    ''' <summary>
    ''' Fills M_wert, ALPHAvm, Qvm and Hvm at positions 1 to 42 from the medium values in
    ''' DRP_Berechnung, so Zuordnen_Rohrkombi_DRP_Berechnung(pos) must run first for the same pos.
    ''' Each row of the table named Kennlinienfeld_Bez gives an alpha, log-log interpolated between
    ''' the two Rubbel columns that bracket RUv. From the alpha follows a flow, and from the flow a
    ''' height by linear interpolation between (Qve1, Hmin) and (Qve2, Hmax). IM_MAX ends as the
    ''' largest M_wert whose height does not exceed Hmax, or 0 if none; Berechnung_Betrieb needs
    ''' IM_MAX and Hvm, and only RUv is written to row pos.
    ''' </summary>
    Public Sub Berechnung_vorgabe(ByVal pos As Integer)
        Dim position As Integer
        Dim A As Integer
        Dim qv2 As Double
        Dim qv1 As Double
        Dim Tem1 As Double
        Dim Tem2 As Double
        IM_MAX = 0


        'Hvm(y)  = Max. Messbereichanfang in [mWS]/[mWS] ?
        'M_wert  = Wert aus Kennlinienfeld
        'Mx      = Massenstrom im Messrohr [kg/s]
        'Qx      = Betriebsvolumenstrom im Messrohr [m^3/s]
        'kx      = Spalt zwischen Rohr und Schwebkörper [mm]
        'Ix      = Stromgeschwindigkeit Bypass [m/s]
        'pvx     = Druck am Messrohrende [bar]
        'Tx      = Messstofftemperatur [°C]
        'dsx     = Schwebkörperdurchmesser [mm]
        'RUx     = Reynolds-zahl Schwebk?Spaltstr?
        'ROHx    = Mediendichte [kg/m3]
        'ETAx    = Dynamische Messstoffzähigkeit [kg/m*s]
        'ALPHAx  = Durchflusszahl Kennlinienfeld
        'Vsx     = Volumen des Schwebk?
        'KSWx    = Schwebk?wichte [kg/m3]
        'Wx      = Schwebkörper-/Spaltgeschwindigkeit [m/s]
        'Dex    = Nenndurchmesser [mm]

        If DRP_Berechnung.Ms * DRP_Berechnung.ROHv * (1 - DRP_Berechnung.ROHv / DRP_Berechnung.ROHs) > 0 Then
            ' Wv is the square root of Ms * ROHv * (1 - ROHv / ROHs). When that product is not
            ' positive, for example when ROHv is at or above ROHs, Wv falls back to 1 so the root
            ' and the later division stay defined. Example: Ms 4, ROHv 1000, ROHs 8000 give
            ' Sqrt(3500) ≈ 59.16.
            Wv = Sqrt(DRP_Berechnung.Ms * DRP_Berechnung.ROHv * (1 - DRP_Berechnung.ROHv / DRP_Berechnung.ROHs))
        Else
            position = 1
            Wv = 1
        End If       'Mediengeschwindigkeit besser aus NW u berechnen

        ' RUv is the value located in the Rubbel row. Example: ETAv 0.001 with Wv 59.16 gives
        ' 319*0.001/59.16 ≈ 0.00539.
        RUv = (CDbl(319) * DRP_Berechnung.ETAv / Wv)
        'Alphavm im Tabellenarray suchen
        'die Rubbelorter von (1) bis (36)
        'sowie die Zähler (1) bis (42) sind
        'als static, formal wie global,
        'auch für nachfolgende Iterationen
        'beizubehalten
        Dataview_Kennfeld = New System.Data.DataView(Dataset_DRP.Tables(DRP_Berechnung.Kennlinienfeld_Bez), "", "", DataViewRowState.CurrentRows)


        ' Rows are read by index 0 to 41, so the Kennfeld table needs at least 42 rows in stored
        ' order. It also needs a column for each Rubbel value, named exactly as that Double prints
        ' with ToString in the current culture. The bracket is recomputed on each pass, but RUv
        ' does not change, so it is the same for all rows.
        For position = 1 To 42
            ' The search expects Rubbel in ascending order. At or above the top value the last
            ' pair (35, 36) is used, so abrox_log extrapolates; at or below the first value the
            ' first pair (1, 2) is used.
            If RUv >= Rubbel(36) Then
                'oberer grenzrubber

                qv1 = Rubbel(35)
                qv2 = Rubbel(36)

            ElseIf RUv <= Rubbel(1) Then
                qv1 = Rubbel(1)
                qv2 = Rubbel(2)

            Else
                ' Searches downward for the highest column below RUv. A cannot be 36 here because
                ' RUv is below Rubbel(36), so A + 1 stays within 36. An RUv up to Rubbel(2) keeps
                ' the lowest bracket preset here.
                qv1 = Rubbel(1)
                qv2 = Rubbel(2)
                For A = 36 To 2 Step -1
                    If RUv > Rubbel(A) Then
                        qv1 = Rubbel(A)
                        qv2 = Rubbel(A + 1)
                        Exit For
                    End If
                Next
            End If

            ' Within this module, M_wert is used only for IM_MAX.
            M_wert(position) = Dataview_Kennfeld(position - 1).Row("M_wert")


            Tem1 = Dataview_Kennfeld(position - 1).Row(qv1.ToString)
            Tem2 = Dataview_Kennfeld(position - 1).Row(qv2.ToString)

            ALPHAvm(position) = abrox_log(RUv, qv1, qv2, Tem1, Tem2)
            ' Qvm = ALPHAvm * 11.27 * Ds * Wv / ROHv. Example: alpha 0.5, Ds 10, Wv 59.16, ROHv
            ' 1000 give 0.5*11.27*10*59.16/1000 ≈ 3.334.
            Qvm(position) = ALPHAvm(position) * 11.27 * DRP_Berechnung.Ds * Wv / DRP_Berechnung.ROHv
            ' The height comes from linear interpolation between (Qve1, Hmin) and (Qve2, Hmax).
            ' Flows outside that span are extrapolated, which is how a height can exceed Hmax in
            ' the test below.
            Hvm(position) = abrox(Qvm(position), DRP_Berechnung.Qve1, DRP_Berechnung.Qve2, DRP_Berechnung.Hmin, DRP_Berechnung.Hmax)
            ' Only rows at or below Hmax count toward IM_MAX. IM_MAX was reset to 0 at the start,
            ' so with no qualifying row it stays 0.
            If Hvm(position) <= DRP_Berechnung.Hmax Then
                If M_wert(position) > IM_MAX Then
                    IM_MAX = M_wert(position)
                End If
            End If
        Next
        ' BeginEdit and EndEdit bracket the single write so RUv is committed to the underlying
        ' Rohrkombi row.
        Dataview_Rohrkombi(pos).BeginEdit()
        Dataview_Rohrkombi(pos).Row("RUv") = RUv
        Dataview_Rohrkombi(pos).EndEdit()

    End Sub
    ''' <summary>
    ''' Repeats the curve for the operating medium (Dichte_bezug, Viskosität_bezug) and derives the
    ''' measuring range for Rohrkombi row pos. It needs Hvm and IM_MAX from Berechnung_vorgabe for
    ''' the same pos, and Qmax_Einheit_f from Qmax_Umrechnung. Heights Hbm are the Hvm values
    ''' shifted by a term in (Aswk - Arohr), Hdiff and Tdiff, and the flows at Hmax and Hmin are
    ''' interpolated from QBem. Those flows are truncated to four decimals, scaled by Skalenbereich
    ''' factors and classed as scale type 1, 2 or 3 against Qmax; when RUb exceeds Rubbel(36), RUb
    ''' is clamped and nothing is computed or written.
    ''' </summary>
    Public Sub Berechnung_Betrieb(ByVal pos As Integer)
        Dim position As Integer, A As Integer, Nr_Messr_typ As Integer, SKT_akt As Integer
        Dim qb2 As Double, qb1 As Double, Tem1 As Double, Tem2 As Double
        Dim Hdiff As Double, Tdiff As Double
        Dim F_oben As Double, F_unten As Double, FQ1_oben As Double, FQ1_unten As Double
        Dim Qbe_max As Double, Qbe_min As Double, Qbe_oben As Double, Qbe_unten As Double
        Pos_Qbemax = 1
        'Hbem in Prozent von Qbemax
        'Bestimmen QBeMax
        'wobei QBeMax der gültige Maximalwert der Skalierung ist
        'QBeMax soll <= Qmax sein.
        'Vorher wurde die Form AWT mit führenden Nullen festgelegt,
        'zB 0,002, dies mit ".", daher wird auch Int(Hbem * 10000)/10000 * Mark gerechnet
        If DRP_Berechnung.Ms * DRP_Eingabe.Dichte_bezug * (1 - DRP_Eingabe.Dichte_bezug / DRP_Berechnung.ROHs) > 0 Then
            ' Uses the same square-root term as Wv, but with the operating density Dichte_bezug; a
            ' non-positive product gives Wb = 1.
            Wb = Sqrt(DRP_Berechnung.Ms * DRP_Eingabe.Dichte_bezug * (1 - DRP_Eingabe.Dichte_bezug / DRP_Berechnung.ROHs))
        Else
            position = 1
            Wb = 1
        End If
        If DRP_Eingabe.Viskosität_bezug = 0 Then DRP_Eingabe.Viskosität_bezug = 0
        ' RUb uses the operating viscosity Viskosität_bezug set by Viskosität_umrechnung.
        RUb = CDbl(319) * DRP_Eingabe.Viskosität_bezug / Wb

        ' In this case row pos keeps whatever it held before, and Berechnung_Vor_Skalenteilung
        ' later reads Qbe_oben and the other range fields from it.
        If RUb > Rubbel(36) Then
            RUb = Rubbel(36)
        Else
            rubbelfehler = False
            ' Hdiff is the height span of the Rohrkombi row, copied into Hmin and Hmax by
            ' Zuordnen_Rohrkombi_DRP_Berechnung.
            Hdiff = DRP_Berechnung.Hmax - DRP_Berechnung.Hmin
            ' Tdiff is the operating temperature minus the medium temperature Tv, so equal
            ' temperatures make the Hbm shift zero.
            Tdiff = DRP_Eingabe.Temperatur_Bezug - DRP_Berechnung.Tv
            Dataview_Kennfeld = New System.Data.DataView(Dataset_DRP.Tables(DRP_Berechnung.Kennlinienfeld_Bez), "", "", DataViewRowState.CurrentRows)
            For position = 1 To 42
                qb1 = Rubbel(1)
                qb2 = Rubbel(2)
                If RUb >= Rubbel(36) Then
                    qb1 = Rubbel(35)
                    qb2 = Rubbel(36)
                ElseIf RUb <= Rubbel(1) Then
                    qb1 = Rubbel(1)
                    qb2 = Rubbel(2)
                Else
                    For A = 36 To 2 Step -1
                        If RUb > Rubbel(A) Then
                            qb1 = Rubbel(A)
                            qb2 = Rubbel(A + 1)
                            Exit For
                        End If
                    Next
                End If
                ' A zero lower bound, which occurs when the matched Rubbel entry is 0, falls back
                ' to the first pair, so abrox_log does not take Log10 of that 0.
                If qb1 = 0 Then
                    qb1 = Rubbel(1)
                    qb2 = Rubbel(2)
                End If
                If Dataview_Kennfeld.Count < 42 Then MsgBox("Fehler Kennfeld")
                Tem1 = Dataview_Kennfeld(position - 1).Row(qb1.ToString)
                Tem2 = Dataview_Kennfeld(position - 1).Row(qb2.ToString)
                ALPHAbm(position) = abrox_log(RUb, qb1, qb2, Tem1, Tem2)
                ' QBm follows the Qvm formula with Wb and Dichte_bezug. QBem divides it by
                ' Qmax_Einheit_f to express it in the unit Qmax was entered in. Example: QBm 5
                ' with Qmax_Einheit_f 0.5 gives QBem 10.
                QBm(position) = ALPHAbm(position) * 11.27 * DRP_Berechnung.Ds * Wb / DRP_Eingabe.Dichte_bezug
                QBem(position) = QBm(position) / DRP_Eingabe.Qmax_Einheit_f
                ' Hbm shifts Hvm by (Aswk - Arohr) * 1e-6 * Hdiff * Tdiff divided by the square
                ' root of IM_MAX, since 1 + IM_MAX - 1 equals IM_MAX. Example: Aswk - Arohr 10,
                ' Hdiff 100, Tdiff 50, IM_MAX 4 give 10*1e-6*100*50/2 = 0.025.
                Hbm(position) = Hvm(position) + (DRP_Berechnung.Aswk - DRP_Berechnung.Arohr) * 0.000001 * Hdiff * Tdiff / Sqrt(1 + IM_MAX - 1)
                ' Pos_Qbemax ends as the last position whose height is still below Hmax, starting
                ' from 1. Capping it at 41 keeps Pos_Qbemax + 1 within the 42 positions.
                If Hbm(position) < DRP_Berechnung.Hmax Then Pos_Qbemax = position
                If Pos_Qbemax = 42 Then Pos_Qbemax = 41
                If position < 42 Then
                    ' Pos_Qbemin marks the last position where Hvm passes Hmin between this
                    ' position and the next. It is not reset in this method, so without such a
                    ' crossing it keeps its earlier value.
                    If Hvm(position) < DRP_Berechnung.Hmin And DRP_Berechnung.Hmin < Hvm(position + 1) Then
                        Pos_Qbemin = position
                    End If
                End If
            Next
            Nr_Messr_typ = Dataview_Rohrkombi(pos).Row("Nr_Messr_Typ")
            ' The flows at both range ends come from linear interpolation of QBem against Hbm
            ' between the marked position and the next one. Example: Hbm 90 and 110 with QBem 8
            ' and 10 give 9 at Hmax 100.
            Qbe_max = abrox(DRP_Berechnung.Hmax, Hbm(Pos_Qbemax), Hbm(Pos_Qbemax + 1), QBem(Pos_Qbemax), QBem(Pos_Qbemax + 1))
            Qbe_min = abrox(DRP_Berechnung.Hmin, Hbm(Pos_Qbemin), Hbm(Pos_Qbemin + 1), QBem(Pos_Qbemin), QBem(Pos_Qbemin + 1))
            Dataview_Skalenbereich.RowFilter = "Nr_Messr_Typ=" & Nr_Messr_typ.ToString
            If Dataview_Skalenbereich.Count = 1 Then
                F_oben = Dataview_Skalenbereich(0).Row("F_oben")
                F_unten = Dataview_Skalenbereich(0).Row("F_unten")
                FQ1_oben = Dataview_Skalenbereich(0).Row("FQ1_oben")
                FQ1_unten = Dataview_Skalenbereich(0).Row("FQ1_unten")
                ' Adding 0.00001 before truncating to four decimals turns 2.49999 into 2.5 rather
                ' than 2.4999; the upper scale factor is applied afterwards. Example: Qbe_max
                ' 2.34567 gives Int(23456.8) = 23456, so 2.3456 times F_oben. Without exactly one
                ' Skalenbereich row, the F values stay 0 and both Qbe_oben and Qbe_unten stay 0.
                Qbe_oben = Int((Qbe_max + 0.00001) * 10000) / 10000 * F_oben
                Qbe_unten = Int((Qbe_min + 0.00001) * 10000) / 10000 * F_unten
            End If
            ' Type 3 when Qbe_oben lies within Qmax * FQ1_unten to Qmax * FQ1_oben, type 2 when it
            ' is below that band, type 1 when above. Example: with Qmax 10 and FQ1 values 0.8 and
            ' 1.2, Qbe_oben 9 gives 3, 7 gives 2 and 13 gives 1.
            If DRP_Eingabe.Qmax * FQ1_unten <= Qbe_oben And Qbe_oben <= DRP_Eingabe.Qmax * FQ1_oben Then
                SKT_akt = 3
            ElseIf DRP_Eingabe.Qmax * FQ1_unten > Qbe_oben Then
                SKT_akt = 2
            Else
                SKT_akt = 1
            End If
            ' SKT_MAX is only ever raised here, never lowered. Berechnung_Vor_Skalenteilung keeps
            ' only rows whose SKT_Typ equals it.
            If SKT_akt > SKT_MAX Then SKT_MAX = SKT_akt
            Dataview_Rohrkombi(pos).BeginEdit()
            Dataview_Rohrkombi(pos).Row("RUb") = RUb
            Dataview_Rohrkombi(pos).Row("Qbe_oben") = Qbe_oben
            Dataview_Rohrkombi(pos).Row("Qbe_unten") = Qbe_unten
            Dataview_Rohrkombi(pos).Row("Qbe_max") = Qbe_max
            Dataview_Rohrkombi(pos).Row("Qbe_Min") = Qbe_min
            Dataview_Rohrkombi(pos).Row("SKT_Typ") = SKT_akt
            Dataview_Rohrkombi(pos).Row("ERR_ru") = RUb > Rubbel(36)
            Dataview_Rohrkombi(pos).EndEdit()
        End If
    End Sub
    ''' <summary>
    ''' Tests whether Q lies in [Q1, Q2) scaled by a power of ten from 10^-3 to 10^5, smallest
    ''' exponent first. On success the exponent goes to sk_A and the function returns True; on
    ''' failure sk_A keeps its previous value. Example: Q1 1, Q2 2.5 and Q 160 match at 10^2 (100
    ''' &lt;= 160 &lt; 250), so sk_A = 2. Berechnung_Vor_Skalenteilung scales its divisors by
    ''' 10^sk_A.
    ''' </summary>
    Public Function Kontrolle_Q(ByVal Q1 As Double, ByVal Q As Double, ByVal Q2 As Double) As Boolean

        Dim k2 As Integer
        Dim hpresh As Boolean = False

        ' kein Untermenü: von Q1 bis Q2 ist nur ein Block,
        ' sonst würde [ ] weitere Option bedeuten
        '   ->   1.Schleifenkonstrukt:
        For k2 = -3 To 5
            If Q1 * 10 ^ k2 <= Q And Q < Q2 * 10 ^ k2 Then
                hpresh = True
                sk_A = k2
                Exit For
            End If

        Next

        Kontrolle_Q = hpresh

    End Function
    ''' <summary>
    ''' Runs the same test over exponents -3 to 3 and stores the hit in SK_A2.
    ''' </summary>
    Public Function Kontrolle_Q2(ByVal Q1 As Double, ByVal Q As Double, ByVal Q2 As Double) As Boolean

        Dim k2 As Integer
        Dim hpresh As Boolean = False
        ' kein Untermenü: von Q1 bis Q2 ist nur ein Block,
        ' sonst würde [ ] weitere Option bedeuten
        '   ->   1.Schleifenkonstrukt:
        For k2 = -3 To 3
            If Q1 * 10 ^ k2 <= Q And Q < Q2 * 10 ^ k2 Then
                hpresh = True
                SK_A2 = k2
                Exit For
            End If

        Next

        Kontrolle_Q2 = hpresh

    End Function
    ''' <summary>
    ''' Runs the same test with the scale 10^(k2 - 1) for k2 from -3 to 6, covering effective
    ''' exponents -4 to 5, and stores k2, the exponent plus one. Example: Q1 2.4, Q2 2.6 and Q 25
    ''' match at 10^1, so SK_A3 = 2, and 2.5 * 10^(SK_A3 - 1) = 25 recovers the value.
    ''' </summary>
    Public Function Kontrolle_Q3(ByVal Q1 As Double, ByVal Q As Double, ByVal Q2 As Double) As Boolean

        Dim k2 As Integer
        Dim hpresh As Boolean = False

        ' kein Untermenü: von Q1 bis Q2 ist nur ein Block,
        ' sonst würde [ ] weitere Option bedeuten
        '   ->   1.Schleifenkonstrukt:
        For k2 = -3 To 6
            If Q1 * 10 ^ (k2 - 1) <= Q And Q < Q2 * 10 ^ (k2 - 1) Then
                hpresh = True
                SK_A3 = k2
                Exit For
            End If

        Next

        Kontrolle_Q3 = hpresh

    End Function

#Region "neu"

    ''' <summary>
    ''' Sets a readable scale for Rohrkombi row pos, but only when its SKT_Typ equals SKT_MAX, and
    ''' then appends a row to DataTable_Anzeige. The first of four Skalenbereich bands (Q0 to Q4,
    ''' scaled by a power of ten) that contains Qbe_oben sets the divisor SKALENTEILER and sk_A.
    ''' From these it derives the end value EWT_, the first division AWT above Qbe_unten and a scale
    ''' start Scheierpunkt_div, writes them back to the row and formats a description. A Qbe_oben
    ''' outside every band ends the method without a row, and an empty Rohrkombi view shows an error
    ''' message.
    ''' </summary>
    Public Sub Berechnung_Vor_Skalenteilung(ByVal pos As Integer)
        If Dataview_Rohrkombi.Count = 0 Then GoTo Fehler
        Dim directory As String
        Dim code_swk As String
        Dim code_ab_12 As String
        Dim Design_wert As Double
        Dim EWT_ As Double, AWT As Double, Scheierpunkt_div As Double, k2 As Integer, SKALENTEILER As Double, SKbedit As Double, SKEW As Double


        ' The range values come from the row written by Berechnung_Betrieb for the same pos.
        Dim Qbe_unten As Double = Dataview_Rohrkombi(pos).Row("Qbe_unten")
        Dim Qbe_oben As Double = Dataview_Rohrkombi(pos).Row("Qbe_oben")
        Dim Qbe_min As Double = Dataview_Rohrkombi(pos).Row("Qbe_min")
        Dim Qbe_max As Double = Dataview_Rohrkombi(pos).Row("Qbe_max")


        Select Case DRP_Eingabe.Modell
            Case "RAMC", "RAGM", "RAGR"
                ' The display code depends on the model: these three models join MR_code and code,
                ' RAKD uses MR_code alone, and all other models join MR_code and SWK_code.
                directory = Dataview_Rohrkombi(pos).Row("MR_code") + Dataview_Rohrkombi(pos).Row("code")
                code_swk = Dataview_Rohrkombi(pos).Row("code")
                code_ab_12 = "" + Dataview_Rohrkombi(pos).Row("code")
            Case "RAKD"
                directory = Dataview_Rohrkombi(pos).Row("MR_code")
                code_swk = ""
                code_ab_12 = ""
            Case Else
                directory = Dataview_Rohrkombi(pos).Row("MR_code") + Dataview_Rohrkombi(pos).Row("SWK_code")
                code_swk = Dataview_Rohrkombi(pos).Row("SWK_code")
                code_ab_12 = ""


        End Select

        Dim Nr_Messr_typ As Integer
        ' Only rows with the highest scale type found by Berechnung_Betrieb get a display row.
        If SKT_MAX = Dataview_Rohrkombi(pos).Row("SKT_Typ") Then


            Nr_Messr_typ = Dataview_Rohrkombi(pos).Row("Nr_Messr_Typ")


            Dataview_Skalenbereich.RowFilter = "Nr_Messr_Typ=" & Nr_Messr_typ.ToString
            If Dataview_Skalenbereich.Count = 1 Then
                ' The band limits Q0 to Q4 and the divisors sktf_ are shared arrays, reloaded here
                ' for the row's Nr_Messr_Typ.
                Q(0) = Dataview_Skalenbereich(0).Row("Q0")
                Q(1) = Dataview_Skalenbereich(0).Row("Q1")
                Q(2) = Dataview_Skalenbereich(0).Row("Q2")
                Q(3) = Dataview_Skalenbereich(0).Row("Q3")
                Q(4) = Dataview_Skalenbereich(0).Row("Q4")
                design_(1) = Dataview_Skalenbereich(0).Row("Design1")
                design_(2) = Dataview_Skalenbereich(0).Row("Design2")
                design_(3) = Dataview_Skalenbereich(0).Row("Design3")
                design_(4) = Dataview_Skalenbereich(0).Row("Design4")
                sktf_(1) = Dataview_Skalenbereich(0).Row("SKTF1")
                sktf_(2) = Dataview_Skalenbereich(0).Row("SKTF2")
                sktf_(3) = Dataview_Skalenbereich(0).Row("SKTF3")
                sktf_(4) = Dataview_Skalenbereich(0).Row("SKTF4")

                ' Bands are tried in order, and each failed Kontrolle_Q leaves sk_A untouched, so
                ' the sk_A used below comes from the matching band.
                If Kontrolle_Q(Q(0), Qbe_oben, Q(1)) Then
                    Design_wert = design_(1)
                    SKALENTEILER = sktf_(1)
                    FehlerSkalierung = False

                ElseIf Kontrolle_Q(Q(1), Qbe_oben, Q(2)) Then
                    Design_wert = design_(2)
                    SKALENTEILER = sktf_(2)
                    FehlerSkalierung = False

                ElseIf Kontrolle_Q(Q(2), Qbe_oben, Q(3)) Then
                    Design_wert = design_(3)
                    SKALENTEILER = sktf_(3)
                    FehlerSkalierung = False

                ElseIf Kontrolle_Q(Q(3), Qbe_oben, Q(4)) Then
                    Design_wert = design_(4)
                    SKALENTEILER = sktf_(4)
                    FehlerSkalierung = False
                Else
                    GoTo Exit_
                End If



            End If


            ' A Qbe_max near 2.5 or 6.3 times a power of ten gets exactly that end value, using
            ' SK_A3 from Kontrolle_Q3. SKbedit is the divisor scaled to the band's decade.
            ' Example: Qbe_max 25 gives SK_A3 = 2 and EWT_ = 25.
            If Kontrolle_Q3(2.4, Qbe_max, 2.6) Then
                'qbemax =2,5x100%
                SKbedit = SKALENTEILER * 10 ^ sk_A
                EWT_ = 2.5 * 10 ^ (SK_A3 - 1)
                AWT = SKbedit
                If Qbe_unten <= SKbedit Then
                    AWT = SKbedit
                Else
                    ' AWT is the smallest multiple of SKbedit above Qbe_unten, and subtracting
                    ' 0.0001 keeps an exact multiple from moving up one step. Example: SKbedit 5
                    ' and Qbe_unten 12 give Int(1 + 11.9999/5) = 3, so AWT 15. Qbe_unten 15 gives
                    ' Int(3.99998) = 3, so AWT stays 15.
                    AWT = (Int(1 + (Qbe_unten - CDbl(0.0001)) / SKbedit)) * SKbedit
                End If
            ElseIf Kontrolle_Q3(6.2, Qbe_max, 6.4) Then
                'qbemax =6,3x100%
                SKbedit = SKALENTEILER * 10 ^ sk_A
                EWT_ = 6.3 * 10 ^ (SK_A3 - 1)
                ' In the 6.3 case the start is one divisor step before the AWT >= 1 search below.
                AWT = SKbedit
            Else
                SKbedit = SKALENTEILER * 10 ^ sk_A
                ' Otherwise the end value is Qbe_oben rounded down to a multiple of SKbedit.
                ' Example: SKALENTEILER 0.5 and sk_A 1 give SKbedit 5, and Qbe_oben 47 gives
                ' Int(9.4) * 5 = 45.
                EWT_ = Int(Qbe_oben / SKbedit) * SKbedit

                If Qbe_unten <= SKbedit Then
                    AWT = SKbedit
                Else
                    AWT = (Int(1 + (Qbe_unten - CDbl(0.0001)) / SKbedit)) * SKbedit
                End If
            End If
            ' An AWT of at least 1 is searched again step by step, taking the first multiple k2 *
            ' SKALENTEILER * 10^sk_A that lies strictly above Qbe_unten and less than one step
            ' above it. Example: step 5 and Qbe_unten 12 stop at k2 = 3, giving AWT 15. If no k2
            ' up to 9999 qualifies, AWT ends at 9999 steps.
            If AWT >= 1 Then
                For k2 = 1 To 9999
                    AWT = SKALENTEILER * k2 * 10 ^ sk_A

                    If Qbe_unten + SKALENTEILER * 10 ^ sk_A > AWT And Qbe_unten < AWT Then Exit For
                Next
            End If

            Scheierpunkt_div = AWT
            SKEW = EWT_

            ' The start stays AWT when the end is at least ten times AWT. Otherwise a tenth of the
            ' end is used if it is not below Qbe_unten. Otherwise AWT is lowered by the first of
            ' the sktf-based steps (4, 3, twice 2, 2, 1, each times 10^sk_A) that stays at or
            ' above Qbe_unten, and failing all of these the start is AWT. Example: EWT_ 100, AWT
            ' 15, Qbe_unten 8: 100/15 is below 10 and 100/10 = 10 >= 8, so the scale runs from 10
            ' to 100.
            If EWT_ / AWT >= 10 Then
                Scheierpunkt_div = AWT
                SKEW = EWT_
            ElseIf EWT_ / 10 >= Qbe_unten Then
                Scheierpunkt_div = EWT_ / 10
                SKEW = EWT_

            ElseIf AWT - sktf_(4) * 10 ^ sk_A >= Qbe_unten Then
                Scheierpunkt_div = AWT - sktf_(4) * 10 ^ sk_A
            ElseIf AWT - sktf_(3) * 10 ^ sk_A >= Qbe_unten Then
                Scheierpunkt_div = AWT - sktf_(3) * 10 ^ sk_A
            ElseIf AWT - 2 * sktf_(2) * 10 ^ sk_A >= Qbe_unten Then
                Scheierpunkt_div = AWT - 2 * sktf_(2) * 10 ^ sk_A
            ElseIf AWT - sktf_(2) * 10 ^ sk_A >= Qbe_unten Then
                Scheierpunkt_div = AWT - sktf_(2) * 10 ^ sk_A
            ElseIf AWT - sktf_(1) * 10 ^ sk_A >= Qbe_unten Then
                Scheierpunkt_div = AWT - sktf_(1) * 10 ^ sk_A
            Else
                GoTo Weiter
            End If
Weiter:
            ' The row receives EWT and AWT as derived, SKEW and SKAW as the end and start actually
            ' shown, and Teiler as the scaled divisor.
            Dataview_Rohrkombi(pos).BeginEdit()
            Dataview_Rohrkombi(pos).Row("EWT") = EWT_
            Dataview_Rohrkombi(pos).Row("AWT") = AWT
            Dataview_Rohrkombi(pos).Row("SKTF") = SKALENTEILER
            Dataview_Rohrkombi(pos).Row("Teiler") = SKbedit
            Dataview_Rohrkombi(pos).Row("SKEW") = SKEW
            Dataview_Rohrkombi(pos).Row("SKAW") = Scheierpunkt_div
            Dataview_Rohrkombi(pos).EndEdit()

            'Anzeigebeschreibung festlegen
            Datarow_Anzeige = DataTable_Anzeige.NewRow
            Datarow_Anzeige("ID") = Dataview_Rohrkombi(pos).Row("ID")
            Datarow_Anzeige("SKT_TYP") = Dataview_Rohrkombi(pos).Row("SKT_TYP")
            Datarow_Anzeige("CODE") = directory

            Datarow_Anzeige("SWK_CODE") = code_swk
            Datarow_Anzeige("Kennlinie") = Dataview_Rohrkombi(pos).Row("Kennlinienfeld_bez")

            ' Any exception while copying MR_code stores an empty string instead.
            Try
                Datarow_Anzeige("MR_CODE") = Dataview_Rohrkombi(pos).Row("MR_code")
            Catch
                Datarow_Anzeige("MR_CODE") = ""
            End Try
            Select Case DRP_Eingabe.Modell
                Case "RAMC"
                    Try
                        ' Only RAMC shows the SWK index, and a read that throws falls back to an
                        ' empty string.
                        Datarow_Anzeige("SWK_INDEX") = "" + Dataview_Rohrkombi(pos).Row("SWK_index")
                    Catch
                        Datarow_Anzeige("SWK_INDEX") = ""
                    End Try
                Case Else
                    Datarow_Anzeige("SWK_INDEX") = ""


            End Select

            Datarow_Anzeige("nr_SWK_Werkst") = Dataview_Rohrkombi(pos).Row("nr_SWK_Werkst")

            Dim dp As Double = Dataview_Rohrkombi(pos).Row("Druckverlust")

            Select Case DRP_Eingabe.Modell
                Case "QKE", "QK", "QI/QIV"
                    ' These three models leave the model name out of the description, which lists
                    ' code, label, start - end, the Qmax unit and the pressure loss in mbar. The
                    ' numbers are formatted by ToString in the current culture.
                    Datarow_Anzeige("Beschreibung") = directory + "   " + Gerätedaten_Q + ": " + Scheierpunkt_div.ToString + " - " + SKEW.ToString + " " + DRP_Eingabe.qmax_Einheit + "   dp :" + dp.ToString + "mbar"
                Case Else
                    Datarow_Anzeige("Beschreibung") = DRP_Eingabe.Modell + " " + directory + "   " + Gerätedaten_Q + ": " + Scheierpunkt_div.ToString + " - " + SKEW.ToString + " " + DRP_Eingabe.qmax_Einheit + "  dp :" + dp.ToString + "mbar"

            End Select

            Datarow_Anzeige("Nr_Messrohr_Typ") = Dataview_Rohrkombi(pos).Row("Nr_Messr_Typ")
            Datarow_Anzeige("Druckverlust") = Dataview_Rohrkombi(pos).Row("Druckverlust")
            Datarow_Anzeige("Maximaldruck") = Dataview_Rohrkombi(pos).Row("Maximaldruck")
            Datarow_Anzeige("Visko_Grenz") = Dataview_Rohrkombi(pos).Row("Visko_Grenz")
            Datarow_Anzeige("grenzwertschalter") = Dataview_Rohrkombi(pos).Row("grenzwertschalter")
            Datarow_Anzeige("SKTF") = SKALENTEILER
            Datarow_Anzeige("Teiler") = SKbedit
            Datarow_Anzeige("AWT") = AWT
            Datarow_Anzeige("EWT") = EWT_
            Datarow_Anzeige("SKAW") = Scheierpunkt_div
            Datarow_Anzeige("SKEW") = SKEW
            ' ABW is the absolute gap between the scale end and the requested Qmax. Example: SKEW
            ' 100 with Qmax 95 gives 5.
            Datarow_Anzeige("ABW") = Math.Abs(SKEW - DRP_Eingabe.Qmax)
            If DRP_Eingabe.Messstoff_Gas Then

                ' The standard flag comes from the gas column or the liquid column, depending on
                ' Messstoff_Gas.
                Datarow_Anzeige("standard") = Dataview_Rohrkombi(pos).Row("standard_G")
            Else
                Datarow_Anzeige("standard") = Dataview_Rohrkombi(pos).Row("standard_FL")


            End If

            DataTable_Anzeige.Rows.Add(Datarow_Anzeige)
        End If
        ' Exit Sub keeps a normal run from falling into the Fehler message. GoTo Exit_ from the
        ' band check lands after that message and leaves without one.
        Exit Sub
Fehler:
        MsgBox("Laufzeitfehler Berechnung_vor_skalenteilung")
Exit_:

    End Sub

    ''' <summary>
    ''' Copies the medium row (from MB_Messstoff, selected by Nr_MB_Messstoff) and the dimension and
    ''' material data of Rohrkombi row pos into DRP_Berechnung, which Berechnung_vorgabe and
    ''' Berechnung_Betrieb then read. Row 0 of the medium view is read without a count check, so the
    ''' referenced ID must exist there. SWK_index is copied only for RAMC and is cleared for every
    ''' other model.
    ''' </summary>
    Public Sub Zuordnen_Rohrkombi_DRP_Berechnung(ByVal pos As Integer)
        Dim Nr_MB_Messstoff As Integer
        ' A pos larger than the row count shows a message and copies nothing.
        If Dataview_Rohrkombi.Count < pos Then
            MsgBox("Error: Zuordnen_rohrkombi_drp_brechnung /Pos zu groß")
            GoTo Exit_
        End If
        Nr_MB_Messstoff = Dataview_Rohrkombi(pos).Row("Nr_MB_Messstoff")

        Dataview_MB_Messstoff.RowFilter = "ID=" + (Nr_MB_Messstoff.ToString)
        'Die wenigen Tab.werte für die Bezugseingabegenauigkeit [0,6-1-1,6]% so übernehmen
        'siehe Tab.28 gültig, weiterhin die Grenzwerte für GW-Kontakt werden übernommen:


        DRP_Berechnung.Tv = Dataview_MB_Messstoff(0).Row("Temperatur")
        DRP_Berechnung.Pv = Dataview_MB_Messstoff(0).Row("Druck")
        DRP_Berechnung.ROHv = Dataview_MB_Messstoff(0).Row("Dichte")
        DRP_Berechnung.ETAv = Dataview_MB_Messstoff(0).Row("Viskosität")

        'die wenigen Tab.12-Werte für die Bezugseingabe
        'genauigkeit 0,6 bis 1,6%
        'Für die Berechnung von Oberskala (Bezeichnungen "einige",
        'siehe Beschreibung)
        DRP_Berechnung.Nr_MR = Dataview_Rohrkombi(pos).Row("Nr_MR")
        DRP_Berechnung.Nr_SWK = Dataview_Rohrkombi(pos).Row("Nr_SWK")

        DRP_Berechnung.Qve1 = Dataview_Rohrkombi(pos).Row("QV_min")
        DRP_Berechnung.Qve2 = Dataview_Rohrkombi(pos).Row("QV_max")
        DRP_Berechnung.Druckverlust = Dataview_Rohrkombi(pos).Row("Druckverlust")
        DRP_Berechnung.Nr_SWK_Werkst = Dataview_Rohrkombi(pos).Row("Nr_SWK_Werkst")
        DRP_Berechnung.Ds = Dataview_Rohrkombi(pos).Row("Durchmesser")
        DRP_Berechnung.Ms = Dataview_Rohrkombi(pos).Row("Masse")
        DRP_Berechnung.ROHs = Dataview_Rohrkombi(pos).Row("Dichte")
        DRP_Berechnung.Aswk = Dataview_Rohrkombi(pos).Row("SWK_xAUSD")

        DRP_Berechnung.Kennlinienfeld_Bez = Dataview_Rohrkombi(pos).Row("Kennlinienfeld_bez")
        If DRP_Eingabe.Modell = "RAMC" Then
            DRP_Berechnung.SWK_index = Dataview_Rohrkombi(pos).Row("SWK_index")
        Else
            DRP_Berechnung.SWK_index = ""
        End If
        DRP_Berechnung.Nr_R_Werkst = Dataview_Rohrkombi(pos).Row("Nr_R_Werkstoff")


        ' Hmin and Hmax bound the heights used for interpolation and for Pos_Qbemax and
        ' Pos_Qbemin.
        DRP_Berechnung.Hmin = Dataview_Rohrkombi(pos).Row("MB_anfang")
        DRP_Berechnung.Hmax = Dataview_Rohrkombi(pos).Row("MB_Ende")

        DRP_Berechnung.Arohr = Dataview_Rohrkombi(pos).Row("MR_ausd")
        DRP_Berechnung.Maximaldruck = Dataview_Rohrkombi(pos).Row("Maximaldruck")
Exit_:
    End Sub
#Region "nach berechnen"
    ''' <summary>
    ''' Rebuilds Datatable_Tab_Geräteausf from the model-code rows that match the selected IDs in
    ''' DRP_Eingabe, and sets standard_Geräteausf from the first row after sorting by standard. The
    ''' view is then sorted by nr_geräteausf, so the ID_alt check adds each device version once. The
    ''' filter columns differ by model, and RAKD filters by the MR/SWK combination.
    ''' </summary>
    Public Sub berechne_Geräteausführung()
        Dim ID As Integer
        Dim ID_alt As Integer
        Dim j As Integer
        Dim suche As String
        Select Case DRP_Eingabe.Modell

            Case "RAGG", "RAGH"

                suche = "Nr_Messrohr=" + DRP_Eingabe.Auswahl_MR_ID.ToString + " and Nr_nennweite=" + DRP_Eingabe.Auswahl_Nennweite_ID.ToString + " and Nr_Prozessanschl=" + DRP_Eingabe.Auswahl_Prozessanschluss_ID.ToString + " and Nr_Anschluss_Werkst=" + DRP_Eingabe.Auswahl_Anschluss_ID.ToString + " and Nr_Armatur_Werkst=" + DRP_Eingabe.Auswahl_Armatur_ID.ToString
            Case "RAQN"

                suche = "Nr_Messrohr=" + DRP_Eingabe.Auswahl_MR_ID.ToString + " and Nr_nennweite=" + DRP_Eingabe.Auswahl_Nennweite_ID.ToString + " and Nr_Prozessanschl=" + DRP_Eingabe.Auswahl_Prozessanschluss_ID.ToString + " and Nr_Anschluss_Werkst=" + DRP_Eingabe.Auswahl_Anschluss_ID.ToString + " and Nr_Armatur_Werkst=" + DRP_Eingabe.Auswahl_Armatur_ID.ToString
            Case "RAGL", "RAGK"
                suche = "Nr_Messr_typ=" + DRP_Eingabe.Auswahl_MR_typ_id.ToString + " and Nr_nennweite=" + DRP_Eingabe.Auswahl_Nennweite_ID.ToString + " and Nr_Prozessanschl=" + DRP_Eingabe.Auswahl_Prozessanschluss_ID.ToString + " and Nr_Anschluss_Werkst=" + DRP_Eingabe.Auswahl_Anschluss_ID.ToString + " and Nr_Armatur_Werkst=" + DRP_Eingabe.Auswahl_Armatur_ID.ToString
            Case "RAKD"

                Dataview_ModellCode = New System.Data.DataView(Dataset_DRP.Tables(DRP_Eingabe.Auswahl_Modell_TAB1.ToString), suche, "", DataViewRowState.CurrentRows)
                suche = "Nr_MR_SWK_Komb=" + DRP_Eingabe.Auswahl_MR_SWK_ID.ToString + " and Nr_nennweite=" + DRP_Eingabe.Auswahl_Nennweite_ID.ToString + " and Nr_Prozessanschl=" + DRP_Eingabe.Auswahl_Prozessanschluss_ID.ToString

        End Select

        ' For the models other than RAKD, no view is created here, so the filter is applied to
        ' whatever view Dataview_ModellCode holds from an earlier call.
        Dataview_ModellCode.RowFilter = suche

        Dataview_ModellCode.Sort = "standard"
        ' When nothing matches, the earlier list and standard label are left untouched.
        If Dataview_ModellCode.Count = 0 Then
            GoTo exit_
        End If
        DataView_Tab_Geräteausf2 = New System.Data.DataView(Dataset_DRP.Tables("Geräteausf"), "", "", DataViewRowState.CurrentRows)
        ID = Dataview_ModellCode(0).Row("Nr_Geräteausf")
        DataView_Tab_Geräteausf2.RowFilter = "id=" & ID.ToString
        If DataView_Tab_Geräteausf2.Count > 0 Then
            Select Case Sprache
                Case 0
                    standard_Geräteausf = DataView_Tab_Geräteausf2(0).Row("Bezeichnung_D")
                Case 1
                    standard_Geräteausf = DataView_Tab_Geräteausf2(0).Row("Bezeichnung_E")
                Case 2
                    standard_Geräteausf = DataView_Tab_Geräteausf2(0).Row("Bezeichnung_F")
            End Select
        End If

        'aufbau Tabelle

        Dataview_ModellCode.Sort = "nr_geräteausf"
        'Auswahlbox löschen

        ID_alt = -99
        Datatable_Tab_Geräteausf.Clear()
        ' Duplicates are skipped only when adjacent, which the sort by nr_geräteausf ensures. IDs
        ' missing from Dataview_Geräteausf are left out.
        For j = 1 To Dataview_ModellCode.Count
            ID = Dataview_ModellCode(j - 1).Row("nr_geräteausf")
            Dataview_Geräteausf.RowFilter = "ID=" & ID.ToString
            If Dataview_Geräteausf.Count = 1 Then

                If ID <> ID_alt Then
                    Datarow_Tab_Geräteausf = Datatable_Tab_Geräteausf.NewRow
                    Datarow_Tab_Geräteausf("CODE") = Dataview_Geräteausf(0).Row("Code")

                    Datarow_Tab_Geräteausf("standard") = Dataview_Geräteausf(0).Row("standard")
                    Datarow_Tab_Geräteausf("ID") = Dataview_Geräteausf(0).Row("ID")

                    Datarow_Tab_Geräteausf("Anzeige_Reihe") = Dataview_Geräteausf(0).Row("Anzeige_Reihe")
                    Select Case Sprache
                        Case 0
                            Datarow_Tab_Geräteausf("Bezeichnung") = Dataview_Geräteausf(0).Row("Bezeichnung_D")
                        Case 1
                            Datarow_Tab_Geräteausf("Bezeichnung") = Dataview_Geräteausf(0).Row("Bezeichnung_E")
                        Case 2
                            Datarow_Tab_Geräteausf("Bezeichnung") = Dataview_Geräteausf(0).Row("Bezeichnung_F")

                    End Select
                    Datatable_Tab_Geräteausf.Rows.Add(Datarow_Tab_Geräteausf)
                    ID_alt = ID
                End If


            End If


        Next
Exit_:
    End Sub
    ''' <summary>
    ''' Lists connection materials the same way: it filters model-code rows by the selected MR or MR
    ''' type, Nennweite and process connection, names the first row's material as
    ''' standard_Anschluss, and lists each distinct Nr_Anschluss_Werkst with its Werkstoff data.
    ''' Only RAGL and RAGK create a fresh view; for the other models the filter goes onto the view
    ''' left in Dataview_ModellCode. No match shows the filter text in a message box.
    ''' </summary>
    Public Sub berechne_Anschluss()
        Dim ID As Integer
        Dim ID_alt As Integer
        Dim j As Integer
        Dim suche As String
        Select Case DRP_Eingabe.Modell

            Case "RAGG", "RAGH"

                suche = "Nr_Messrohr=" + DRP_Eingabe.Auswahl_MR_ID.ToString + " and Nr_nennweite=" + DRP_Eingabe.Auswahl_Nennweite_ID.ToString + " and Nr_Prozessanschl=" + DRP_Eingabe.Auswahl_Prozessanschluss_ID.ToString

            Case "RAQN"

                suche = "Nr_Messrohr=" + DRP_Eingabe.Auswahl_MR_ID.ToString + " and Nr_nennweite=" + DRP_Eingabe.Auswahl_Nennweite_ID.ToString + " and Nr_Prozessanschl=" + DRP_Eingabe.Auswahl_Prozessanschluss_ID.ToString
            Case "RAGL", "RAGK"
                suche = "Nr_Messr_typ=" + DRP_Eingabe.Auswahl_MR_typ_id.ToString + " and Nr_nennweite=" + DRP_Eingabe.Auswahl_Nennweite_ID.ToString + " and Nr_Prozessanschl=" + DRP_Eingabe.Auswahl_Prozessanschluss_ID.ToString
                Dataview_ModellCode = New System.Data.DataView(Dataset_DRP.Tables(DRP_Eingabe.Auswahl_Modell_TAB1.ToString), suche, "", DataViewRowState.CurrentRows)


        End Select

        Dataview_ModellCode.RowFilter = suche

        Dataview_ModellCode.Sort = "standard"
        If Dataview_ModellCode.Count = 0 Then
            MsgBox("Fehler Anschluss :" + suche)
            GoTo exit_
        End If
        DataView_Tab_Anschluss2 = New System.Data.DataView(Dataset_DRP.Tables("Werkstoff"), "", "", DataViewRowState.CurrentRows)
        ID = Dataview_ModellCode(0).Row("Nr_Anschluss_Werkst")
        DataView_Tab_Anschluss2.RowFilter = "id=" & ID.ToString
        If DataView_Tab_Anschluss2.Count > 0 Then
            Select Case Sprache
                Case 0
                    standard_Anschluss = DataView_Tab_Anschluss2(0).Row("Bezeichnung_D")
                Case 1
                    standard_Anschluss = DataView_Tab_Anschluss2(0).Row("Bezeichnung_E")
                Case 2
                    standard_Anschluss = DataView_Tab_Anschluss2(0).Row("Bezeichnung_F")


            End Select

        End If

        'aufbau Tabelle

        Dataview_ModellCode.Sort = "Nr_Anschluss_Werkst"
        'Auswahlbox löschen

        ID_alt = -99
        Datatable_Tab_Anschluss.Clear()
        For j = 1 To Dataview_ModellCode.Count
            ID = Dataview_ModellCode(j - 1).Row("Nr_Anschluss_Werkst")
            Dataview_Werkstoff.RowFilter = "ID=" & ID.ToString
            If Dataview_Werkstoff.Count = 1 Then


                If ID <> ID_alt Then
                    Datarow_tab_Anschluss = Datatable_Tab_Anschluss.NewRow
                    Datarow_tab_Anschluss("CODE") = Dataview_Werkstoff(0).Row("Code")
                    Datarow_tab_Anschluss("Ausdehnungskoeffizient") = Dataview_Werkstoff(0).Row("Ausdehnungskoeffizient")
                    Datarow_tab_Anschluss("o_temp") = Dataview_Werkstoff(0).Row("O_Temp")
                    ' The label comes from Werkstoff_bezeichnung_sprache, which reads row 0 of
                    ' Dataview_Werkstoff, so the RowFilter set just above must already be in
                    ' place.
                    Datarow_tab_Anschluss("Bezeichnung") = Werkstoff_bezeichnung_sprache()


                    Datarow_tab_Anschluss("ID") = Dataview_Werkstoff(0).Row("ID")
                    Datarow_tab_Anschluss("Anzeige_Reihe") = Dataview_Werkstoff(0).Row("Anzeige_Reihe")
                    Datatable_Tab_Anschluss.Rows.Add(Datarow_tab_Anschluss)
                    ID_alt = ID
                End If
            End If

        Next
Exit_:
    End Sub

    ''' <summary>
    ''' Lists fitting materials like berechne_Anschluss, additionally filtered by the selected
    ''' connection material, and always builds a fresh view from TAB1. It sets standard_Armatur from
    ''' the first row after sorting by standard. No match shows the filter in a message box and
    ''' leaves the list unchanged.
    ''' </summary>
    Public Sub berechne_Armatur()
        Dim ID As Integer
        Dim ID_alt As Integer
        Dim j As Integer
        Dim suche As String
        Select Case DRP_Eingabe.Modell

            Case "RAGG", "RAGH"

                suche = "Nr_Messrohr=" + DRP_Eingabe.Auswahl_MR_ID.ToString + " and Nr_nennweite=" + DRP_Eingabe.Auswahl_Nennweite_ID.ToString + " and Nr_Prozessanschl=" + DRP_Eingabe.Auswahl_Prozessanschluss_ID.ToString + " and Nr_Anschluss_Werkst=" + DRP_Eingabe.Auswahl_Anschluss_ID.ToString

            Case "RAQN"

                suche = "Nr_Messrohr=" + DRP_Eingabe.Auswahl_MR_ID.ToString + " and Nr_nennweite=" + DRP_Eingabe.Auswahl_Nennweite_ID.ToString + " and Nr_Prozessanschl=" + DRP_Eingabe.Auswahl_Prozessanschluss_ID.ToString + " and Nr_Anschluss_Werkst=" + DRP_Eingabe.Auswahl_Anschluss_ID.ToString

            Case "RAGL", "RAGK"
                suche = "Nr_Messr_typ=" + DRP_Eingabe.Auswahl_MR_typ_id.ToString + " and Nr_nennweite=" + DRP_Eingabe.Auswahl_Nennweite_ID.ToString + " and Nr_Prozessanschl=" + DRP_Eingabe.Auswahl_Prozessanschluss_ID.ToString + " and Nr_Anschluss_Werkst=" + DRP_Eingabe.Auswahl_Anschluss_ID.ToString

        End Select
        Dataview_ModellCode = New System.Data.DataView(Dataset_DRP.Tables(DRP_Eingabe.Auswahl_Modell_TAB1.ToString), suche, "", DataViewRowState.CurrentRows)
        Dataview_ModellCode.Sort = "standard"
        DataView_Tab_Armatur2 = New System.Data.DataView(Dataset_DRP.Tables("Werkstoff"), "", "", DataViewRowState.CurrentRows)


        If Dataview_ModellCode.Count > 0 Then
            ID = Dataview_ModellCode(0).Row("Nr_Armatur_Werkst")
            DataView_Tab_Armatur2.RowFilter = "id=" & ID.ToString
            If DataView_Tab_Armatur2.Count > 0 Then
                Select Case Sprache
                    Case 0
                        standard_Armatur = DataView_Tab_Armatur2(0).Row("Bezeichnung_D")
                    Case 1
                        standard_Armatur = DataView_Tab_Armatur2(0).Row("Bezeichnung_E")
                    Case 2
                        standard_Armatur = DataView_Tab_Armatur2(0).Row("Bezeichnung_F")


                End Select

            End If

            'aufbau Tabelle

            Dataview_ModellCode.Sort = "Nr_Armatur_Werkst"
            'Auswahlbox löschen

            ID_alt = -99
            Datatable_Tab_Armatur.Clear()
            For j = 1 To Dataview_ModellCode.Count
                ID = Dataview_ModellCode(j - 1).Row("Nr_armatur_Werkst")
                Dataview_Werkstoff.RowFilter = "ID=" & ID.ToString
                If Dataview_Werkstoff.Count = 1 Then

                    If ID <> ID_alt Then
                        Datarow_tab_Armatur = Datatable_Tab_Armatur.NewRow
                        Datarow_tab_Armatur("CODE") = Dataview_Werkstoff(0).Row("Code")
                        Datarow_tab_Armatur("Ausdehnungskoeffizient") = Dataview_Werkstoff(0).Row("Ausdehnungskoeffizient")
                        Datarow_tab_Armatur("O_temp") = Dataview_Werkstoff(0).Row("O_Temp")
                        Datarow_tab_Armatur("Bezeichnung") = Werkstoff_bezeichnung_sprache()

                        Datarow_tab_Armatur("ID") = Dataview_Werkstoff(0).Row("ID")
                        Datarow_tab_Armatur("Anzeige_Reihe") = Dataview_Werkstoff(0).Row("Anzeige_Reihe")
                        Datatable_Tab_Armatur.Rows.Add(Datarow_tab_Armatur)
                        ID_alt = ID
                    End If
                End If

            Next
        Else
            MsgBox("Keine Armatur: " & suche)
        End If
Exit_:
    End Sub

    ''' <summary>
    ''' Fills DataTable_TAB_Prozessanschluss for the selected Nennweite together with the MR, MR
    ''' type or MR/SWK combination, and prefers a row flagged standard for
    ''' standard_Prozessanschluss. standard_Prozessanschluss is cleared first, so it stays empty
    ''' when no row or label is found. In this method the label column is Bezeichnung for every
    ''' language.
    ''' </summary>
    Public Sub berechne_Prozessanschluss()
        Dim ID As Integer
        Dim ID_alt As Integer
        Dim j As Integer
        Dim suche As String
        standard_Prozessanschluss = ""
        Select Case DRP_Eingabe.Modell

            Case "RAGG", "RAGH"

                suche = "Nr_Messrohr=" + DRP_Eingabe.Auswahl_MR_ID.ToString + " and Nr_nennweite=" + DRP_Eingabe.Auswahl_Nennweite_ID.ToString
                Dataview_ModellCode = New System.Data.DataView(Dataset_DRP.Tables(DRP_Eingabe.Auswahl_Modell_TAB1.ToString), suche, "standard", DataViewRowState.CurrentRows)

            Case "RAQN"

                suche = "Nr_Messrohr=" + DRP_Eingabe.Auswahl_MR_ID.ToString + " and Nr_nennweite=" + DRP_Eingabe.Auswahl_Nennweite_ID.ToString
                Dataview_ModellCode = New System.Data.DataView(Dataset_DRP.Tables(DRP_Eingabe.Auswahl_Modell_TAB1.ToString), suche, "standard", DataViewRowState.CurrentRows)
            Case "RAGL", "RAGK"
                suche = "Nr_Messr_typ=" + DRP_Eingabe.Auswahl_MR_typ_id.ToString + " and Nr_nennweite=" + DRP_Eingabe.Auswahl_Nennweite_ID.ToString
                Dataview_ModellCode = New System.Data.DataView(Dataset_DRP.Tables(DRP_Eingabe.Auswahl_Modell_TAB1.ToString), suche, "standard", DataViewRowState.CurrentRows)

            Case "RAGR"
                suche = "Nr_MR_SWK_Komb=" + DRP_Eingabe.Auswahl_MR_SWK_ID.ToString + " and Nr_nennweite=" + DRP_Eingabe.Auswahl_Nennweite_ID.ToString
                Dataview_ModellCode = New System.Data.DataView(Dataset_DRP.Tables(DRP_Eingabe.Auswahl_Modell_TAB1.ToString), suche, "", DataViewRowState.CurrentRows)

        End Select

        ' Standard rows are tried first. If none exists, the filter falls back to all matching
        ' rows, and the first of those supplies the default.
        Dataview_ModellCode.RowFilter = suche + " and standard=true"
        If Dataview_ModellCode.Count = 0 Then
            Dataview_ModellCode.RowFilter = suche
        End If

        If Dataview_ModellCode.Count > 0 Then
            DataView_TAB_Prozessanschluss2 = New System.Data.DataView(Dataset_DRP.Tables("tab_Prozessanschluss"), "", "", DataViewRowState.CurrentRows)
            ID = Dataview_ModellCode(0).Row("nr_Prozessanschl")
            DataView_TAB_Prozessanschluss2.RowFilter = "id=" & ID.ToString

            If DataView_TAB_Prozessanschluss2.Count > 0 Then
                Select Case Sprache
                    Case 0
                        standard_Prozessanschluss = DataView_TAB_Prozessanschluss2(0).Row("Bezeichnung")
                    Case 1
                        standard_Prozessanschluss = DataView_TAB_Prozessanschluss2(0).Row("Bezeichnung")
                    Case 2
                        standard_Prozessanschluss = DataView_TAB_Prozessanschluss2(0).Row("Bezeichnung")
                End Select

            End If


            ' The list always uses all matching rows, sorted by Nr_Prozessanschl so duplicates are
            ' adjacent.
            Dataview_ModellCode.RowFilter = suche
            Dataview_ModellCode.Sort = "Nr_Prozessanschl"


            'Auswahlbox löschen
            ID_alt = -99

            DataTable_TAB_Prozessanschluss.Clear()
            For j = 1 To Dataview_ModellCode.Count
                ID = Dataview_ModellCode(j - 1).Row("nr_prozessanschl")
                Dataview_Prozessanschluss.RowFilter = "ID=" & ID.ToString
                If Dataview_Prozessanschluss.Count = 1 Then


                    If ID <> ID_alt Then
                        Datarow_TAB_Prozessanschluss = DataTable_TAB_Prozessanschluss.NewRow
                        Datarow_TAB_Prozessanschluss("CODE") = Dataview_Prozessanschluss(0).Row("Code")
                        Datarow_TAB_Prozessanschluss("druck") = Dataview_Prozessanschluss(0).Row("druck")
                        Select Case Sprache
                            Case 0
                                Datarow_TAB_Prozessanschluss("Bezeichnung") = Dataview_Prozessanschluss(0).Row("Bezeichnung_D")
                            Case 1
                                Datarow_TAB_Prozessanschluss("Bezeichnung") = Dataview_Prozessanschluss(0).Row("Bezeichnung_E")
                            Case 2
                                Datarow_TAB_Prozessanschluss("Bezeichnung") = Dataview_Prozessanschluss(0).Row("Bezeichnung_F")

                        End Select

                        ' SWK_ID and ID both receive the connection ID.
                        Datarow_TAB_Prozessanschluss("SWK_ID") = Dataview_Prozessanschluss(0).Row("ID")
                        Datarow_TAB_Prozessanschluss("ID") = Dataview_Prozessanschluss(0).Row("ID")
                        Datarow_TAB_Prozessanschluss("Anzeige_Reihe") = Dataview_Prozessanschluss(0).Row("Anzeige_Reihe")
                        DataTable_TAB_Prozessanschluss.Rows.Add(Datarow_TAB_Prozessanschluss)
                        ID_alt = ID
                    End If
                End If

            Next
        End If
    End Sub



#End Region
#Region "neu Mikrocode"
    ''' <summary>
    ''' After a Nennweite is chosen, rebuilds the process connection list in one pass over the same
    ''' model-code view, and for every model except RAGR also the connection material, fitting
    ''' material and device version lists. Each list gets a default label from the first row after
    ''' sorting by standard. The view is re-sorted before each block, so each block reads row 0 and
    ''' deduplicates in the order of its own column. It returns True even when no row matched and no
    ''' list was rebuilt.
    ''' </summary>
    Public Function berechnen_Glasrohre_ab_NWx() As Boolean
        Dim ID As Integer
        Dim ID_alt As Integer
        Dim j As Integer
        Dim suche As String
        standard_Prozessanschluss = ""
        Select Case DRP_Eingabe.Modell

            Case "RAGG", "RAGH"

                suche = "Nr_Messrohr=" + DRP_Eingabe.Auswahl_MR_ID.ToString + " and Nr_nennweite=" + DRP_Eingabe.Auswahl_Nennweite_ID.ToString
                Dataview_ModellCode = New System.Data.DataView(Dataset_DRP.Tables(DRP_Eingabe.Auswahl_Modell_TAB1.ToString), suche, "standard", DataViewRowState.CurrentRows)

                GoTo jump

            Case "RAQN"

                suche = "Nr_Messrohr=" + DRP_Eingabe.Auswahl_MR_ID.ToString + " and Nr_nennweite=" + DRP_Eingabe.Auswahl_Nennweite_ID.ToString

                Dataview_ModellCode = New System.Data.DataView(Dataset_DRP.Tables(DRP_Eingabe.Auswahl_Modell_TAB1.ToString), suche, "standard", DataViewRowState.CurrentRows)

                GoTo jump
            Case "RAGL", "RAGK"
                suche = "Nr_Messr_typ=" + DRP_Eingabe.Auswahl_MR_typ_id.ToString + " and Nr_nennweite=" + DRP_Eingabe.Auswahl_Nennweite_ID.ToString
                Dataview_ModellCode = New System.Data.DataView(Dataset_DRP.Tables(DRP_Eingabe.Auswahl_Modell_TAB1.ToString), suche, "standard", DataViewRowState.CurrentRows)
                GoTo jump

            Case "RAGR"
                suche = "Nr_MR_SWK_Komb=" + DRP_Eingabe.Auswahl_MR_SWK_ID.ToString + " and Nr_nennweite=" + DRP_Eingabe.Auswahl_Nennweite_ID.ToString
                Dataview_ModellCode = New System.Data.DataView(Dataset_DRP.Tables(DRP_Eingabe.Auswahl_Modell_TAB1.ToString), suche, "", DataViewRowState.CurrentRows)

                GoTo jump

        End Select
jump:


        If Dataview_ModellCode.Count > 0 Then

            ' The label table here is Prozessanschluss with per-language columns, unlike
            ' tab_Prozessanschluss in berechne_Prozessanschluss.
            DataView_TAB_Prozessanschluss2 = New System.Data.DataView(Dataset_DRP.Tables("Prozessanschluss"), "", "", DataViewRowState.CurrentRows)

            ID = Dataview_ModellCode(0).Row("nr_Prozessanschl")
            DataView_TAB_Prozessanschluss2.RowFilter = "id=" & ID.ToString

            If DataView_TAB_Prozessanschluss2.Count > 0 Then
                Select Case Sprache
                    Case 0
                        standard_Prozessanschluss = DataView_TAB_Prozessanschluss2(0).Row("Bezeichnung_D")
                    Case 1
                        standard_Prozessanschluss = DataView_TAB_Prozessanschluss2(0).Row("Bezeichnung_E")
                    Case 2
                        standard_Prozessanschluss = DataView_TAB_Prozessanschluss2(0).Row("Bezeichnung_F")
                End Select

            End If


            Dataview_ModellCode.Sort = "Nr_Prozessanschl"


            'Auswahlbox löschen
            ID_alt = -99

            DataTable_TAB_Prozessanschluss.Clear()
            For j = 1 To Dataview_ModellCode.Count
                ID = Dataview_ModellCode(j - 1).Row("nr_prozessanschl")
                Dataview_Prozessanschluss.RowFilter = "ID=" & ID.ToString
                If Dataview_Prozessanschluss.Count = 1 Then


                    If ID <> ID_alt Then
                        Datarow_TAB_Prozessanschluss = DataTable_TAB_Prozessanschluss.NewRow

                        Datarow_TAB_Prozessanschluss("CODE") = Dataview_Prozessanschluss(0).Row("Code")
                        Datarow_TAB_Prozessanschluss("druck") = Dataview_Prozessanschluss(0).Row("druck")
                        Select Case Sprache
                            Case 0
                                Datarow_TAB_Prozessanschluss("Bezeichnung") = Dataview_Prozessanschluss(0).Row("Bezeichnung_D")
                            Case 1
                                Datarow_TAB_Prozessanschluss("Bezeichnung") = Dataview_Prozessanschluss(0).Row("Bezeichnung_E")
                            Case 2
                                Datarow_TAB_Prozessanschluss("Bezeichnung") = Dataview_Prozessanschluss(0).Row("Bezeichnung_F")

                        End Select


                        Datarow_TAB_Prozessanschluss("SWK_ID") = Dataview_Prozessanschluss(0).Row("ID")
                        Datarow_TAB_Prozessanschluss("ID") = Dataview_Prozessanschluss(0).Row("ID")
                        Datarow_TAB_Prozessanschluss("Anzeige_Reihe") = Dataview_Prozessanschluss(0).Row("Anzeige_Reihe")
                        DataTable_TAB_Prozessanschluss.Rows.Add(Datarow_TAB_Prozessanschluss)
                        ID_alt = ID

                    End If


                End If

            Next
            ' RAGR stops after the process connection list; the remaining lists are built only for
            ' the other models.
            If DRP_Eingabe.Modell = "RAGR" Then GoTo exit_
            '################ keine schwebkörperabhängige parameter

            Dataview_ModellCode.Sort = "standard"

            '################ Anschluss

            DataView_Tab_Anschluss2 = New System.Data.DataView(Dataset_DRP.Tables("Werkstoff"), "", "", DataViewRowState.CurrentRows)
            ID = Dataview_ModellCode(0).Row("Nr_Anschluss_Werkst")
            DataView_Tab_Anschluss2.RowFilter = "id=" & ID.ToString
            If DataView_Tab_Anschluss2.Count > 0 Then
                ' The default materials use the Bezeichnung column without a language choice.
                standard_Anschluss = DataView_Tab_Anschluss2(0).Row("Bezeichnung")
            End If
            'aufbau Tabelle

            Dataview_ModellCode.Sort = "Nr_Anschluss_Werkst"


            'Auswahlbox löschen

            ID_alt = -99
            Datatable_Tab_Anschluss.Clear()
            For j = 1 To Dataview_ModellCode.Count
                ID = Dataview_ModellCode(j - 1).Row("Nr_Anschluss_Werkst")
                Dataview_Werkstoff.RowFilter = "ID=" & ID.ToString
                If Dataview_Werkstoff.Count = 1 Then

                    If ID <> ID_alt Then
                        Datarow_tab_Anschluss = Datatable_Tab_Anschluss.NewRow
                        Datarow_tab_Anschluss("CODE") = Dataview_Werkstoff(0).Row("Code")
                        Datarow_tab_Anschluss("Ausdehnungskoeffizient") = Dataview_Werkstoff(0).Row("Ausdehnungskoeffizient")
                        Datarow_tab_Anschluss("o_temp") = Dataview_Werkstoff(0).Row("O_Temp")
                        Datarow_tab_Anschluss("Bezeichnung") = Werkstoff_bezeichnung_sprache()
                        Datarow_tab_Anschluss("ID") = Dataview_Werkstoff(0).Row("ID")
                        Datarow_tab_Anschluss("Anzeige_Reihe") = Dataview_Werkstoff(0).Row("Anzeige_Reihe")
                        Datatable_Tab_Anschluss.Rows.Add(Datarow_tab_Anschluss)
                        ID_alt = ID
                    End If
                End If

            Next
            '################ armatur
            Dataview_ModellCode.Sort = "standard"
            DataView_Tab_Armatur2 = New System.Data.DataView(Dataset_DRP.Tables("Werkstoff"), "", "", DataViewRowState.CurrentRows)
            ID = Dataview_ModellCode(0).Row("Nr_Armatur_Werkst")
            DataView_Tab_Armatur2.RowFilter = "id=" & ID.ToString
            If DataView_Tab_Armatur2.Count > 0 Then
                standard_Armatur = DataView_Tab_Armatur2(0).Row("Bezeichnung")
            End If

            'aufbau Tabelle

            Dataview_ModellCode.Sort = "Nr_Armatur_Werkst"


            'Auswahlbox löschen

            ID_alt = -99
            Datatable_Tab_Armatur.Clear()
            For j = 1 To Dataview_ModellCode.Count
                ID = Dataview_ModellCode(j - 1).Row("Nr_armatur_Werkst")
                Dataview_Werkstoff.RowFilter = "ID=" & ID.ToString
                If Dataview_Werkstoff.Count = 1 Then

                    If ID <> ID_alt Then
                        Datarow_tab_Armatur = Datatable_Tab_Armatur.NewRow
                        Datarow_tab_Armatur("CODE") = Dataview_Werkstoff(0).Row("Code")
                        Datarow_tab_Armatur("Ausdehnungskoeffizient") = Dataview_Werkstoff(0).Row("Ausdehnungskoeffizient")
                        Datarow_tab_Armatur("O_temp") = Dataview_Werkstoff(0).Row("O_Temp")
                        Datarow_tab_Armatur("Bezeichnung") = Werkstoff_bezeichnung_sprache()

                        Datarow_tab_Armatur("ID") = Dataview_Werkstoff(0).Row("ID")
                        Datarow_tab_Armatur("Anzeige_Reihe") = Dataview_Werkstoff(0).Row("Anzeige_Reihe")
                        Datatable_Tab_Armatur.Rows.Add(Datarow_tab_Armatur)
                        ID_alt = ID
                    End If
                End If

            Next
            Dataview_ModellCode.Sort = "standard"
            '################Geräteausf


            DataView_Tab_Geräteausf2 = New System.Data.DataView(Dataset_DRP.Tables("Geräteausf"), "", "", DataViewRowState.CurrentRows)

            ID = Dataview_ModellCode(0).Row("Nr_Geräteausf")
            DataView_Tab_Geräteausf2.RowFilter = "id=" & ID.ToString
            If DataView_Tab_Geräteausf2.Count > 0 Then
                Select Case Sprache
                    Case 0
                        standard_Geräteausf = DataView_Tab_Geräteausf2(0).Row("Bezeichnung_D")
                    Case 1
                        standard_Geräteausf = DataView_Tab_Geräteausf2(0).Row("Bezeichnung_E")
                    Case 2
                        standard_Geräteausf = DataView_Tab_Geräteausf2(0).Row("Bezeichnung_F")
                End Select
            End If

            'aufbau Tabelle

            Dataview_ModellCode.Sort = "nr_geräteausf"
            'Auswahlbox löschen

            ID_alt = -99
            Datatable_Tab_Geräteausf.Clear()
            For j = 1 To Dataview_ModellCode.Count
                ID = Dataview_ModellCode(j - 1).Row("nr_geräteausf")
                Dataview_Geräteausf.RowFilter = "ID=" & ID.ToString
                If Dataview_Geräteausf.Count = 1 Then

                    If ID <> ID_alt Then
                        Datarow_Tab_Geräteausf = Datatable_Tab_Geräteausf.NewRow
                        Datarow_Tab_Geräteausf("CODE") = Dataview_Geräteausf(0).Row("Code")
                        Datarow_Tab_Geräteausf("standard") = Dataview_Geräteausf(0).Row("standard")
                        Datarow_Tab_Geräteausf("ID") = Dataview_Geräteausf(0).Row("ID")

                        Datarow_Tab_Geräteausf("Anzeige_Reihe") = Dataview_Geräteausf(0).Row("Anzeige_Reihe")
                        Select Case Sprache
                            Case 0
                                Datarow_Tab_Geräteausf("Bezeichnung") = Dataview_Geräteausf(0).Row("Bezeichnung_D")
                            Case 1
                                Datarow_Tab_Geräteausf("Bezeichnung") = Dataview_Geräteausf(0).Row("Bezeichnung_E")
                            Case 2
                                Datarow_Tab_Geräteausf("Bezeichnung") = Dataview_Geräteausf(0).Row("Bezeichnung_F")
                        End Select
                        Datatable_Tab_Geräteausf.Rows.Add(Datarow_Tab_Geräteausf)
                        ID_alt = ID
                    End If
                End If

            Next
        End If

Exit_:

        Return True
    End Function
    ''' <summary>
    ''' Reads the model's table names and limit temperature, resolves Auswahl_MR_SWK_ID in Rohrkombi
    ''' to the MR ID and MR type, then loads the model's rows with standard rows first. The first
    ''' row supplies Auswahl_Nennweite_ID and standard_Nennweite, and DataTable_TAB_Nennweite is
    ''' rebuilt with each distinct Nennweite. It returns False and leaves the list untouched when
    ''' the model table has no matching row.
    ''' </summary>
    Public Function berechnen_glasrohre() As Boolean
        Dim zwischenbool As Boolean = False
        Dim ID As Integer
        Dim ID_alt As Integer
        Dim j As Integer
        Dim suche As String

        ID_alt = -99

        Dataview_Modelle.RowFilter = "Modell='" & Trim(DRP_Eingabe.Modell) & "'"
        If Dataview_Modelle.Count = 1 Then
            DRP_Eingabe.Auswahl_Modell_TAB1 = Dataview_Modelle(0).Row("1_nr_Tab_bez")
            DRP_Eingabe.Auswahl_Modell_TAB2 = Dataview_Modelle(0).Row("2_nr_Tab_bez")
            DRP_Eingabe.Grenz_temp = Dataview_Modelle(0).Row("Grenz_temp")
        End If
        'Suchen Ermittlung Rohrkombi ID

        suche = "id=" & DRP_Eingabe.Auswahl_MR_SWK_ID.ToString
        ' A missing Rohrkombi row leaves Auswahl_MR_ID and Auswahl_MR_typ_id at their earlier
        ' values, and the filters below use those values.
        Dataview_ModellCode = New System.Data.DataView(Dataset_DRP.Tables("Rohrkombi"), suche, "", DataViewRowState.CurrentRows)
        If Dataview_ModellCode.Count > 0 Then
            DRP_Eingabe.Auswahl_MR_ID = Dataview_ModellCode(0).Row("Nr_MR")
            DRP_Eingabe.Auswahl_MR_typ_id = Dataview_ModellCode(0).Row("Nr_Messr_typ")
        End If


        Select Case DRP_Eingabe.Modell
            Case "RAGG", "RAGH"

                suche = "Nr_Messrohr=" + DRP_Eingabe.Auswahl_MR_ID.ToString
                ' Sorting by standard DESC puts True before False, so row 0 is a standard row
                ' whenever one exists. The list below re-sorts by Nr_Nennweite.
                Dataview_ModellCode = New System.Data.DataView(Dataset_DRP.Tables(DRP_Eingabe.Auswahl_Modell_TAB1.ToString), suche, "standard DESC", DataViewRowState.CurrentRows)
                GoTo jump

            Case "RAQN"

                suche = "Nr_Messrohr=" + DRP_Eingabe.Auswahl_MR_ID.ToString
                Dataview_ModellCode = New System.Data.DataView(Dataset_DRP.Tables(DRP_Eingabe.Auswahl_Modell_TAB1.ToString), suche, "standard DESC", DataViewRowState.CurrentRows)

                GoTo jump
            Case "RAGL", "RAGK"
                suche = "Nr_Messr_typ=" + DRP_Eingabe.Auswahl_MR_typ_id.ToString
                Dataview_ModellCode = New System.Data.DataView(Dataset_DRP.Tables(DRP_Eingabe.Auswahl_Modell_TAB1.ToString), suche, "standard DESC", DataViewRowState.CurrentRows)
                GoTo jump

            Case "RAGR"
                suche = "Nr_MR_SWK_Komb=" + DRP_Eingabe.Auswahl_MR_SWK_ID.ToString
                Dataview_ModellCode = New System.Data.DataView(Dataset_DRP.Tables(DRP_Eingabe.Auswahl_Modell_TAB1.ToString), suche, "", DataViewRowState.CurrentRows)


        End Select
jump:


        If Dataview_ModellCode.Count > 0 Then
            '################Nennweite


            'Tabelle für Nennweitenanzeige laden, Zuordnung von Text zu ID, Text wird aus Tabelle geholt,ID aus Tabelle Schwebkörper

            DataView_TAB_Nennweite2 = New System.Data.DataView(Dataset_DRP.Tables("Nennweite"), "", "", DataViewRowState.CurrentRows)
            ' The default Nennweite is stored in DRP_Eingabe before the list is built, so later
            ' filters on Nr_nennweite use it.
            ID = Dataview_ModellCode(0).Row("nr_Nennweite")
            DRP_Eingabe.Auswahl_Nennweite_ID = ID
            DataView_TAB_Nennweite2.RowFilter = "id=" & ID.ToString
            If DataView_TAB_Nennweite2.Count > 0 Then
                standard_Nennweite = DataView_TAB_Nennweite2(0).Row("Bezeichnung")
            End If

            'aufbau Tabelle

            Dataview_ModellCode.Sort = "Nr_Nennweite"

            'Auswahlbox löschen
            DataTable_TAB_Nennweite.Clear()
            For j = 1 To Dataview_ModellCode.Count

                ID = Dataview_ModellCode(j - 1).Row("Nr_Nennweite") ''durchmesser für den Namen sortieren

                Dataview_Nennweite.RowFilter = "ID=" & ID.ToString

                If Dataview_Nennweite.Count() = 1 Then
                    If ID <> ID_alt Then

                        Datarow_TAB_Nennweite = DataTable_TAB_Nennweite.NewRow
                        Datarow_TAB_Nennweite("CODE") = Dataview_Nennweite(0).Row("Code")
                        Datarow_TAB_Nennweite("Bezeichnung") = Dataview_Nennweite(0).Row("Bezeichnung")
                        Datarow_TAB_Nennweite("SWK_ID") = Dataview_Nennweite(0).Row("ID")
                        Datarow_TAB_Nennweite("ID") = Dataview_Nennweite(0).Row("ID")
                        Datarow_TAB_Nennweite("Anzeige_Reihe") = Dataview_Nennweite(0).Row("Anzeige_Reihe")
                        DataTable_TAB_Nennweite.Rows.Add(Datarow_TAB_Nennweite)

                        ID_alt = ID
                    End If
                End If

            Next
            zwischenbool = True
        Else
            zwischenbool = False
        End If



Exit_:

        Return zwischenbool
    End Function
    ''' <summary>
    ''' Chooses the Nennweite for Auswahl_MR_SWK_ID in TAB1: the first standard row gives
    ''' Auswahl_Nennweite_ID and Merker_nennweite, and for RAKD that row must also match the chosen
    ''' regulator option. DataTable_TAB_Nennweite is then rebuilt from all rows of the combination.
    ''' For RAKD the method first records whether any row offers the regulator option. It returns
    ''' False with a message when the combination has no rows, and True otherwise.
    ''' </summary>
    Public Function berechnen_Nennweite_MC() As Boolean

        Dataview_Modelle.RowFilter = "Modell='" & Trim(DRP_Eingabe.Modell) & "'"
        If Dataview_Modelle.Count = 1 Then
            DRP_Eingabe.Auswahl_Modell_TAB1 = Dataview_Modelle(0).Row("1_nr_Tab_bez")
            DRP_Eingabe.Auswahl_Modell_TAB2 = Dataview_Modelle(0).Row("2_nr_Tab_bez")
            DRP_Eingabe.Grenz_temp = Dataview_Modelle(0).Row("Grenz_temp")
        End If
        Dim j As Integer
        Dim nennweite_ID As Integer
        Dim ID_ab_12 As Integer
        Dim ID_alt As Integer
        Dim suche As String
        ID_alt = -99
        Merker_nennweite = ""
        suche = "Nr_MR_SWK_Komb=" + DRP_Eingabe.Auswahl_MR_SWK_ID.ToString
        Dataview_ModellCode = New System.Data.DataView(Dataset_DRP.Tables(DRP_Eingabe.Auswahl_Modell_TAB1.ToString), suche, "", DataViewRowState.CurrentRows)
        ' Auswahl_Geräteausf_mit_regler_möglich becomes True when at least one row of the
        ' combination has Option_Regler set.
        If DRP_Eingabe.Modell = "RAKD" Then

            suche = "Nr_MR_SWK_Komb=" + DRP_Eingabe.Auswahl_MR_SWK_ID.ToString + " And Option_Regler=true"
            Dataview_ModellCode.RowFilter = suche
            DRP_Eingabe.Auswahl_Geräteausf_mit_regler_möglich = (Dataview_ModellCode.Count > 0)
        End If
        suche = "Nr_MR_SWK_Komb=" + DRP_Eingabe.Auswahl_MR_SWK_ID.ToString + " AND Standard =true "
        If DRP_Eingabe.Modell = "RAKD" Then
            ' Boolean.ToString yields True or False, which the DataView filter syntax accepts as a
            ' boolean literal.
            suche = "Nr_MR_SWK_Komb=" + DRP_Eingabe.Auswahl_MR_SWK_ID.ToString + " AND Standard =true  And Option_Regler = " + DRP_Eingabe.Auswahl_Geräteausf_Mit_Regler.ToString
        End If
        Dataview_ModellCode = New System.Data.DataView(Dataset_DRP.Tables(DRP_Eingabe.Auswahl_Modell_TAB1.ToString), suche, "", DataViewRowState.CurrentRows)



        If Dataview_ModellCode.Count > 0 Then
            nennweite_ID = Dataview_ModellCode(0).Row("Nr_Nennweite")
            ID_ab_12 = Dataview_ModellCode(0).Row("id")
            Dataview_Nennweite.RowFilter = "ID=" & nennweite_ID.ToString
            ' Row 0 is read without a count check, so the Nennweite ID must exist in
            ' Dataview_Nennweite.
            Merker_nennweite = Dataview_Nennweite(0).Row("Bezeichnung")
            DRP_Eingabe.Auswahl_Nennweite_ID = nennweite_ID
        End If



        'aufbau nennweitenauswahlliste
        suche = "Nr_MR_SWK_Komb=" + DRP_Eingabe.Auswahl_MR_SWK_ID.ToString

        If DRP_Eingabe.Modell = "RAKD" Then
            suche = "Nr_MR_SWK_Komb=" + DRP_Eingabe.Auswahl_MR_SWK_ID.ToString + " And Option_Regler=" + DRP_Eingabe.Auswahl_Geräteausf_Mit_Regler.ToString
        End If
        Dataview_ModellCode = New System.Data.DataView(Dataset_DRP.Tables(DRP_Eingabe.Auswahl_Modell_TAB1.ToString), suche, "", DataViewRowState.CurrentRows)


        If Dataview_ModellCode.Count = 0 Then
            MsgBox(" Auswahlfehler: MR-SWK Nr: " & DRP_Eingabe.Auswahl_MR_SWK_ID.ToString & "" & " nicht in MR_SWK-Tabelle)")
            berechnen_Nennweite_MC = False
            GoTo Exit_
        End If

        nennweite_ID = Dataview_ModellCode(0).Row("Nr_Nennweite")
        'vorsorglich filtern nennweiten
        Dataview_Nennweite.RowFilter = "ID=" & nennweite_ID.ToString
        'den in der Tablle verwendeten Code für die nennweiterangaben haben wir hier noch



        'aufbau tabelle

        Dataview_ModellCode.Sort = "Nr_Nennweite"


        DataTable_TAB_Nennweite.Clear()
        ' The sort by Nr_Nennweite makes duplicates adjacent, so the ID_alt check keeps each
        ' Nennweite once.
        For j = 1 To Dataview_ModellCode.Count
            nennweite_ID = Dataview_ModellCode(j - 1).Row("Nr_Nennweite")
            Dataview_Nennweite.RowFilter = "ID=" & nennweite_ID.ToString
            If Dataview_Nennweite.Count = 1 Then
                If nennweite_ID <> ID_alt Then


                    Datarow_TAB_Nennweite = DataTable_TAB_Nennweite.NewRow
                    Datarow_TAB_Nennweite("CODE") = Dataview_Nennweite(0).Row("Code")
                    Datarow_TAB_Nennweite("Bezeichnung") = Dataview_Nennweite(0).Row("Bezeichnung")
                    Datarow_TAB_Nennweite("SWK_ID") = Dataview_Nennweite(0).Row("ID")
                    Datarow_TAB_Nennweite("ID") = Dataview_Nennweite(0).Row("ID")
                    Datarow_TAB_Nennweite("Anzeige_reihe") = Dataview_Nennweite(0).Row("Anzeige_reihe")
                    ' Damping columns are copied for RAMC and RAGM, and regulator columns for
                    ' RAKD. The RAKD selection fields are read from row 0 of the sorted view on
                    ' every added row, so they end as the first row's values.
                    If DRP_Eingabe.Modell = "RAMC" Or DRP_Eingabe.Modell = "RAGM" Then
                        Datarow_TAB_Nennweite("Meld_Dämpf") = Dataview_ModellCode(j - 1).Row("Meld_Dämpf")
                        Datarow_TAB_Nennweite("Dämpfung") = Dataview_ModellCode(j - 1).Row("Dämpfung")
                    End If
                    If DRP_Eingabe.Modell = "RAKD" Then
                        Datarow_TAB_Nennweite("Meld_regler") = Dataview_ModellCode(j - 1).Row("Meld_Regler")
                        DRP_Eingabe.Auswahl_Geräteausf_Meld_Regler = Dataview_ModellCode(0).Row("Meld_Regler")
                        DRP_Eingabe.Auswahl_Geräteausf_Option_Regler = Dataview_ModellCode(0).Row("Option_Regler")

                    End If
                    DataTable_TAB_Nennweite.Rows.Add(Datarow_TAB_Nennweite)

                    ID_alt = nennweite_ID
                End If
            End If
        Next
        berechnen_Nennweite_MC = True

Exit_:
    End Function
    ''' <summary>
    ''' Lists the process connections for MR/SWK combination Nr_SWK and Nennweite Nr_nennweite (for
    ''' RAKD also the regulator option) whose rated Druck covers the threshold Druck_Bezug - 1.013.
    ''' Example: Druck_Bezug 11.013 keeps connections with a Druck of at least 10.
    ''' Merker_Prozessanschluss names the standard connection only if it passes the threshold. The
    ''' function returns True when at least one connection qualified.
    ''' </summary>
    Public Function berechnung_Prozessanschluss_MC(ByVal Nr_SWK As Long, ByVal Nr_nennweite As Long) As Boolean

        Dim ID As Integer
        Dim zwischen As Boolean
        Dim ID_alt As Integer
        Dim j As Integer
        Dim suche As String

        Dim suchstring As String
        zwischen = False
        Merker_Prozessanschluss = ""

        'löschen Auswahlbox
        DataTable_TAB_Prozessanschluss.Clear()
        Dataview_ModellCode = New System.Data.DataView(Dataset_DRP.Tables(DRP_Eingabe.Auswahl_Modell_TAB1.ToString), "", "", DataViewRowState.CurrentRows)

        suche = "Nr_MR_SWK_Komb='" & Nr_SWK.ToString & "' and Nr_Nennweite ='" & Nr_nennweite.ToString & "'"
        If DRP_Eingabe.Modell = "RAKD" Then
            suche = "Nr_MR_SWK_Komb='" & Nr_SWK.ToString & "' and Nr_Nennweite ='" & Nr_nennweite.ToString & "'" & " And Option_Regler = " + DRP_Eingabe.Auswahl_Geräteausf_Mit_Regler.ToString
        End If
        Dataview_ModellCode.RowFilter = suche + " and standard=true"
        If Dataview_ModellCode.Count = 0 Then
            Dataview_ModellCode.RowFilter = suche
        Else
            'erst den standardprozessanschluss für anzeige

            Dim p_neu As Integer = Dataview_ModellCode(0).Row("nr_prozessanschl")
            Dim schwelle As Double
            schwelle = DRP_Eingabe.Druck_Bezug - 1.013

            suchstring = "ID=" + p_neu.ToString + " and Druck>= " & (Str(schwelle))
            suchstring = "ID=" + p_neu.ToString + " and Druck> " & (Str(schwelle))
            ' Str writes the threshold with a period as decimal separator regardless of culture,
            ' as the filter expression needs. For the default connection, only a strictly greater
            ' Druck qualifies.
            Dataview_Prozessanschluss.RowFilter = suchstring

            If Dataview_Prozessanschluss.Count > 0 Then
                Select Case Sprache
                    Case 0
                        Merker_Prozessanschluss = Dataview_Prozessanschluss(0).Row("Bezeichnung_D")
                    Case 1
                        Merker_Prozessanschluss = Dataview_Prozessanschluss(0).Row("Bezeichnung_E")
                    Case 2
                        Merker_Prozessanschluss = Dataview_Prozessanschluss(0).Row("Bezeichnung_F")

                End Select


            End If


        End If

        Dataview_ModellCode.RowFilter = suche
        Dataview_ModellCode.Sort = "nr_prozessanschl"

        If Dataview_ModellCode.Count > 0 Then


            'Auswahlbox löschen
            DataTable_TAB_Prozessanschluss.Clear()
            For j = 1 To Dataview_ModellCode.Count
                ID = Dataview_ModellCode(j - 1).Row("nr_prozessanschl")

                Dim p_neu As Integer = Dataview_ModellCode(j - 1).Row("nr_prozessanschl")
                Dim schwelle As Double
                schwelle = DRP_Eingabe.Druck_Bezug - 1.013

                suchstring = "ID=" + p_neu.ToString + " and Druck>= " & (Str(schwelle))

                Dataview_Prozessanschluss.RowFilter = suchstring
                Dataview_Prozessanschluss.RowFilter = suchstring

                If Dataview_Prozessanschluss.Count = 1 Then
                    zwischen = True
                    If ID <> ID_alt Then
                        Datarow_TAB_Prozessanschluss = DataTable_TAB_Prozessanschluss.NewRow
                        Datarow_TAB_Prozessanschluss("CODE") = Dataview_Prozessanschluss(0).Row("Code")
                        Datarow_TAB_Prozessanschluss("Anzeige_reihe") = Dataview_Prozessanschluss(0).Row("Anzeige_reihe")
                        Datarow_TAB_Prozessanschluss("druck") = Dataview_Prozessanschluss(0).Row("druck")

                        If DRP_Eingabe.Modell = "RAMC" Or DRP_Eingabe.Modell = "RAGM" Then
                            Datarow_TAB_Prozessanschluss("Meld_Dämpf") = Dataview_ModellCode(j - 1).Row("Meld_Dämpf")
                            Datarow_TAB_Prozessanschluss("Dämpfung") = Dataview_ModellCode(j - 1).Row("Dämpfung")
                        End If
                        Select Case Sprache
                            Case 0
                                Datarow_TAB_Prozessanschluss("Bezeichnung") = Dataview_Prozessanschluss(0).Row("Bezeichnung_D")
                            Case 1
                                Datarow_TAB_Prozessanschluss("Bezeichnung") = Dataview_Prozessanschluss(0).Row("Bezeichnung_E")
                            Case 2
                                Datarow_TAB_Prozessanschluss("Bezeichnung") = Dataview_Prozessanschluss(0).Row("Bezeichnung_F")

                        End Select

                        Datarow_TAB_Prozessanschluss("SWK_ID") = Dataview_Prozessanschluss(0).Row("ID")
                        Datarow_TAB_Prozessanschluss("ID") = Dataview_Prozessanschluss(0).Row("ID")
                        DataTable_TAB_Prozessanschluss.Rows.Add(Datarow_TAB_Prozessanschluss)
                        ID_alt = ID
                    End If
                End If
            Next
        End If
Exit_:
        Return zwischen
    End Function
    ''' <summary>
    ''' Rebuilds Datatable_Tab_Geräteausf for RAKD from TAB1 rows that match the Nennweite, process
    ''' connection, MR/SWK combination and regulator option, with one entry per distinct
    ''' Nr_geräteausf in sorted order. With a regulator selected, versions whose Vordruckregler or
    ''' gegendruckregler flag differs from the selection are skipped. Merker_geräteausf gets the
    ''' label of the last listed version flagged standard. The function returns True when any TAB1
    ''' row matched, even if every version was skipped.
    ''' </summary>
    Public Function Berechnen_Gehäuseausf_KDneu(ByVal Nennweite As Long, ByVal Prozess As Long, ByVal MR_SWK As Long, ByVal Regler As Boolean) As Boolean
        Dim zwischen As Boolean
        Dim ID As Integer
        Dim ID_alt As Integer
        Dim j As Integer

        zwischen = False
        Dataview_ModellCode = New System.Data.DataView(Dataset_DRP.Tables(DRP_Eingabe.Auswahl_Modell_TAB1.ToString), "", "", DataViewRowState.CurrentRows)
        Dataview_ModellCode.RowFilter = "Nr_Nennweite=" + Nennweite.ToString + " and Nr_Prozessanschl=" + Prozess.ToString + " and Nr_MR_SWK_Komb=" + MR_SWK.ToString + " and Option_regler=" + Regler.ToString
        Dataview_ModellCode.Sort = "nr_geräteausf"
        ID_alt = -1
        Datatable_Tab_Geräteausf.Clear()
        Merker_geräteausf = ""

        If Dataview_ModellCode.Count = 0 Then GoTo Exit_
        zwischen = True

        For j = 1 To Dataview_ModellCode.Count
            ID = Dataview_ModellCode(j - 1).Row("Nr_geräteausf")
            If ID_alt <> ID Then
                Dataview_Geräteausf.RowFilter = "ID=" & ID.ToString

                ' ID_alt is updated before the regulator checks, so a skipped version is not
                ' retried on its later duplicate rows.
                ID_alt = ID
                If Dataview_Geräteausf.Count() = 1 Then
                    If DRP_Eingabe.Auswahl_Geräteausf_Mit_Regler Then
                        If DRP_Eingabe.Auswahl_Vordruckregler <> Dataview_Geräteausf(0).Row("Vordruckregler") Then GoTo nächsterRohrdurchmesser
                        If DRP_Eingabe.Auswahl_Gegendruckregler <> Dataview_Geräteausf(0).Row("gegendruckregler") Then GoTo nächsterRohrdurchmesser
                    End If

                    If Dataview_Geräteausf.Count() = 1 Then
                        Datarow_Tab_Geräteausf = Datatable_Tab_Geräteausf.NewRow
                        Datarow_Tab_Geräteausf("ID") = Dataview_Geräteausf(0).Row("ID")
                        Datarow_Tab_Geräteausf("CODE") = Dataview_Geräteausf(0).Row("Code")

                        Datarow_Tab_Geräteausf("standard") = Dataview_Geräteausf(0).Row("standard")

                        Datarow_Tab_Geräteausf("Anzeige_Reihe") = Dataview_Geräteausf(0).Row("Anzeige_Reihe")
                        Select Case Sprache
                            Case 0
                                Datarow_Tab_Geräteausf("Bezeichnung") = Dataview_Geräteausf(0).Row("Bezeichnung_D")
                            Case 1
                                Datarow_Tab_Geräteausf("Bezeichnung") = Dataview_Geräteausf(0).Row("Bezeichnung_E")
                            Case 2
                                Datarow_Tab_Geräteausf("Bezeichnung") = Dataview_Geräteausf(0).Row("Bezeichnung_F")
                        End Select
                        If Datarow_Tab_Geräteausf("standard") = True Then
                            Merker_geräteausf = Datarow_Tab_Geräteausf("Bezeichnung")
                        End If
                        Datatable_Tab_Geräteausf.Rows.Add(Datarow_Tab_Geräteausf)
                    End If

                End If
            End If
nächsterRohrdurchmesser:
        Next
Exit_:

        Berechnen_Gehäuseausf_KDneu = zwischen
    End Function
    ''' <summary>
    ''' Lists device versions from TAB2 for the given Anzeigeteil, Gehäuse and HiAus IDs. The view
    ''' is sorted by nr_gehäuse while duplicates are checked on Nr_geräteausf, so a version appears
    ''' once only when its rows are adjacent. Merker_geräteausf gets the last standard label, and
    ''' the function returns True when any row matched.
    ''' </summary>
    Public Function Berechnen_Gehäuseausf_KD(ByVal Anzeigeteil As Long, ByVal Gehäuse As Long, ByVal HiAus As Long, ByVal Regler As Boolean) As Boolean
        Dim zwischen As Boolean
        Dim ID As Integer
        Dim ID_alt As Integer
        Dim j As Integer

        zwischen = False

        Dataview_ModellCode = New System.Data.DataView(Dataset_DRP.Tables(DRP_Eingabe.Auswahl_Modell_TAB2.ToString), "", "", DataViewRowState.CurrentRows)


        Dataview_ModellCode.RowFilter = "Nr_Anzeigeteil=" + Anzeigeteil.ToString + " and Nr_gehäuse=" + Gehäuse.ToString + " and Nr_Hilfsenerg_Ausgang=" + HiAus.ToString
        Dataview_ModellCode.Sort = "nr_gehäuse"

        ID_alt = -1
        Datatable_Tab_Geräteausf.Clear()
        Merker_geräteausf = ""
        If Dataview_ModellCode.Count = 0 Then GoTo Exit_
        zwischen = True

        For j = 1 To Dataview_ModellCode.Count
            ID = Dataview_ModellCode(j - 1).Row("Nr_geräteausf")
            If ID_alt <> ID Then
                Dataview_Geräteausf.RowFilter = "ID=" & ID.ToString
                ID_alt = ID
                If Dataview_Geräteausf.Count() = 1 Then
                    Datarow_Tab_Geräteausf = Datatable_Tab_Geräteausf.NewRow
                    Datarow_Tab_Geräteausf("ID") = Dataview_Geräteausf(0).Row("ID")
                    Datarow_Tab_Geräteausf("CODE") = Dataview_Geräteausf(0).Row("Code")
                    Datarow_Tab_Geräteausf("standard") = Dataview_Geräteausf(0).Row("standard")

                    Datarow_Tab_Geräteausf("Anzeige_Reihe") = Dataview_Geräteausf(0).Row("Anzeige_Reihe")
                    Select Case Sprache
                        Case 0
                            Datarow_Tab_Geräteausf("Bezeichnung") = Dataview_Geräteausf(0).Row("Bezeichnung_D")
                        Case 1
                            Datarow_Tab_Geräteausf("Bezeichnung") = Dataview_Geräteausf(0).Row("Bezeichnung_E")
                        Case 2
                            Datarow_Tab_Geräteausf("Bezeichnung") = Dataview_Geräteausf(0).Row("Bezeichnung_F")

                    End Select
                    If Datarow_Tab_Geräteausf("standard") = True Then
                        Merker_geräteausf = Datarow_Tab_Geräteausf("Bezeichnung")
                    End If
                    Datatable_Tab_Geräteausf.Rows.Add(Datarow_Tab_Geräteausf)

                End If
            End If
        Next
Exit_:

        Berechnen_Gehäuseausf_KD = zwischen
    End Function
    ''' <summary>
    ''' Builds DataTable_TAB_Anzeigeteil from every TAB2 row, one entry per Nr_Anzeigeteil in
    ''' ascending order, copying U1 to U3, T1 to T3 and the label in the current language.
    ''' Merker_Anzeigeteil holds the label of the last entry flagged standard, or stays empty if
    ''' none is.
    ''' </summary>
    Public Sub Berechnen_Anzeigeteil_MC_GM()
        Dim ID As Integer
        Dim ID_alt As Integer
        Dim j As Integer

        Dataview_ModellCode = New System.Data.DataView(Dataset_DRP.Tables(DRP_Eingabe.Auswahl_Modell_TAB2.ToString), "", "", DataViewRowState.CurrentRows)

        Dataview_ModellCode.RowFilter = ""
        Dataview_ModellCode.Sort = "nr_Anzeigeteil"
        ID_alt = -1
        DataTable_TAB_Anzeigeteil.Clear()
        Merker_Anzeigeteil = ""

        If Dataview_ModellCode.Count = 0 Then GoTo Exit_


        For j = 1 To Dataview_ModellCode.Count
            ID = Dataview_ModellCode(j - 1).Row("Nr_Anzeigeteil")
            If ID_alt <> ID Then
                Dataview_Anzeigeteil.RowFilter = "ID=" & ID.ToString
                ID_alt = ID
                If Dataview_Anzeigeteil.Count() = 1 Then
                    Datarow_TAB_Anzeigeteil = DataTable_TAB_Anzeigeteil.NewRow
                    Datarow_TAB_Anzeigeteil("ID") = Dataview_Anzeigeteil(0).Row("ID")
                    Datarow_TAB_Anzeigeteil("CODE") = Dataview_Anzeigeteil(0).Row("Code")
                    Datarow_TAB_Anzeigeteil("standard") = Dataview_Anzeigeteil(0).Row("standard")

                    Datarow_TAB_Anzeigeteil("U1") = Dataview_Anzeigeteil(0).Row("U1")
                    Datarow_TAB_Anzeigeteil("U2") = Dataview_Anzeigeteil(0).Row("U2")
                    Datarow_TAB_Anzeigeteil("U3") = Dataview_Anzeigeteil(0).Row("U3")
                    Datarow_TAB_Anzeigeteil("T1") = Dataview_Anzeigeteil(0).Row("T1")
                    Datarow_TAB_Anzeigeteil("T2") = Dataview_Anzeigeteil(0).Row("T2")
                    Datarow_TAB_Anzeigeteil("T3") = Dataview_Anzeigeteil(0).Row("T3")

                    Datarow_TAB_Anzeigeteil("Anzeige_Reihe") = Dataview_Anzeigeteil(0).Row("Anzeige_Reihe")
                    Select Case Sprache
                        Case 0
                            Datarow_TAB_Anzeigeteil("Bezeichnung") = Dataview_Anzeigeteil(0).Row("Bezeichnung_D")
                        Case 1
                            Datarow_TAB_Anzeigeteil("Bezeichnung") = Dataview_Anzeigeteil(0).Row("Bezeichnung_E")
                        Case 2
                            Datarow_TAB_Anzeigeteil("Bezeichnung") = Dataview_Anzeigeteil(0).Row("Bezeichnung_F")
                    End Select
                    If Datarow_TAB_Anzeigeteil("standard") = True Then
                        Merker_Anzeigeteil = Datarow_TAB_Anzeigeteil("Bezeichnung")
                    End If
                    DataTable_TAB_Anzeigeteil.Rows.Add(Datarow_TAB_Anzeigeteil)

                End If
            End If
        Next
Exit_:

        Exit Sub
    End Sub
    Public Function Berechnen_Geräteausführung()

    End Function
    ''' <summary>
    ''' Lists the housings available with display part ID_Anzeigeteil in TAB2, one per distinct
    ''' Nr_gehäuse, together with Max_Temp. It returns False when no row matches. Merker_Gehäuse is
    ''' cleared only after that check, so a failed call keeps the old default label.
    ''' </summary>
    Public Function Berechnen_Gehäuse_MC_GM(ByVal ID_Anzeigeteil As Integer) As Boolean
        '                       (erst alle Schritte für STD-Anzeigeteil
        'Berechnen_Anzeigeteil   Anzeigeteile für jeden Code, falls fest geführt Part-Nr. finden
        'Berechnen Gehäuse      alle Code-Stellen abgrasen, Gehäuse je nach festgelegter Typen-Nr.
        'berechnen_hiAus

        ' setzen Grundeinstellung für Gehäuse und AnzeigeTeil
        Dim zwischen As Boolean
        Dim ID As Integer
        Dim ID_alt As Integer
        Dim j As Integer

        zwischen = False


        Dataview_ModellCode = New System.Data.DataView(Dataset_DRP.Tables(DRP_Eingabe.Auswahl_Modell_TAB2.ToString), "", "", DataViewRowState.CurrentRows)

        Dataview_ModellCode.RowFilter = "Nr_Anzeigeteil=" + ID_Anzeigeteil.ToString
        Dataview_ModellCode.Sort = "nr_gehäuse"

        '#### Gehäuse ########################

        ID_alt = -1
        DataTable_TAB_Gehäuse.Clear()
        If Dataview_ModellCode.Count = 0 Then GoTo Exit_
        Merker_Gehäuse = ""
        zwischen = True

        For j = 1 To Dataview_ModellCode.Count
            ID = Dataview_ModellCode(j - 1).Row("Nr_gehäuse")
            If ID_alt <> ID Then
                Dataview_Gehäuse.RowFilter = "ID=" & ID.ToString
                ID_alt = ID
                If Dataview_Gehäuse.Count() = 1 Then
                    Datarow_TAB_Gehäuse = DataTable_TAB_Gehäuse.NewRow
                    Datarow_TAB_Gehäuse("ID") = Dataview_Gehäuse(0).Row("ID")
                    Datarow_TAB_Gehäuse("CODE") = Dataview_Gehäuse(0).Row("Code")

                    Datarow_TAB_Gehäuse("standard") = Dataview_Gehäuse(0).Row("standard")
                    Datarow_TAB_Gehäuse("Max_Temp") = Dataview_Gehäuse(0).Row("Max_temp")

                    Datarow_TAB_Gehäuse("Anzeige_reihe") = Dataview_Gehäuse(0).Row("Anzeige_reihe")
                    Select Case Sprache
                        Case 0
                            Datarow_TAB_Gehäuse("Bezeichnung") = Dataview_Gehäuse(0).Row("Bezeichnung_D")
                        Case 1
                            Datarow_TAB_Gehäuse("Bezeichnung") = Dataview_Gehäuse(0).Row("Bezeichnung_E")
                        Case 2
                            Datarow_TAB_Gehäuse("Bezeichnung") = Dataview_Gehäuse(0).Row("Bezeichnung_F")

                    End Select
                    If Datarow_TAB_Gehäuse("standard") = True Then
                        Merker_Gehäuse = Datarow_TAB_Gehäuse("Bezeichnung")
                    End If

                    DataTable_TAB_Gehäuse.Rows.Add(Datarow_TAB_Gehäuse)

                End If
            End If
        Next
Exit_:

        Berechnen_Gehäuse_MC_GM = zwischen
    End Function
    ''' <summary>
    ''' Lists the distinct Nr_Hilfsenerg_Ausgang values for display part ID_Anzeigeteil in the same
    ''' way. Merker_HiAus is cleared only when rows exist, and the function returns True when at
    ''' least one TAB2 row matched.
    ''' </summary>
    Public Function Berechnen_HiAus_MC_GM(ByVal ID_Anzeigeteil As Integer) As Boolean
        '                       (erst alle Schritte für STD-Anzeigeteil
        'Berechnen_Anzeigeteil   Anzeigeteile für jeden Code, falls fest geführt Part-Nr. finden
        'Berechnen Gehäuse      alle Code-Stellen abgrasen, Gehäuse je nach festgelegter Typen-Nr.
        'berechnen_hiAus

        ' setzen Grundeinstellung
        Dim zwischen As Boolean
        Dim ID As Integer
        Dim ID_alt As Integer
        Dim j As Integer

        zwischen = False

        Dataview_ModellCode = New System.Data.DataView(Dataset_DRP.Tables(DRP_Eingabe.Auswahl_Modell_TAB2.ToString), "", "", DataViewRowState.CurrentRows)

        Dataview_ModellCode.RowFilter = "Nr_Anzeigeteil=" + ID_Anzeigeteil.ToString
        Dataview_ModellCode.Sort = "Nr_Hilfsenerg_Ausgang"

        ID_alt = -1
        DataTable_TAB_HiAus.Clear()
        If Dataview_ModellCode.Count = 0 Then
        Else
            Merker_HiAus = ""
            zwischen = True
            For j = 1 To Dataview_ModellCode.Count
                ID = Dataview_ModellCode(j - 1).Row("Nr_Hilfsenerg_Ausgang")
                If ID_alt <> ID Then
                    Dataview_HiAuS.RowFilter = "ID=" & ID.ToString
                    ID_alt = ID
                    If Dataview_HiAuS.Count() = 1 Then
                        Datarow_TAB_HiAus = DataTable_TAB_HiAus.NewRow
                        Datarow_TAB_HiAus("ID") = Dataview_HiAuS(0).Row("ID")
                        Datarow_TAB_HiAus("CODE") = Dataview_HiAuS(0).Row("Code")
                        Datarow_TAB_HiAus("standard") = Dataview_HiAuS(0).Row("standard")
                        Datarow_TAB_HiAus("Anzeige_reihe") = Dataview_HiAuS(0).Row("anzeige_reihe")
                        Select Case Sprache
                            Case 0
                                Datarow_TAB_HiAus("Bezeichnung") = Dataview_HiAuS(0).Row("Bezeichnung_D")
                            Case 1
                                Datarow_TAB_HiAus("Bezeichnung") = Dataview_HiAuS(0).Row("Bezeichnung_E")
                            Case 2
                                Datarow_TAB_HiAus("Bezeichnung") = Dataview_HiAuS(0).Row("Bezeichnung_F")
                        End Select

                        If Datarow_TAB_HiAus("standard") = True Then
                            Merker_HiAus = Datarow_TAB_HiAus("Bezeichnung")
                        End If
                        DataTable_TAB_HiAus.Rows.Add(Datarow_TAB_HiAus)
                    End If


                End If
            Next

        End If
        Berechnen_HiAus_MC_GM = zwischen
    End Function

#End Region
#End Region
#End Region
#Region "suchen und aktualisieren Eingabevariable"
    ''' <summary>
    ''' Maps a process-connection label back to its row in TAB_Prozessanschluss, the list built
    ''' above, and stores ID, Code and rated Druck in DRP_Eingabe. It returns the first match's ID,
    ''' or 0 when none is found. A Druck of 0 is stored as 9999, which keeps it out of the pressure
    ''' test below. For RAMC and RAGM it shows message 28 when Druck_Bezug exceeds Druck + 1.013;
    ''' otherwise, for gas, it shows the row's Meld_Dämpf message when Dämpfung exceeds Dichte_bezug
    ''' * 1000.
    ''' </summary>
    Public Function suche_Prozessanschluss_ID(ByVal Bezeichnung As String)
        DataView_TAB_Prozessanschluss2 = New System.Data.DataView(Dataset_DRP.Tables("TAB_Prozessanschluss"), "", "", DataViewRowState.CurrentRows)
        DataView_TAB_Prozessanschluss2.RowFilter = "Bezeichnung='" & Bezeichnung & "'"
        If DataView_TAB_Prozessanschluss2.Count <> 0 Then
            suche_Prozessanschluss_ID = DataView_TAB_Prozessanschluss2(0).Row("ID")
            DRP_Eingabe.Auswahl_Prozessanschluss_ID = DataView_TAB_Prozessanschluss2(0).Row("ID")
            Try
                DRP_Eingabe.Auswahl_Prozessanschluss_Code = DataView_TAB_Prozessanschluss2(0).Row("Code")
            Catch
                DRP_Eingabe.Auswahl_Prozessanschluss_Code = ""

            End Try

            DRP_Eingabe.Auswahl_prozessanschluss_Druck = DataView_TAB_Prozessanschluss2(0).Row("DRuck")
            If DRP_Eingabe.Auswahl_prozessanschluss_Druck = 0 Then
                DRP_Eingabe.Auswahl_prozessanschluss_Druck = 9999
            End If

            Select Case DRP_Eingabe.Modell
                Case "RAMC", "RAGM"
                    If DataView_TAB_Prozessanschluss2.Count > 0 Then
                        ' Any error while reading the damping columns or showing messages is
                        ' caught and ignored.
                        Try


                            DRP_Eingabe.Auswahl_Prozessanschluss_Dämpfung = DataView_TAB_Prozessanschluss2(0).Row("Dämpfung")
                            DRP_Eingabe.Auswahl_Prozessanschluss_Meldung_Dämpfung = DataView_TAB_Prozessanschluss2(0).Row("Meld_Dämpf")
                            'aktiv
                            If DRP_Eingabe.Druck_Bezug > DRP_Eingabe.Auswahl_prozessanschluss_Druck + 1.013 Then
                                Meldungen_Löschen()
                                Meldungen_Anzeigen(28, 0, 0)
                                Meldungen_Fenster_aktiv()
                            Else
                                If DRP_Eingabe.Messstoff_Gas Then
                                    If DRP_Eingabe.Auswahl_Prozessanschluss_Dämpfung > 0 Then
                                        ' Example: Dichte_bezug 1.2 gives a limit of 1200, so a
                                        ' Dämpfung of 1500 raises the row's message.
                                        If DRP_Eingabe.Auswahl_Prozessanschluss_Dämpfung > DRP_Eingabe.Dichte_bezug * 1000 Then
                                            Meldungen_Löschen()
                                            Meldungen_Anzeigen(DRP_Eingabe.Auswahl_Prozessanschluss_Meldung_Dämpfung, 0, 0)
                                            Meldungen_Fenster_aktiv()

                                        End If
                                    End If
                                End If
                            End If
                        Catch
                        End Try
                    End If
                Case Else

            End Select
        Else
            suche_Prozessanschluss_ID = 0
            DRP_Eingabe.Auswahl_Prozessanschluss_ID = 0
        End If
    End Function
    ''' <summary>
    ''' Maps a label to ID and Code in the connection material list and requires exactly one match.
    ''' Otherwise the ID and the return value are 0 and the Code keeps its old value.
    ''' </summary>
    Public Function suche_Anschluss_id(ByVal Bezeichnung As String) As Integer
        DataView_Tab_Anschluss2 = New System.Data.DataView(Dataset_DRP.Tables("Tab_Anschluss"), "Bezeichnung='" & Bezeichnung & "'", "", DataViewRowState.CurrentRows)
        If DataView_Tab_Anschluss2.Count = 1 Then
            suche_Anschluss_id = DataView_Tab_Anschluss2(0).Row("ID")
            DRP_Eingabe.Auswahl_Anschluss_ID = DataView_Tab_Anschluss2(0).Row("ID")
            DRP_Eingabe.Auswahl_Anschluss_Code = DataView_Tab_Anschluss2(0).Row("Code")

        Else
            suche_Anschluss_id = 0
            DRP_Eingabe.Auswahl_Anschluss_ID = 0


        End If


    End Function

    ''' <summary>
    ''' Performs the same lookup in Skalenausf using the current language's label column. With a
    ''' Sprache other than 0 to 2, the view from an earlier call is the one tested.
    ''' </summary>
    Public Function suche_skalenausf_ID(ByVal Bezeichnung As String) As Integer
        Select Case Sprache
            Case 0
                Dataview_Skalenausf2 = New System.Data.DataView(Dataset_DRP.Tables("Skalenausf"), "Bezeichnung_D='" & Bezeichnung & "'", "Anzeige_reihe", DataViewRowState.CurrentRows)

            Case 1
                Dataview_Skalenausf2 = New System.Data.DataView(Dataset_DRP.Tables("Skalenausf"), "Bezeichnung_E='" & Bezeichnung & "'", "Anzeige_reihe", DataViewRowState.CurrentRows)

            Case 2
                Dataview_Skalenausf2 = New System.Data.DataView(Dataset_DRP.Tables("Skalenausf"), "Bezeichnung_F='" & Bezeichnung & "'", "Anzeige_reihe", DataViewRowState.CurrentRows)
        End Select
        If Dataview_Skalenausf2.Count = 1 Then
            suche_skalenausf_ID = Dataview_Skalenausf2(0).Row("ID")
            DRP_Eingabe.Auswahl_Skalenausf_ID = Dataview_Skalenausf2(0).Row("ID")
            DRP_Eingabe.Auswahl_Skalenausf_Code = Dataview_Skalenausf2(0).Row("Code")

        Else
            suche_skalenausf_ID = 0
            DRP_Eingabe.Auswahl_Skalenausf_ID = 0


        End If

Exit_:

    End Function
    ''' <summary>
    ''' Looks up the regulator option by its label in the current language, stores label, Code,
    ''' Max_druck and Max_temp, and returns its ID. A failed lookup returns 0 and stores nothing.
    ''' </summary>
    Public Function suche_Opt_Regler_id(ByVal Bezeichnung As String) As Integer

        Dim pos_optreg As Integer = 0
        Select Case Sprache
            Case 0


                dataview_opt_Regler2 = New System.Data.DataView(Dataset_DRP.Tables("OPt_Regler"), "Bezeichnung_D='" & Bezeichnung.ToString & "'", "", DataViewRowState.CurrentRows)

                If dataview_opt_Regler2.Count = 1 Then
                    DRP_Eingabe.Auswahl_Opt_Regler_Bezeichnungung = dataview_opt_Regler2(0).Row("Bezeichnung_D")


                End If
            Case 1


                dataview_opt_Regler2 = New System.Data.DataView(Dataset_DRP.Tables("OPt_Regler"), "Bezeichnung_E='" & Bezeichnung.ToString & "'", "", DataViewRowState.CurrentRows)

                If dataview_opt_Regler2.Count = 1 Then
                    DRP_Eingabe.Auswahl_Opt_Regler_Bezeichnungung = dataview_opt_Regler2(0).Row("Bezeichnung_E")


                End If

            Case 2


                dataview_opt_Regler2 = New System.Data.DataView(Dataset_DRP.Tables("OPt_Regler"), "Bezeichnung_F='" & Bezeichnung.ToString & "'", "", DataViewRowState.CurrentRows)

                If dataview_opt_Regler2.Count = 1 Then
                    DRP_Eingabe.Auswahl_Opt_Regler_Bezeichnungung = dataview_opt_Regler2(0).Row("Bezeichnung_F")

                End If
        End Select
        If dataview_opt_Regler2.Count = 1 Then
            DRP_Eingabe.Auswahl_Opt_Regler_Code = dataview_opt_Regler2(0).Row("Code")
            DRP_Eingabe.Auswahl_Opt_Regler_Max_druck = dataview_opt_Regler2(0).Row("Max_druck")
            DRP_Eingabe.Auswahl_Opt_Regler_MAX_temp = dataview_opt_Regler2(0).Row("Max_temp")
            pos_optreg = dataview_opt_Regler2(0).Row("ID")
        End If
        Return pos_optreg

Exit_:

    End Function
    ''' <summary>
    ''' Maps a label to ID and Code in the fitting material list. Without a single match, the ID and
    ''' the return value become 0.
    ''' </summary>
    Public Function suche_Armatur_id(ByVal Bezeichnung As String) As Integer
        DataView_Tab_Armatur2 = New System.Data.DataView(Dataset_DRP.Tables("Tab_Armatur"), "Bezeichnung='" & Bezeichnung & "'", "", DataViewRowState.CurrentRows)
        If DataView_Tab_Armatur2.Count = 1 Then
            suche_Armatur_id = DataView_Tab_Armatur2(0).Row("ID")
            DRP_Eingabe.Auswahl_Armatur_ID = DataView_Tab_Armatur2(0).Row("ID")
            DRP_Eingabe.Auswahl_Armatur_Code = DataView_Tab_Armatur2(0).Row("Code")

        Else
            suche_Armatur_id = 0
            DRP_Eingabe.Auswahl_Armatur_ID = 0
        End If

    End Function

    ''' <summary>
    ''' Maps a label to ID and Code in the Nennweite list. Without a single match, the ID and the
    ''' return value become 0.
    ''' </summary>
    Public Function suche_nennweite_ID(ByVal Bezeichnung As String) As Integer
        DataView_TAB_Nennweite2 = New System.Data.DataView(Dataset_DRP.Tables("Tab_Nennweite"), "", "", DataViewRowState.CurrentRows)
        DataView_TAB_Nennweite2.RowFilter = "Bezeichnung='" & Bezeichnung & "'"
        If DataView_TAB_Nennweite2.Count = 1 Then
            suche_nennweite_ID = DataView_TAB_Nennweite2(0).Row("ID")
            DRP_Eingabe.Auswahl_Nennweite_ID = DataView_TAB_Nennweite2(0).Row("ID")
            DRP_Eingabe.Auswahl_Nennweite_Code = DataView_TAB_Nennweite2(0).Row("Code")

        Else
            suche_nennweite_ID = 0
            DRP_Eingabe.Auswahl_Nennweite_ID = 0
        End If

    End Function
    ''' <summary>
    ''' Maps a label to ID and Code in the display part list. Without a single match, the ID and the
    ''' return value become 0.
    ''' </summary>
    Public Function suche_Anzeigeteil_ID(ByVal Bezeichnung As String) As Integer
        DataView_TAB_Anzeigeteil2 = New System.Data.DataView(Dataset_DRP.Tables("Tab_Anzeigeteil"), "", "", DataViewRowState.CurrentRows)
        DataView_TAB_Anzeigeteil2.RowFilter = "Bezeichnung='" & Bezeichnung & "'"
        If DataView_TAB_Anzeigeteil2.Count = 1 Then
            suche_Anzeigeteil_ID = DataView_TAB_Anzeigeteil2(0).Row("ID")
            DRP_Eingabe.Auswahl_Anzeigeteil_ID = DataView_TAB_Anzeigeteil2(0).Row("ID")
            DRP_Eingabe.Auswahl_Anzeigeteil_Code = DataView_TAB_Anzeigeteil2(0).Row("Code")

        Else
            suche_Anzeigeteil_ID = 0
            DRP_Eingabe.Auswahl_Anzeigeteil_ID = 0
        End If
    End Function
    ''' <summary>
    ''' Maps a label to ID and Code in the housing list. Without a single match, the ID and the
    ''' return value become 0.
    ''' </summary>
    Public Function suche_gehäuse_ID(ByVal Bezeichnung As String) As Integer
        DataView_TAB_Gehäuse2 = New System.Data.DataView(Dataset_DRP.Tables("Tab_Gehäuse"), "", "", DataViewRowState.CurrentRows)
        DataView_TAB_Gehäuse2.RowFilter = "Bezeichnung='" & Bezeichnung & "'"
        If DataView_TAB_Gehäuse2.Count = 1 Then
            suche_gehäuse_ID = DataView_TAB_Gehäuse2(0).Row("ID")
            DRP_Eingabe.Auswahl_Gehäuse_ID = DataView_TAB_Gehäuse2(0).Row("ID")

            DRP_Eingabe.Auswahl_Gehäuse_code = DataView_TAB_Gehäuse2(0).Row("Code")

        Else
            suche_gehäuse_ID = 0
            DRP_Eingabe.Auswahl_Gehäuse_ID = 0
        End If
    End Function
    ''' <summary>
    ''' Maps a label to ID and Code in the auxiliary output list, using the Bezeichnung column for
    ''' every language.
    ''' </summary>
    Public Function suche_HiAus_ID(ByVal Bezeichnung As String) As Integer
        DataView_TAB_HiAus2 = New System.Data.DataView(Dataset_DRP.Tables("Tab_HiAus"), "", "", DataViewRowState.CurrentRows)
        Select Case Sprache
            Case 0
                DataView_TAB_HiAus2.RowFilter = "Bezeichnung='" & Bezeichnung & "'"

            Case 1
                DataView_TAB_HiAus2.RowFilter = "Bezeichnung='" & Bezeichnung & "'"

            Case 2
                DataView_TAB_HiAus2.RowFilter = "Bezeichnung='" & Bezeichnung & "'"
        End Select
        If DataView_TAB_HiAus2.Count = 1 Then
            suche_HiAus_ID = DataView_TAB_HiAus2(0).Row("ID")
            DRP_Eingabe.Auswahl_HIAUS_ID = DataView_TAB_HiAus2(0).Row("ID")
            DRP_Eingabe.Auswahl_HIAUS_Code = DataView_TAB_HiAus2(0).Row("Code")

        Else
            suche_HiAus_ID = 0
            DRP_Eingabe.Auswahl_HIAUS_ID = 0
        End If
Exit_:
    End Function
    ''' <summary>
    ''' Unmatched labels fall back to ID 1 and Code NNN rather than 0.
    ''' </summary>
    Public Function suche_geräteausf_ID(ByVal Bezeichnung As String) As Integer
        DataView_Tab_Geräteausf2 = New System.Data.DataView(Dataset_DRP.Tables("Tab_geräteausf"), "", "", DataViewRowState.CurrentRows)
        DataView_Tab_Geräteausf2.RowFilter = "Bezeichnung='" & Bezeichnung & "'"
        If DataView_Tab_Geräteausf2.Count = 1 Then
            suche_geräteausf_ID = DataView_Tab_Geräteausf2(0).Row("ID")
            DRP_Eingabe.Auswahl_Geräteausf_ID = DataView_Tab_Geräteausf2(0).Row("ID")
            DRP_Eingabe.Auswahl_Geräteausf_Code = DataView_Tab_Geräteausf2(0).Row("Code")

        Else
            suche_geräteausf_ID = 1
            DRP_Eingabe.Auswahl_Geräteausf_ID = 1
            DRP_Eingabe.Auswahl_Geräteausf_Code = "NNN"
        End If
    End Function
#End Region
#Region "MC Tests"
    ''' <summary>
    ''' Returns True when the gas or liquid availability view has any row for Modell_Nr. The
    ''' RowFilter stays set afterwards.
    ''' </summary>
    Public Function Auswahl_Modell_möglich(ByVal Modell_Nr As Integer, ByVal ist_gas As Boolean)
        If ist_gas Then
            Dataview_Ausw_gas.RowFilter = "Nr_Modell=" & Modell_Nr.ToString
            Auswahl_Modell_möglich = Dataview_Ausw_gas.Count > 0
        Else
            Dataview_Ausw_fl.RowFilter = "Nr_Modell=" & Modell_Nr.ToString
            Auswahl_Modell_möglich = Dataview_Ausw_fl.Count > 0
        End If
    End Function
    Public Sub Kontrolle_Modellcode_MC(ByVal Bezeichnung As String)

    End Sub

#End Region
    ''' <summary>
    ''' Reads the label in the current language from row 0 of Dataview_Werkstoff, so callers must
    ''' filter that view first. Any other Sprache returns Nothing.
    ''' </summary>
    Public Function Werkstoff_bezeichnung_sprache() As String
        Select Case Sprache

            Case 0


                Werkstoff_bezeichnung_sprache = Dataview_Werkstoff(0).Row("Bezeichnung_D")


            Case 1


                Werkstoff_bezeichnung_sprache = Dataview_Werkstoff(0).Row("Bezeichnung_E")


            Case 2


                Werkstoff_bezeichnung_sprache = Dataview_Werkstoff(0).Row("Bezeichnung_F")

        End Select

    End Function
End Module
