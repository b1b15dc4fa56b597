' Keeps the shared DRP_Eingabe record in step with Form1's _fl and _gas input boxes and unit combo
' boxes. Most combo box handlers store the chosen unit in DRP_Eingabe. Depending on Medium_Hand
' and SetupVAR.Kalibrierhaus, they then either rerun Medium_db_Abgleich or clear the hand-entered
' values, and refresh the form with drp_eingabe_nach_form. The werte_prüfen routines and
' Umrechnung_auf_Bezugsbedingung read one tab's boxes into DRP_Eingabe and call the conversion
' routines in a fixed order, with Qmax_Umrechnung last. Many handlers return at once while
' Canias_Betrieb is True, and many also stop while Start_ok is True.
Imports System.IO.Ports
Imports System.Math
Imports ChartDirector


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub IB_Viskosität_fl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IB_Viskosität_fl.TextChanged
        ' Any runtime error in the block below, such as a failing conversion of the box text,
        ' jumps to L0.
        On Error GoTo L0
        ' While Canias_Betrieb is True nothing below runs, so edits are not copied into
        ' DRP_Eingabe.
        If Canias_Betrieb = False Then
            Fehler_Textbox_freigeben(IB_Viskosität_fl)
            ' An empty box leaves the previous Viskosität in place; otherwise the text is
            ' converted implicitly when it is assigned.
            If Not IB_Viskosität_fl.Text = "" Then DRP_Eingabe.Viskosität = IB_Viskosität_fl.Text
        End If
        Exit Sub
L0:
        ' Replaces the bad text with 1. Because the text changes, TextChanged fires again and,
        ' when Canias_Betrieb is False, stores 1 as the viscosity.
        IB_Viskosität_fl.Text = 1
    End Sub


    Private Sub IB_Viskosität_fl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles IB_Viskosität_fl.KeyPress
        ' The fourth argument of these Kontrolle_Focus calls links the boxes in the order
        ' IB_Viskosität_fl, IB_Dichte_fl, IB_Qmax_fl, IB_Qmax_gas.
        Kontrolle_Focus(e, IB_Viskosität_fl, Format_Viskosität_fl, IB_Dichte_fl)
    End Sub

    Private Sub IB_Dichte_fl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IB_Dichte_fl.TextChanged
        ' Unlike the viscosity handler, this one has no Canias_Betrieb check and does not copy the
        ' text into DRP_Eingabe; the werte_prüfen routines read it later.
        Fehler_Textbox_freigeben(IB_Dichte_fl)
    End Sub

    Private Sub IB_Dichte_fl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles IB_Dichte_fl.KeyPress
        Kontrolle_Focus(e, IB_Dichte_fl, Format_Dichte_fl, IB_Qmax_fl)
    End Sub


    Private Sub IB_Qmax_fl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles IB_Qmax_fl.KeyPress
        If Canias_Betrieb = True Then Exit Sub
        Kontrolle_Focus(e, IB_Qmax_fl, Format_Qmax_fl, IB_Qmax_gas)
        ' Runs after Kontrolle_Focus, so on Enter the focus ends on prüfbutton_fl whatever
        ' Kontrolle_Focus selected.
        If e.KeyChar = CChar(vbCr) Then prüfbutton_fl.Focus()
    End Sub
    Private Sub IB_Druck_fl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IB_Druck_fl.Click
        ' Selecting all text on click lets a newly typed value replace the old one in a single
        ' entry.
        IB_Druck_fl.SelectAll()
    End Sub

    Private Sub IB_Viskosität_fl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IB_Viskosität_fl.Click
        IB_Viskosität_fl.SelectAll()
    End Sub


    Private Sub IB_Dichte_fl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IB_Dichte_fl.Click
        IB_Dichte_fl.SelectAll()
    End Sub

    Private Sub IB_Qmax_fl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IB_Qmax_fl.Click
        IB_Qmax_fl.SelectAll()
    End Sub

    Private Sub Start_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Start.Tick

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub CB_Medium_gas_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Medium_gas.SelectedIndexChanged

        If Canias_Betrieb = True Then Exit Sub
        ' Only while Start_ok is False is the trimmed selection copied to TXT_Medium_GAS; focus
        ' passes through TXT_Medium_GAS and ends on IB_Temp_gas.
        If Start_ok = False Then
            TXT_Medium_GAS.Text = CB_Medium_gas.Text.Trim
            TXT_Medium_GAS.Focus()
            IB_Temp_gas.Focus()
        End If
    End Sub


    Private Sub IDM_Nr_gas_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub IDM_Nr_fl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IDM_Nr_fl.TextChanged
    End Sub


    Private Sub CB_Temp_fl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Temp_fl.SelectedIndexChanged

        If Canias_Betrieb = True Then Exit Sub
        ' The unit is stored before the Start_ok check, so it is kept even when the rest of the
        ' handler is skipped.
        DRP_Eingabe.Temperatur_Einheit = CB_Temp_fl.Text.Trim
        If Start_ok = True Then Exit Sub
        If DRP_Eingabe.Medium_Hand = False Then
            ' In database mode, Medium_db_Abgleich is rerun with the new unit and DRP_Eingabe is
            ' written back to the form.
            Call Medium_db_Abgleich()
            Call drp_eingabe_nach_form(DRP_Eingabe.Messstoff_Gas)
        Else
            ' With hand-entered medium data, viscosity and density are reset to 0 before the form
            ' is refreshed, so numbers typed under the old unit are not kept.
            DRP_Eingabe.Viskosität = 0
            DRP_Eingabe.Dichte = 0
            Call drp_eingabe_nach_form(DRP_Eingabe.Messstoff_Gas)
        End If
    End Sub

    Private Sub CB_Temp_gas_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Temp_gas.SelectedIndexChanged
        If Canias_Betrieb = True Then Exit Sub
        DRP_Eingabe.Temperatur_Einheit = CB_Temp_gas.Text.Trim
        If Start_ok = True Then Exit Sub
        If DRP_Eingabe.Medium_Hand = False Then
            Call Medium_db_Abgleich()
            Call drp_eingabe_nach_form(DRP_Eingabe.Messstoff_Gas)
        Else
            ' Same as the _fl temperature handler, but Dichte_IN is cleared as well.
            DRP_Eingabe.Viskosität = 0
            DRP_Eingabe.Dichte = 0
            DRP_Eingabe.Dichte_IN = 0
            Call drp_eingabe_nach_form(DRP_Eingabe.Messstoff_Gas)
        End If
    End Sub

    Private Sub CB_Ueberdruck_gas_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Ueberdruck_gas.SelectedIndexChanged

        If Canias_Betrieb = True Then Exit Sub
        If Start_ok = True Then Exit Sub
        ' The overpressure selection is not stored in DRP_Eingabe here; the werte_prüfen routines
        ' read it into Druck_ÜD. In database mode both calls need Kalibrierhaus False, and with it
        ' True nothing happens.
        If DRP_Eingabe.Medium_Hand = False Then
            If SetupVAR.Kalibrierhaus = False Then Call Medium_db_Abgleich()
            If SetupVAR.Kalibrierhaus = False Then Call pruefung_auf_Dampfdruck()
        Else
            DRP_Eingabe.Viskosität = 0
            DRP_Eingabe.Dichte = 0
            DRP_Eingabe.Dichte_IN = 0
            Call drp_eingabe_nach_form(DRP_Eingabe.Messstoff_Gas)
        End If
    End Sub

    Private Sub CB_druck_gas_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_druck_gas.SelectedIndexChanged
        If Canias_Betrieb = True Then Exit Sub
        ' The pressure unit is stored before the Start_ok check, as in the temperature handlers.
        DRP_Eingabe.Druck_Einheit = CB_druck_gas.Text.Trim
        If Start_ok = True Then Exit Sub
        If DRP_Eingabe.Medium_Hand = False Then
            If SetupVAR.Kalibrierhaus = False Then Call Medium_db_Abgleich()
            If SetupVAR.Kalibrierhaus = False Then Call pruefung_auf_Dampfdruck()
        Else
            DRP_Eingabe.Viskosität = 0
            DRP_Eingabe.Dichte = 0
            DRP_Eingabe.Dichte_IN = 0
            Call drp_eingabe_nach_form(DRP_Eingabe.Messstoff_Gas)
        End If
    End Sub

    Private Sub TabPage2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage2.Click

    End Sub

    Private Sub CB_Viskosität_gas_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Viskosität_gas.SelectedIndexChanged
        If Canias_Betrieb = True Then Exit Sub
        DRP_Eingabe.Viskosität_Einheit = CB_Viskosität_gas.Text.Trim
        If Start_ok = True Then Exit Sub
        ' In hand mode nothing is cleared, unlike the temperature and pressure handlers, so the
        ' typed viscosity stays and is now paired with the new unit.
        If DRP_Eingabe.Medium_Hand = False Then
            If SetupVAR.Kalibrierhaus = False Then Call Medium_db_Abgleich()
            If SetupVAR.Kalibrierhaus = False Then Call pruefung_auf_Dampfdruck()
        End If
    End Sub

    Private Sub CB_Dichte_gas_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Dichte_gas.SelectedIndexChanged
        If Canias_Betrieb = True Then Exit Sub
        DRP_Eingabe.Dichte_Einheit = Trim(CB_Dichte_gas.Text.Trim)
        ' Both unit labels follow the selection even while Start_ok is True; only the database
        ' lookup depends on it.
        LB_Dichte_gas_IN_EINH.Text = DRP_Eingabe.Dichte_Einheit
        LB_Dichte_gas_rel_EINH.Text = DRP_Eingabe.Dichte_Einheit
        If Start_ok = False Then
            If DRP_Eingabe.Medium_Hand = False Then
                If SetupVAR.Kalibrierhaus = False Then Call Medium_db_Abgleich()
            End If
        End If
        ' Focus moves to IB_Qmax_gas on every selection that passes the Canias_Betrieb check.
        IB_Qmax_gas.Focus()
    End Sub


    Private Sub CB_DF_Einheit_gas_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_DF_Einheit_gas.SelectedIndexChanged
        If Canias_Betrieb = True Then Exit Sub
        ' There is no Start_ok check here, so a unit change always recomputes Qmax and refreshes
        ' the gas tab (argument True).
        DRP_Eingabe.qmax_Einheit = CB_DF_Einheit_gas.Text.Trim
        Call Qmax_Umrechnung()
        Call drp_eingabe_nach_form(True)
        ' TabAusgabe is hidden after the unit change unless Lader_ok is True.
        If Lader_ok = False Then TabAusgabe.Visible = False
    End Sub
    Private Sub CB_DF_Einheit_fl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_DF_Einheit_fl.SelectedIndexChanged
        If Canias_Betrieb = True Then Exit Sub
        DRP_Eingabe.qmax_Einheit = CB_DF_Einheit_fl.Text.Trim
        Call Qmax_Umrechnung()
        ' Same as the gas version, but with False as the argument and without hiding TabAusgabe.
        Call drp_eingabe_nach_form(False)
    End Sub

    Private Sub CB_DF_Einheit_gas_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_DF_Einheit_gas.TextChanged
        If Canias_Betrieb = True Then Exit Sub
        If Start_ok = True Then Exit Sub
        ' Choosing an item also changes the text, so together with SelectedIndexChanged,
        ' Qmax_Umrechnung can run twice for one change. A typed unit is picked up only here, and
        ' only while Start_ok is False.
        DRP_Eingabe.qmax_Einheit = CB_DF_Einheit_gas.Text.Trim
        Call Qmax_Umrechnung()
    End Sub

    Private Sub CB_Ueberdruck_fl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Ueberdruck_fl.SelectedIndexChanged
        If Canias_Betrieb = True Then Exit Sub
        If Start_ok = True Then Exit Sub
        ' Same as the gas overpressure handler, but hand-entered values are never cleared here.
        If DRP_Eingabe.Medium_Hand = False Then
            If SetupVAR.Kalibrierhaus = False Then Call Medium_db_Abgleich()
            If SetupVAR.Kalibrierhaus = False Then Call pruefung_auf_Dampfdruck()
        End If
    End Sub

    Private Sub CB_Viskosität_fl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Viskosität_fl.SelectedIndexChanged
        If Canias_Betrieb = True Then Exit Sub
        ' Stored before the Start_ok check; in hand mode the typed viscosity is kept unchanged.
        DRP_Eingabe.Viskosität_Einheit = CB_Viskosität_fl.Text.Trim
        If Start_ok = True Then Exit Sub
        If DRP_Eingabe.Medium_Hand = False Then
            If SetupVAR.Kalibrierhaus = False Then Call Medium_db_Abgleich()
            If SetupVAR.Kalibrierhaus = False Then Call pruefung_auf_Dampfdruck()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Public Sub Meldungen_ausblenden()

    End Sub

    ''' <summary>
    ''' Fills only DRP_Eingabe.Temperatur from one tab and converts it with the unit already held in
    ''' Temperatur_Einheit; the unit combo box is not read here.
    ''' </summary>
    Public Sub Werte_prüfen_temp(ByVal gas_tab As Boolean)
        If gas_tab = True Then
            Try
                ' An empty gas box keeps the previous temperature; text that does not parse under
                ' the current culture sets it to 0.
                If Not (IB_Temp_gas.Text = "") Then DRP_Eingabe.Temperatur = Double.Parse(IB_Temp_gas.Text.Trim)
            Catch
                DRP_Eingabe.Temperatur = 0
            End Try
        Else
            Try
                ' There is no empty check here: "" makes Double.Parse throw, so an empty _fl box
                ' sets Temperatur to 0, as does text like "abc".
                DRP_Eingabe.Temperatur = Double.Parse(IB_Temp_fl.Text.Trim)
            Catch
                DRP_Eingabe.Temperatur = 0
            End Try

        End If
        Call Temp_umrechnung(DRP_Eingabe.Temperatur, DRP_Eingabe.Temperatur_Einheit)
    End Sub


    ''' <summary>
    ''' Parse errors are not caught here and go to the caller. In both branches an empty box keeps
    ''' the previous DRP_Eingabe value.
    ''' </summary>
    Public Sub werte_prüfen(ByVal gas_tab As Boolean)
        If gas_tab = True Then
            If Not (IB_Temp_gas.Text = "") Then DRP_Eingabe.Temperatur = Double.Parse(IB_Temp_gas.Text.Trim)
            If Not (IB_Druck_gas.Text = "") Then DRP_Eingabe.Druck = Double.Parse(IB_Druck_gas.Text.Trim)
            ' Units are taken from the combo boxes on every call, regardless of Medium_Hand.
            DRP_Eingabe.Temperatur_Einheit = CB_Temp_gas.Text.ToString.Trim
            DRP_Eingabe.Druck_Einheit = CB_druck_gas.Text.Trim
            DRP_Eingabe.Druck_ÜD = CB_Ueberdruck_gas.Text.Trim
            DRP_Eingabe.Viskosität_Einheit = CB_Viskosität_gas.Text.Trim		'Neu!!!
            DRP_Eingabe.Dichte_Einheit = CB_Dichte_gas.Text.Trim				'Neu!!!
            ' Viscosity and density boxes are read only for hand-entered media; otherwise they are
            ' ignored here and Medium_db_Abgleich is called below instead.
            If DRP_Eingabe.Medium_Hand = True Then
                If Not (IB_Viskosität_gas.Text = "") Then DRP_Eingabe.Viskosität = Double.Parse(IB_Viskosität_gas.Text)
                ' "n. def." is replaced by 0 in the box itself, so the next parse yields 0 instead
                ' of throwing, and the box keeps showing 0 afterwards.
                If IB_Dichte_gas.Text = "n. def." Then IB_Dichte_gas.Text = 0
                If Not (IB_Dichte_gas.Text = "") Then DRP_Eingabe.Dichte = Double.Parse(IB_Dichte_gas.Text)			'Neu!!!
                If IB_Dichte_IN_gas.Text = "n. def." Then IB_Dichte_IN_gas.Text = 0
                If Not (IB_Dichte_IN_gas.Text = "") Then DRP_Eingabe.Dichte_IN = Double.Parse(IB_Dichte_IN_gas.Text.Trim)	'Neu!!!
            End If

            DRP_Eingabe.qmax_Einheit = CB_DF_Einheit_gas.Text.Trim
            ' Val reads leading digits with a period as the decimal separator and never throws:
            ' "12abc" gives 12 and "1,5" gives 1, whereas Double.Parse follows the current
            ' culture.
            If Not (Bezug_nr_gas.Text = "") Then DRP_Eingabe.Bezugs_nr = Val(Bezug_nr_gas.Text.Trim())		'Neu!!!
            If Not (Bezug_Nr_ID_gas.Text = "") Then DRP_Eingabe.Bezugs_nr_ID = Val(Bezug_Nr_ID_gas.Text.Trim())		'Neu!!!
            DRP_Eingabe.Bezugsgrösse_TXT = CB_Bezug_gas.Text.Trim()
            If Not (IB_Qmax_gas.Text = "") Then DRP_Eingabe.Qmax = Double.Parse(IB_Qmax_gas.Text)

        Else

            ' These parses throw when a box does not match the current culture.
            If Not (IB_Temp_fl.Text = "") Then DRP_Eingabe.Temperatur = Double.Parse(IB_Temp_fl.Text.Trim)
            If Not (IB_Druck_fl.Text = "") Then DRP_Eingabe.Druck = Double.Parse(IB_Druck_fl.Text.Trim)
            DRP_Eingabe.Temperatur_Einheit = CB_Temp_fl.Text.ToString.Trim
            DRP_Eingabe.Druck_Einheit = CB_druck_fl.Text.Trim
            DRP_Eingabe.Druck_ÜD = CB_Ueberdruck_fl.Text.Trim

            ' On this tab the viscosity and density units are read only in hand mode, whereas the
            ' gas branch always reads them.
            If DRP_Eingabe.Medium_Hand = True Then
                If Not (IB_Viskosität_fl.Text = "") Then DRP_Eingabe.Viskosität = Double.Parse(IB_Viskosität_fl.Text)
                If Not (IB_Dichte_fl.Text = "") Then DRP_Eingabe.Dichte = Double.Parse(IB_Dichte_fl.Text)
                DRP_Eingabe.Viskosität_Einheit = CB_Viskosität_fl.Text.Trim
                DRP_Eingabe.Dichte_Einheit = CB_Dichte_fl.Text.Trim
            End If

            ' An empty Qmax box keeps the previous Qmax; any other text must parse or the
            ' exception reaches the caller.
            If Not (IB_Qmax_fl.Text = "") Then DRP_Eingabe.Qmax = Double.Parse(IB_Qmax_fl.Text)
            DRP_Eingabe.qmax_Einheit = CB_DF_Einheit_fl.Text.Trim

            ' There is no empty check: Val("") returns 0, which overwrites any previous Bezugs_nr.
            DRP_Eingabe.Bezugs_nr = Val(Bezug_nr_fl.Text.Trim()) 'Neu!!!
            DRP_Eingabe.Bezugs_nr_ID = Val(Bezug_nr_ID_fl.Text.Trim())		'Neu!!!
            DRP_Eingabe.Bezugsgrösse_TXT = CB_Bezug_fl.Text.Trim()
        End If
        ' Temperature is converted first. In database mode Medium_db_Abgleich then runs, so the
        ' pressure, viscosity and density conversions below work on whatever it placed in
        ' DRP_Eingabe.
        Call Temp_umrechnung(DRP_Eingabe.Temperatur, DRP_Eingabe.Temperatur_Einheit)
        If DRP_Eingabe.Medium_Hand = False Then Call Medium_db_Abgleich()
        '***********************
        ' Absolutdruck berechnen und in SI einheit umwandeln
        '***********************
        Call Druck_umrechnung()

        '**********
        ' Viskosität berechnen und in SI einheit umwandeln
        'Viskosität ist dynamische mpas
        '***********
        Call Viskosität_umrechnung()

        ' Dichte_IN is zeroed when gas_tab equals fl; Dichte_Umrechnung is called whatever value
        ' Dichte_IN has.
        If gas_tab = fl Then DRP_Eingabe.Dichte_IN = 0
        If DRP_Eingabe.Dichte_IN = 0 Then
            Call Dichte_Umrechnung()
        Else
            Call Dichte_Umrechnung()
        End If
        ' Qmax_Umrechnung runs last, after all other conversions of this call.
        Call Qmax_Umrechnung()


    End Sub
    Public Sub Umrechnung_auf_Bezugsbedingung(ByVal gas_tab As Boolean)
        '*****************
        ' Umrechnung auf Bezugsbedingung
        ' Arbeitsbedingung wird aktuellen Komponenten entnommen
        '*****************
        If gas_tab = True Then
            ' Unlike werte_prüfen, the viscosity and density boxes are read regardless of
            ' Medium_Hand and with no "n. def." substitution, so such text makes Double.Parse
            ' throw to the caller. No database lookup follows either.
            If Not (IB_Temp_gas.Text = "") Then DRP_Eingabe.Temperatur = Double.Parse(IB_Temp_gas.Text.Trim)
            If Not (IB_Druck_gas.Text = "") Then DRP_Eingabe.Druck = Double.Parse(IB_Druck_gas.Text.Trim)
            If Not (IB_Viskosität_gas.Text = "") Then DRP_Eingabe.Viskosität = Double.Parse(IB_Viskosität_gas.Text)
            If Not (IB_Dichte_gas.Text = "") Then DRP_Eingabe.Dichte = Double.Parse(IB_Dichte_gas.Text)
            If Not (IB_Dichte_IN_gas.Text = "") Then DRP_Eingabe.Dichte_IN = Double.Parse(IB_Dichte_IN_gas.Text.Trim)
            DRP_Eingabe.Temperatur_Einheit = CB_Temp_gas.Text.ToString.Trim
            DRP_Eingabe.Druck_Einheit = CB_druck_gas.Text.Trim
            DRP_Eingabe.Druck_ÜD = CB_Ueberdruck_gas.Text.Trim
            DRP_Eingabe.Viskosität_Einheit = CB_Viskosität_gas.Text.Trim
            DRP_Eingabe.Dichte_Einheit = CB_Dichte_gas.Text.Trim
            DRP_Eingabe.qmax_Einheit = CB_DF_Einheit_gas.Text.Trim
            If Not (Bezug_nr_gas.Text = "") Then DRP_Eingabe.Bezugs_nr = Val(Bezug_nr_gas.Text.Trim())
            If Not (Bezug_Nr_ID_gas.Text = "") Then DRP_Eingabe.Bezugs_nr_ID = Val(Bezug_Nr_ID_gas.Text.Trim())
            DRP_Eingabe.Bezugsgrösse_TXT = CB_Bezug_gas.Text.Trim()
            If Not (IB_Qmax_gas.Text = "") Then DRP_Eingabe.Qmax = Double.Parse(IB_Qmax_gas.Text)

        Else
            If Not (IB_Temp_fl.Text = "") Then DRP_Eingabe.Temperatur = Double.Parse(IB_Temp_fl.Text.Trim)
            If Not (IB_Druck_fl.Text = "") Then DRP_Eingabe.Druck = Double.Parse(IB_Druck_fl.Text.Trim)
            DRP_Eingabe.Temperatur_Einheit = CB_Temp_fl.Text.ToString.Trim
            DRP_Eingabe.Druck_Einheit = CB_druck_fl.Text.Trim
            DRP_Eingabe.Druck_ÜD = CB_Ueberdruck_fl.Text.Trim
            If Not (IB_Viskosität_fl.Text = "") Then DRP_Eingabe.Viskosität = Double.Parse(IB_Viskosität_fl.Text)
            If Not (IB_Dichte_fl.Text = "") Then DRP_Eingabe.Dichte = Double.Parse(IB_Dichte_fl.Text)
            DRP_Eingabe.Viskosität_Einheit = CB_Viskosität_fl.Text.Trim
            DRP_Eingabe.Dichte_Einheit = CB_Dichte_fl.Text.Trim
            ' Empty reference boxes on this tab give 0 through Val, overwriting earlier values.
            DRP_Eingabe.Bezugs_nr = Val(Bezug_nr_fl.Text.Trim())
            DRP_Eingabe.Bezugs_nr_ID = Val(Bezug_nr_ID_fl.Text.Trim())
            DRP_Eingabe.Bezugsgrösse_TXT = CB_Bezug_fl.Text.Trim()
            If Not (IB_Qmax_fl.Text = "") Then DRP_Eingabe.Qmax = Double.Parse(IB_Qmax_fl.Text)
            DRP_Eingabe.qmax_Einheit = CB_DF_Einheit_fl.Text.Trim
        End If

        Call Temp_umrechnung(DRP_Eingabe.Temperatur, DRP_Eingabe.Temperatur_Einheit)
        Call Druck_umrechnung()
        ' Density is converted before viscosity here, whereas werte_prüfen handles viscosity
        ' first.
        Call Dichte_Umrechnung()
        ' Viscosity is not converted in place: its value in "mpas" goes to Viskosität_bezug, while
        ' Viskosität keeps the typed number in its own unit.
        DRP_Eingabe.Viskosität_bezug = Viskositaet_Einheit_zu_Einheit(DRP_Eingabe.Viskosität, DRP_Eingabe.Viskosität_Einheit, "mpas")
        Call Qmax_Umrechnung()

    End Sub


    ''' <summary>
    ''' Follows the same flow as werte_prüfen with three differences: it does nothing while
    ''' Canias_Betrieb is True, in hand mode it also reads IB_Dichte_rel_gas into Dichte_rel, and it
    ''' never calls Medium_db_Abgleich. Parse errors are not caught and reach the caller.
    ''' </summary>
    Public Sub werte_prüfen_neu(ByVal gas_tab As Boolean)
        If Canias_Betrieb = True Then Exit Sub
        If gas_tab = True Then
            If Not (IB_Temp_gas.Text = "") Then DRP_Eingabe.Temperatur = Double.Parse(IB_Temp_gas.Text.Trim)
            If Not (IB_Druck_gas.Text = "") Then DRP_Eingabe.Druck = Double.Parse(IB_Druck_gas.Text.Trim)
            DRP_Eingabe.Temperatur_Einheit = CB_Temp_gas.Text.ToString.Trim
            DRP_Eingabe.Druck_Einheit = CB_druck_gas.Text.Trim
            DRP_Eingabe.Druck_ÜD = CB_Ueberdruck_gas.Text.Trim
            DRP_Eingabe.Viskosität_Einheit = CB_Viskosität_gas.Text.Trim		'Neu!!!
            DRP_Eingabe.Dichte_Einheit = CB_Dichte_gas.Text.Trim				'Neu!!!
            If DRP_Eingabe.Medium_Hand = True Then
                If Not (IB_Viskosität_gas.Text = "") Then DRP_Eingabe.Viskosität = Double.Parse(IB_Viskosität_gas.Text)
                If IB_Dichte_gas.Text = "n. def." Then IB_Dichte_gas.Text = 0
                If Not (IB_Dichte_gas.Text = "") Then DRP_Eingabe.Dichte = Double.Parse(IB_Dichte_gas.Text)			'Neu!!!
                If IB_Dichte_IN_gas.Text = "n. def." Then IB_Dichte_IN_gas.Text = 0
                If Not (IB_Dichte_IN_gas.Text = "") Then DRP_Eingabe.Dichte_IN = Double.Parse(IB_Dichte_IN_gas.Text.Trim)	'Neu!!!
                ' Relative density gets the same treatment as the other density boxes: "n. def."
                ' becomes 0 before parsing.
                If IB_Dichte_rel_gas.Text = "n. def." Then IB_Dichte_rel_gas.Text = 0
                If Not (IB_Dichte_rel_gas.Text = "") Then DRP_Eingabe.Dichte_rel = Double.Parse(IB_Dichte_rel_gas.Text.Trim)	'Neu!!!
            End If

            DRP_Eingabe.qmax_Einheit = CB_DF_Einheit_gas.Text.Trim
            If Not (Bezug_nr_gas.Text = "") Then DRP_Eingabe.Bezugs_nr = Val(Bezug_nr_gas.Text.Trim())		'Neu!!!
            If Not (Bezug_Nr_ID_gas.Text = "") Then DRP_Eingabe.Bezugs_nr_ID = Val(Bezug_Nr_ID_gas.Text.Trim())		'Neu!!!
            DRP_Eingabe.Bezugsgrösse_TXT = CB_Bezug_gas.Text.Trim()
            If Not (IB_Qmax_gas.Text = "") Then DRP_Eingabe.Qmax = Double.Parse(IB_Qmax_gas.Text)

        Else

            ' In the _fl branch an unparsable box throws at once, leaving the fields assigned
            ' before it already updated in DRP_Eingabe.
            If Not (IB_Temp_fl.Text = "") Then DRP_Eingabe.Temperatur = Double.Parse(IB_Temp_fl.Text.Trim)
            If Not (IB_Druck_fl.Text = "") Then DRP_Eingabe.Druck = Double.Parse(IB_Druck_fl.Text.Trim)
            DRP_Eingabe.Temperatur_Einheit = CB_Temp_fl.Text.ToString.Trim
            DRP_Eingabe.Druck_Einheit = CB_druck_fl.Text.Trim
            DRP_Eingabe.Druck_ÜD = CB_Ueberdruck_fl.Text.Trim

            If DRP_Eingabe.Medium_Hand = True Then
                If Not (IB_Viskosität_fl.Text = "") Then DRP_Eingabe.Viskosität = Double.Parse(IB_Viskosität_fl.Text)
                If Not (IB_Dichte_fl.Text = "") Then DRP_Eingabe.Dichte = Double.Parse(IB_Dichte_fl.Text)
                DRP_Eingabe.Viskosität_Einheit = CB_Viskosität_fl.Text.Trim
                DRP_Eingabe.Dichte_Einheit = CB_Dichte_fl.Text.Trim
            End If

            If Not (IB_Qmax_fl.Text = "") Then DRP_Eingabe.Qmax = Double.Parse(IB_Qmax_fl.Text)
            DRP_Eingabe.qmax_Einheit = CB_DF_Einheit_fl.Text.Trim
            DRP_Eingabe.Bezugs_nr = Val(Bezug_nr_fl.Text.Trim()) 'Neu!!!
            DRP_Eingabe.Bezugs_nr_ID = Val(Bezug_nr_ID_fl.Text.Trim())		'Neu!!!
            DRP_Eingabe.Bezugsgrösse_TXT = CB_Bezug_fl.Text.Trim()
        End If
        ' Conversions run in the same order as in werte_prüfen, but without a database lookup in
        ' between.
        Call Temp_umrechnung(DRP_Eingabe.Temperatur, DRP_Eingabe.Temperatur_Einheit)
        '***********************
        ' Absolutdruck berechnen und in SI einheit umwandeln
        '***********************
        Call Druck_umrechnung()

        '**********
        ' Viskosität berechnen und in SI einheit umwandeln
        'Viskosität ist dynamische mpas
        '***********
        Call Viskosität_umrechnung()

        ' Same density handling as in werte_prüfen: Dichte_IN is zeroed when gas_tab equals fl,
        ' and Dichte_Umrechnung runs in either case.
        If gas_tab = fl Then DRP_Eingabe.Dichte_IN = 0
        If DRP_Eingabe.Dichte_IN = 0 Then
            Call Dichte_Umrechnung()
        Else
            Call Dichte_Umrechnung()
        End If
        ' Qmax is converted last, using the qmax_Einheit read from the combo box above.
        Call Qmax_Umrechnung()


    End Sub
End Class
