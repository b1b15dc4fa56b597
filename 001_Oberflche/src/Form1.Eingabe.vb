' Handles the input events for the gas and liquid entry fields, and the step that moves on to the
' print/output tab. The temperature and unit handlers read a number from the form, pass it with
' its unit to rechenroutinen.Temp_umrechnung, and then branch. For a database medium (Medium_Hand
' false) they call Medium_db_Abgleich and range checks. For a hand-entered medium they zero
' viscosity and density and write DRP_Eingabe back to the form. B_Weiter_Click stores the 20 mA
' limits DBE_Grenzwert and DBE_Grenzwert2, which TB_DBL_20mA_LostFocus later clamps against. Most
' GotFocus handlers hide TabAusgabe while Lader_ok is false. All state is shared through
' DRP_Eingabe, DRP_Berechnung, SetupVAR and the Canias_Betrieb, Laden and Start_ok flags.
Imports message_box.MESSAGE_BOX
Imports DRP.Formeln
Imports DRP.Auswahl
Imports DRP.Anzeige
Imports DRP.Variablen
Imports DRP.rechenroutinen

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepares the print/output step: it clears the calibration fields, splits the model code into
    ''' two lines, resets print entries and hides the 20 mA field. It enables and selects the output
    ''' tab only if the drawing-number check passes.
    ''' </summary>
    Private Sub B_Weiter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Weiter.Click
        Lösche_Kalibrierhaus_felder()

        ' Button12 appears only when the Kalibrierhaus setup flag is on.
        Button12.Visible = SetupVAR.Kalibrierhaus

        If DRP_Eingabe.Modell = "RAMC" Then
            KH_MSCODE1.Text = Mid(DRP_Eingabe.Modell_code, 1, 17)
            KH_MSCODE2.Text = Trim(Mid(DRP_Eingabe.Modell_code, 18, 40)) & TB_DBL_Optionen.Text
        Else
            KH_MSCODE1.Text = Mid(DRP_Eingabe.Modell_code, 1, 18)
            KH_MSCODE2.Text = Trim(Mid(DRP_Eingabe.Modell_code, 19, 40)) & TB_DBL_Optionen.Text
        End If

        Lösche_Einträge_Drucken()

        TB_DBL_20mA.Enabled = True

        druck_buttons(True)

        ' DBE_ergänzen runs before the 20 mA widgets are hidden, so those widgets start hidden
        ' whatever it does.
        DBE_ergänzen()


        ' The 20 mA box and labels start hidden and are shown again only below, for RAMC or RAKD
        ' with display code -E or -H.
        L_DBL_20mA_Einh.Visible = False
        L_DBL_20mA.Visible = False
        L_DBL_20mA_Einh.Visible = False
        TB_DBL_20mA.Visible = False

        ' Clears any earlier error mark so that only the current check decides whether
        ' T_Zeichnung2 is marked.
        Fehler_Textbox_freigeben(T_Zeichnung2)

        ' For QKE, QK and QI/QIV, a drawing number still at "XXXX" marks the box and ends the
        ' step. Tab4 is not enabled and the selected tab does not change.
        If (DRP_Eingabe.Modell = "QKE" Or DRP_Eingabe.Modell = "QK" Or DRP_Eingabe.Modell = "QI/QIV") And T_Zeichnung2.Text = "XXXX" Then
            Fehler_Textbox_markieren(T_Zeichnung2)
        Else

            If DRP_Eingabe.Modell = "RAMC" Or DRP_Eingabe.Modell = "RAKD" Then
                ' The visibility result is kept in DRP_Eingabe as well as applied to the controls,
                ' so it stays available after this handler.
                DRP_Eingabe.DBE_20mA_visible = (DRP_Eingabe.Auswahl_Anzeigeteil_Code = "-E") Or (DRP_Eingabe.Auswahl_Anzeigeteil_Code = "-H")
                If DRP_Eingabe.DBE_20mA_visible = True Then
                    TB_DBL_20mA.Visible = True
                    L_DBL_20mA_Einh.Visible = True
                    L_DBL_20mA.Visible = True
                    L_DBL_20mA_Einh.Visible = True
                    L_DBL_20mA_Einh.Text = DRP_Eingabe.Qmax_Einheit
                    ' The box is prefilled with SKEW, which is also the upper limit set below.
                    TB_DBL_20mA.Text = DRP_Berechnung.SKEW.ToString
                    Select Case DRP_Eingabe.Modell
                        Case "RAMC"
                            ' Picks the limit row by its key in the Grenzwert column. Only the
                            ' first matching row is read.
                            Dataview_Grenzwerte.RowFilter = "Grenzwert ='" & "mc20ma" & "'"
                        Case "RAKD"
                            Dataview_Grenzwerte.RowFilter = "Grenzwert ='" & "kd20ma" & "'"

                    End Select
                    ' If no row matches, DBE_Grenzwert and DBE_Grenzwert2 keep their previous
                    ' values and no range tooltip is set.
                    If Dataview_Grenzwerte.Count > 0 Then
                        ' The lower limit is the row's GAS factor times SKEW, and the upper limit
                        ' is SKEW. Example: GAS 0.1 and SKEW 250 give a range of 25 – 250.
                        DRP_Eingabe.DBE_Grenzwert = CDbl(Dataview_Grenzwerte(0).Row.Item("GAS") * DRP_Berechnung.SKEW)
                        DRP_Eingabe.DBE_Grenzwert2 = DRP_Berechnung.SKEW
                        ToolTip1.SetToolTip(TB_DBL_20mA, "range: " & DRP_Eingabe.dbe_grenzwert.ToString & " - " & DRP_Eingabe.DBE_Grenzwert2.ToString)
                    End If

                End If
            End If


            Tab4.Enabled = True
            Tab4.ImageIndex = 0
            ' SelectedIndex 3 is the fourth tab page of TabAusgabe.
            TabAusgabe.SelectedIndex = 3

            ' Focus moves to the processor box only when that box is shown.
            If TB_DBL_Bearbeiter.Visible Then
                TB_DBL_Bearbeiter.Focus()
            End If
        End If

    End Sub

    Private Sub CB_Formel_gas_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Formel_gas.SelectedIndexChanged


    End Sub

    Private Sub AWL_Geräteausf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AWL_Geräteausf.Click

    End Sub

    Private Sub CB_Opt_Regler_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Opt_Regler.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Runs Berechnen_Gehäuseausf_KDneu on the current nominal size, process connection, MR_SWK and
    ''' regulator selections. On success it refills AW_Geräteausf from Tab_geräteausf and
    ''' regenerates the model code. On failure it empties the list. Tab3 is enabled in both cases.
    ''' </summary>
    Sub berechnen_gehäuse_KD()

        If Berechnen_Gehäuseausf_KDneu(DRP_Eingabe.Auswahl_Nennweite_ID, DRP_Eingabe.Auswahl_Prozessanschluss_ID, DRP_Eingabe.Auswahl_MR_SWK_ID, DRP_Eingabe.Auswahl_Geräteausf_Mit_Regler) Then
            ' A new view is built on every call, with no row filter and sorted by Anzeige_Reihe.
            ' The list order follows that column.
            DataView_Tab_Geräteausf = New System.Data.DataView(Dataset_DRP.Tables("Tab_geräteausf"), "", "Anzeige_Reihe ", DataViewRowState.CurrentRows)

            If DataView_Tab_Geräteausf.Count > 0 Then
                AW_Geräteausf.Items.Clear()
                ' Above Grenz_temp only the first row in sort order is offered. Otherwise every
                ' row is added, with the 1-based counter shifted to the 0-based view index.
                If DRP_Eingabe.Temperatur_Bezug > DRP_Eingabe.Grenz_temp Then
                    AW_Geräteausf.Items.Add(DataView_Tab_Geräteausf(0).Row("Bezeichnung"))
                Else
                    For i As Integer = 1 To DataView_Tab_Geräteausf.Count
                        AW_Geräteausf.Items.Add(DataView_Tab_Geräteausf(i - 1).Row("Bezeichnung"))
                    Next
                End If
                AW_Geräteausf.Refresh()
                ' The Count > 0 check above means at least one item exists, so index 0 is always
                ' valid here.
                AW_Geräteausf.SelectedIndex = 0
            End If

            Tab3.ImageIndex = 0
            Tab3.Enabled = True
            ' The model code is rebuilt only when the calculation succeeded.
            erzeuge_Modellcode()
        Else
            ' On failure the list is emptied, but no model code is generated.
            AW_Geräteausf.Items.Clear()
            AW_Geräteausf.Refresh()
            Tab3.ImageIndex = 0
            Tab3.Enabled = True
        End If

    End Sub

    Private Sub CB_Formel_gas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CB_Formel_gas.KeyPress

        ' ChrW(Keys.Return) is the carriage-return character, so pressing Enter in the formula box
        ' jumps to the gas pressure box.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            IB_Druck_gas.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Any change of the liquid formula moves focus on to the liquid medium box.
    ''' </summary>
    Private Sub CB_Formel_fl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Formel_fl.SelectedIndexChanged
        CB_Medium_fl.Focus()
    End Sub

    Private Sub CB_Formel_fl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Formel_fl.Enter

    End Sub

    Private Sub CB_Formel_fl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CB_Formel_fl.KeyPress

        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            IB_Druck_fl.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Takes the gas temperature when the box loses focus and revalidates the medium against it.
    ''' </summary>
    Private Sub IB_Temp_gas_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles IB_Temp_gas.LostFocus

        INFO_Status(1, "")


        ' Nothing is recalculated in Canias mode or while Laden is set, so values loaded there are
        ' not overwritten.
        If Canias_Betrieb = False Then
            If Laden = False Then
                ' Non-numeric or empty text leaves DRP_Eingabe.Temperatur unchanged and ends the
                ' handler silently.
                If Not Double.TryParse(IB_Temp_gas.Text.Trim, Nothing) Then Exit Sub
                If DRP_Eingabe.Medium_Hand = False Then

                    ' Double.Parse throws on empty or non-numeric text, so the text is checked
                    ' before this branch.
                    DRP_Eingabe.Temperatur = Double.Parse(IB_Temp_gas.Text.Trim)
                    rechenroutinen.Temp_umrechnung(DRP_Eingabe.Temperatur, DRP_Eingabe.Temperatur_Einheit)

                    ' The database reconcile runs before the range check here, and again after it
                    ' unless Kalibrierhaus is on.
                    Medium_db_Abgleich()
                    If Medium_Temp_im_Bereich() = False Then

                        ' An out-of-range temperature is replaced by Messstoff_Vorgabe_Temp,
                        ' reparsed and reconverted. Message 34 then reports the allowed min/max.
                        IB_Temp_gas.Text = DRP_Eingabe.Messstoff_Vorgabe_Temp.ToString
                        DRP_Eingabe.Temperatur = Double.Parse(IB_Temp_gas.Text.Trim)
                        rechenroutinen.Temp_umrechnung(DRP_Eingabe.Temperatur, DRP_Eingabe.Temperatur_Einheit)
                        Meldungen_Löschen()
                        Meldungen_Anzeigen(34, DRP_Eingabe.Medium_Temp_min, DRP_Eingabe.Medium_Temp_max)
                        Meldungen_Fenster_aktiv()

                    End If
                    If SetupVAR.Kalibrierhaus = False Then
                        Medium_db_Abgleich()

                    End If


                    ' The vapour-pressure check is skipped in Kalibrierhaus mode, like the second
                    ' reconcile.
                    If SetupVAR.Kalibrierhaus = False Then
                        pruefung_auf_Dampfdruck()
                    End If
                Else
                    ' For a hand-entered medium, the values are checked and viscosity, density and
                    ' Dichte_IN are zeroed. The form is then refreshed from DRP_Eingabe.
                    DRP_Eingabe.Temperatur = Double.Parse(IB_Temp_gas.Text.Trim)
                    rechenroutinen.Temp_umrechnung(DRP_Eingabe.Temperatur, DRP_Eingabe.Temperatur_Einheit)


                    werte_prüfen_neu(DRP_Eingabe.Messstoff_Gas)
                    DRP_Eingabe.Viskosität = 0
                    DRP_Eingabe.Dichte = 0
                    DRP_Eingabe.Dichte_IN = 0

                    drp_eingabe_nach_form(DRP_Eingabe.Messstoff_Gas)
                End If
            End If
        End If

    End Sub

    Private Sub CB_Temp_gas_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Temp_gas.LostFocus

    End Sub

    ''' <summary>
    ''' The liquid counterpart of IB_Temp_gas_LostFocus. It tests Laden before Canias_Betrieb and
    ''' clears the status only inside both guards. It does not reconcile before the range check. In
    ''' hand mode it does not zero Dichte_IN.
    ''' </summary>
    Private Sub IB_Temp_fl_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles IB_Temp_fl.LostFocus

        If Laden = False Then
            If Canias_Betrieb = False Then

                INFO_Status(1, "")

                ' Non-numeric text ends the handler with DRP_Eingabe untouched.
                If Not Double.TryParse(IB_Temp_fl.Text.Trim, Nothing) Then Exit Sub
                If DRP_Eingabe.Medium_Hand = False Then
                    DRP_Eingabe.Temperatur = Double.Parse(IB_Temp_fl.Text.Trim)
                    rechenroutinen.Temp_umrechnung(DRP_Eingabe.Temperatur, DRP_Eingabe.Temperatur_Einheit)
                    ' An out-of-range value is reset to the medium's default temperature, and
                    ' message 34 is shown with the limits.
                    If Medium_Temp_im_Bereich() = False Then
                        IB_Temp_fl.Text = DRP_Eingabe.Messstoff_Vorgabe_Temp.ToString
                        DRP_Eingabe.Temperatur = Double.Parse(IB_Temp_fl.Text.Trim)
                        rechenroutinen.Temp_umrechnung(DRP_Eingabe.Temperatur, DRP_Eingabe.Temperatur_Einheit)
                        Meldungen_Löschen()
                        Meldungen_Anzeigen(34, DRP_Eingabe.Medium_Temp_min, DRP_Eingabe.Medium_Temp_max)
                        Meldungen_Fenster_aktiv()
                    End If


                    If SetupVAR.Kalibrierhaus = False Then
                        Medium_db_Abgleich()
                    End If


                    If SetupVAR.Kalibrierhaus = False Then
                        pruefung_auf_Dampfdruck()
                    End If
                Else

                    DRP_Eingabe.Temperatur = Double.Parse(IB_Temp_fl.Text.Trim)
                    rechenroutinen.Temp_umrechnung(DRP_Eingabe.Temperatur, DRP_Eingabe.Temperatur_Einheit)


                    ' The check and the refresh are passed Messstoff_Gas, as in the gas handler.
                    werte_prüfen_neu(DRP_Eingabe.Messstoff_Gas)
                    DRP_Eingabe.Viskosität = 0
                    DRP_Eingabe.Dichte = 0


                    drp_eingabe_nach_form(DRP_Eingabe.Messstoff_Gas)
                End If

            End If
        End If
    End Sub

    Private Sub CB_Temp_fl_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Temp_fl.LostFocus

    End Sub


    Private Sub CB_Medium_gas_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Medium_gas.LostFocus


    End Sub

    Private Sub IDM_Nr_gas_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CB_Medium_fl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Medium_fl.TextChanged

        ' Copies the trimmed medium name into TXT_MEDIUM_FL on every keystroke or selection.
        TXT_MEDIUM_FL.Text = CB_Medium_fl.Text.Trim

    End Sub

    Private Sub L_DBL_Datenblatt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L_DBL_Datenblatt.Click

    End Sub

    Private Sub TB_DBL_20mA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_DBL_20mA.TextChanged

    End Sub

    ''' <summary>
    ''' Clamps the 20 mA value into the range DBE_Grenzwert – DBE_Grenzwert2 set in B_Weiter_Click,
    ''' showing message 40 when it is out of range. Example: range 25 – 250 and entry 300 set the
    ''' text to 250. Both comparisons use the parsed entry, not the clamped text.
    ''' </summary>
    Private Sub TB_DBL_20mA_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB_DBL_20mA.LostFocus
        Dim daten_wert As Double

        ' Double.TryParse uses the current culture; empty or non-numeric text ends the handler.
        If Not Double.TryParse(TB_DBL_20mA.Text.Trim, daten_wert) Then Exit Sub

        If daten_wert < DRP_Eingabe.DBE_Grenzwert Then
            TB_DBL_20mA.Text = DRP_Eingabe.DBE_Grenzwert.ToString
            Meldungen_Löschen()
            Meldungen_Anzeigen(40, DRP_Eingabe.DBE_Grenzwert, DRP_Eingabe.DBE_Grenzwert2)
            Meldungen_Fenster_aktiv()
        End If

        If daten_wert > DRP_Eingabe.DBE_Grenzwert2 Then
            TB_DBL_20mA.Text = DRP_Eingabe.DBE_Grenzwert2.ToString
            Meldungen_Löschen()
            Meldungen_Anzeigen(40, DRP_Eingabe.DBE_Grenzwert, DRP_Eingabe.DBE_Grenzwert2)
            Meldungen_Fenster_aktiv()
        End If

        ' Runs on every exit from the box with a numeric value, whether or not it was clamped.
        Druck_daten_eintragen()

    End Sub

    Private Sub TB_DBL_Bemerkung_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_DBL_Bemerkung.TextChanged

    End Sub


    Private Sub CB_DBL_Einheit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Writes the print data again whenever the unit box loses focus.
    ''' </summary>
    Private Sub CB_DBL_Einheit_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Druck_daten_eintragen()
    End Sub

    ''' <summary>
    ''' In hand mode, density and viscosity become editable and the formula box is cleared and
    ''' hidden. Otherwise those inputs are locked and the formula box is shown. The formula text is
    ''' cleared only when switching to hand mode.
    ''' </summary>
    Private Sub Hand_fl()

        If DRP_Eingabe.Medium_Hand = True Then
            IB_Dichte_fl.Enabled = True
            IB_Viskosität_fl.Enabled = True
            CB_Formel_fl.Text = ""
            CB_Formel_fl.Visible = False
            LB_Formel_FL.Visible = False
        Else
            IB_Dichte_fl.Enabled = False
            IB_Viskosität_fl.Enabled = False
            CB_Formel_fl.Visible = True
            LB_Formel_FL.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The gas version of Hand_fl, which also toggles the IN and relative density boxes.
    ''' </summary>
    Private Sub Hand_gas()
        If DRP_Eingabe.Medium_Hand = True Then
            IB_Dichte_gas.Enabled = True
            IB_Dichte_IN_gas.Enabled = True
            IB_Viskosität_gas.Enabled = True
            IB_Dichte_rel_gas.Enabled = True
            CB_Formel_gas.Text = ""
            CB_Formel_gas.Visible = False
            LB_Formel_Gas.Visible = False

        Else
            IB_Dichte_gas.Enabled = False
            IB_Dichte_IN_gas.Enabled = False
            IB_Dichte_rel_gas.Enabled = False
            IB_Viskosität_gas.Enabled = False
            CB_Formel_gas.Visible = True
            LB_Formel_Gas.Visible = True
        End If
    End Sub




    ''' <summary>
    ''' After a gas viscosity entry, it removes the error mark, rechecks the gas values and writes
    ''' DRP_Eingabe back to the form. It does nothing in Canias mode.
    ''' </summary>
    Private Sub IB_Viskosität_gas_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles IB_Viskosität_gas.LostFocus
        If Canias_Betrieb = False Then
            INFO_Status(1, " ")
            Fehler_Textbox_freigeben(IB_Viskosität_gas)
            werte_prüfen_neu(gas)
            drp_eingabe_nach_form(DRP_Eingabe.Messstoff_Gas)

        End If
    End Sub

    Private Sub CB_Dichte_fl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Dichte_fl.SelectedIndexChanged
        ' The liquid density unit is stored in DRP_Eingabe and also shown on the gas IN density
        ' unit label.
        DRP_Eingabe.Dichte_Einheit = CB_Dichte_fl.Text.Trim

        LB_Dichte_gas_IN_EINH.Text = DRP_Eingabe.Dichte_Einheit


        If Canias_Betrieb = False Then
            ' A reconcile happens only outside Canias mode, when Start_ok is false, for a database
            ' medium and not in Kalibrierhaus mode.
            If Start_ok = False Then
                If DRP_Eingabe.Medium_Hand = False Then


                    If SetupVAR.Kalibrierhaus = False Then
                        Medium_db_Abgleich()
                    End If
                End If
            End If
        End If
        ' Focus moves to the gas Qmax box in every case, including Canias mode.
        IB_Qmax_gas.Focus()

    End Sub


    ''' <summary>
    ''' Selects the whole text for overwriting and hides the output tab until Lader_ok is set. It
    ''' also clears any error mark on the liquid temperature box.
    ''' </summary>
    Private Sub IB_Qmax_fl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles IB_Qmax_fl.GotFocus
        IB_Qmax_fl.SelectAll()
        If Lader_ok = False Then
            TabAusgabe.Visible = False
        End If

        Fehler_Textbox_freigeben(IB_Temp_fl)

    End Sub

    ''' <summary>
    ''' Same pattern as the Qmax box: select all and hide the output tab while Lader_ok is false.
    ''' </summary>
    Private Sub IB_Druck_fl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles IB_Druck_fl.GotFocus
        IB_Druck_fl.SelectAll()
        If Lader_ok = False Then
            TabAusgabe.Visible = False
        End If
    End Sub

    Private Sub IB_Viskosität_fl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles IB_Viskosität_fl.GotFocus
        IB_Viskosität_fl.SelectAll()
        If Lader_ok = False Then
            TabAusgabe.Visible = False
        End If
    End Sub

    Private Sub IB_Dichte_fl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles IB_Dichte_fl.GotFocus
        IB_Dichte_fl.SelectAll()
        If Lader_ok = False Then
            TabAusgabe.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' From here on, each GotFocus handler only hides TabAusgabe while Lader_ok is false, so no
    ''' output is visible while input is being changed.
    ''' </summary>
    Private Sub CB_Temp_gas_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Temp_gas.GotFocus
        If Lader_ok = False Then
            TabAusgabe.Visible = False
        End If
    End Sub

    Private Sub CB_druck_gas_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_druck_gas.GotFocus
        If Lader_ok = False Then
            TabAusgabe.Visible = False
        End If
    End Sub

    Private Sub CB_Ueberdruck_gas_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Ueberdruck_gas.GotFocus
        If Lader_ok = False Then
            TabAusgabe.Visible = False
        End If
    End Sub

    Private Sub CB_Viskosität_gas_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Viskosität_gas.GotFocus
        If Lader_ok = False Then
            TabAusgabe.Visible = False
        End If
    End Sub

    Private Sub CB_Dichte_gas_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Dichte_gas.GotFocus
        If Lader_ok = False Then
            TabAusgabe.Visible = False
        End If
    End Sub

    '-------------------------------------------------------------
    ' Flüssigkeit
    '-------------------------------------------------------------
    Private Sub CB_Temp_fl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Temp_fl.GotFocus
        If Lader_ok = False Then
            TabAusgabe.Visible = False
        End If
    End Sub

    Private Sub CB_Ueberdruck_fl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Ueberdruck_fl.GotFocus
        If Lader_ok = False Then
            TabAusgabe.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Stores the new pressure unit. A database medium is reconciled unless Kalibrierhaus is on. A
    ''' hand-entered medium has viscosity, density and Dichte_IN zeroed and is written back to the
    ''' form. Nothing happens in Canias mode.
    ''' </summary>
    Private Sub CB_druck_fl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_druck_fl.SelectedIndexChanged

        If Canias_Betrieb = False Then
            DRP_Eingabe.Druck_Einheit = CB_druck_fl.Text.Trim
            If DRP_Eingabe.Medium_Hand = False Then
                If SetupVAR.Kalibrierhaus = False Then
                    Medium_db_Abgleich()
                End If
            Else
                DRP_Eingabe.Viskosität = 0
                DRP_Eingabe.Dichte = 0
                DRP_Eingabe.Dichte_IN = 0

                drp_eingabe_nach_form(DRP_Eingabe.Messstoff_Gas)
            End If
        End If
    End Sub

    Private Sub CB_druck_fl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_druck_fl.GotFocus

        ' Hides the output tab while Lader_ok is false, like the other liquid GotFocus handlers.
        If Lader_ok = False Then
            TabAusgabe.Visible = False

        End If

    End Sub


    Private Sub CB_Viskosität_fl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Viskosität_fl.GotFocus

        If Lader_ok = False Then
            TabAusgabe.Visible = False
        End If

    End Sub

    Private Sub CB_Dichte_fl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Dichte_fl.GotFocus

        If Lader_ok = False Then
            TabAusgabe.Visible = False
        End If

    End Sub

    Private Sub CB_Bezug_fl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Bezug_fl.GotFocus

        If Lader_ok = False Then
            TabAusgabe.Visible = False
        End If

    End Sub

    Private Sub CB_DF_Einheit_fl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_DF_Einheit_fl.GotFocus

        If Lader_ok = False Then
            TabAusgabe.Visible = False
        End If

    End Sub

    Private Sub CB_Medium_fl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Medium_fl.GotFocus
        If Lader_ok = False Then
            TabAusgabe.Visible = False
        End If
    End Sub

    Private Sub CB_Formel_fl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Formel_fl.GotFocus

        If Lader_ok = False Then
            TabAusgabe.Visible = False
        End If

    End Sub
    '------------------------------------------------------------------

    Private Sub CB_DF_Einheit_gas_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_DF_Einheit_gas.GotFocus
        ' The gas GotFocus handlers follow the same pattern as the liquid ones.
        If Lader_ok = False Then
            TabAusgabe.Visible = False
        End If

    End Sub

    Private Sub CB_Medium_gas_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Medium_gas.GotFocus
        If Lader_ok = False Then
            TabAusgabe.Visible = False
        End If
    End Sub

    Private Sub CB_Formel_gas_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Formel_gas.GotFocus
        If Lader_ok = False Then
            TabAusgabe.Visible = False
        End If
    End Sub

End Class
