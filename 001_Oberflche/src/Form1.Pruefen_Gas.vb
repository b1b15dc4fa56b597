' Checks the gas inputs of the form, then either sizes the chosen Fenberix model or prepares the
' model and pipe selection, and shows Fenberix results in up to four display groups. The click
' handler runs a fixed chain: value check, conversion to reference conditions, vapour-pressure
' check, digit-count checks, and then one of two branches chosen by Fenberix_Auswahl. The display
' methods read DRP_Fenberix, Fenberix_Modelle and the unit factors in DRP_Eingabe, so these must
' be filled before they run. RM_eintragen_Modelle_in_Form picks the flagged entries and hands each
' one to RM_eingtragen_Werte_in_Anzeige, recording the choice in Fenberix_Anzeige_nr.
#Region " Imports "

Imports Microsoft.Win32
Imports System.Math
Imports System.Data.OleDb
Imports Tabelle_Name1_Sample.DataSet_DRP
Imports Oberfläche.standard
Imports Oberfläche.modul1
Imports Oberfläche.DB_Start
Imports Oberfläche.DRP_Kennlinien
Imports Oberfläche.Plot_Fenberix

#End Region

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the gas inputs, converts them to reference conditions and then takes either the
    ''' Fenberix path or the model-selection path. Every early Exit Sub leaves the form in whatever
    ''' state had been reached by then.
    ''' </summary>
    Private Sub Prüfbutton_gas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Prüfbutton_gas.Click
        ' Resets the message buffer and the per-run flags before any check runs, so an early exit
        ' further down leaves them in this reset state rather than in the state of the previous
        ' click.
        Error_Memory_Meldungen = ""
        MC_sonder = False
        BT_Delete.Enabled = True
        ' Copies the on_scale checkbox into the input record, so the later checks use the setting
        ' as the form shows it now.
        DRP_Eingabe.on_scale = on_scale.Checked
        INFO_Status(1, "")
        Lader_ok = False

        ' The value check runs before the conversion to reference conditions, and both run before
        ' any of the model checks below.
        Werte_prüfen(DRP_Eingabe.Messstoff_Gas)

        ''''''''''''''''''''''''''''''''''''''''''' Umrechnung auf Bezugsbedingung

        Umrechnung_auf_Bezugsbedingung(gas)

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        If DRP_Eingabe.Medium_Hand = False Then
            ' Only applies when the medium is not entered by hand; a True result ends the click
            ' here, before the digit checks and before any tab or group is reset.
            If pruefung_auf_Dampfdruck() = True Then Exit Sub
        End If

        ''''''''''''''''''''''''''''''''''''''''''''''  Prüfung aller Eingaben für Gas Messung
        If SetupVAR.Kalibrierhaus = False Then
            If Fehler_Kontrolle_Anz_Stellen(IB_Druck_gas, Format_Max_Stellenzahl_Druck) = True Then
                Meldungen_Löschen()
                Meldungen_Anzeigen(39, 0, 0)
                Meldungen_Fenster_aktiv()
                Exit Sub
            End If
            If Fehler_Kontrolle_Anz_Stellen(IB_Viskosität_gas, Format_Max_Stellenzahl_Viskosität) = True Then
                Meldungen_Löschen()
                Meldungen_Anzeigen(6, 0, 0)
                Meldungen_Fenster_aktiv()
                Exit Sub
            End If
            If Fehler_Kontrolle_Anz_Stellen(IB_Dichte_gas, Format_Max_Stellenzahl_Dichte) = True Then
                Meldungen_Löschen()
                Meldungen_Anzeigen(7, 0, 0)
                Meldungen_Fenster_aktiv()
                Exit Sub
            End If
        End If

        ' These DBL option fields are hidden on both branches and are not shown again anywhere in
        ' this handler.
        TB_DBL_opt_B0B1.Visible = False
        L_DBL_opt_B0B1.Visible = False
        TB_DBL_OPT_BG.Visible = False
        L_DBL_OPT_BG.Visible = False

        If Fenberix_Auswahl = True Then

            ' The medium text and formula are copied on this branch as well, because the Fenberix
            ' checks and RMass_berechnung run without the model-selection setup below.
            DRP_Eingabe.Messstoff_TXT = TXT_Medium_GAS.Text.Trim
            DRP_Eingabe.Messstoff_Fomel = CB_Formel_gas.Text.Trim
            ' The accuracy choice can be changed only with the full Fenberix setup.
            CB_genauigkeit.Enabled = SetupVAR.Fenberix_full

            ' The pressure and viscosity checks run before the guard, so a density or viscosity of
            ' zero or less ends the click without a message window and without a calculation.
            Modell_DrucK_prüfung1(gas)
            Modell_Fenberix_Viskositäts_prüfung()

            If DRP_Eingabe.Dichte <= 0 Or DRP_Eingabe.Viskosität <= 0 Then
                Exit Sub
            End If

            ' The Fenberix calculation runs only when the density check returns True.
            If Modell_Fenberix_Dichte_prüfung() = True Then
                RMass_berechnung()
            Else
                Exit Sub
            End If

        Else

            ' Model-selection branch: resets the 20 mA display flag and writes the temperature
            ' unit back into its combobox before the checks.
            DRP_Eingabe.DBE_20mA_visible = False
            CB_Temp_gas.Text = DRP_Eingabe.Temperatur_Einheit.Trim

            ' Called on each of the five gas input boxes before the model checks run on them.
            Fehler_Textbox_freigeben(IB_Qmax_gas)
            Fehler_Textbox_freigeben(IB_Dichte_gas)
            Fehler_Textbox_freigeben(IB_Temp_gas)
            Fehler_Textbox_freigeben(IB_Viskosität_gas)
            Fehler_Textbox_freigeben(IB_Druck_gas)

            ' All four result tabs start disabled; only TAB1 is enabled again, and only after the
            ' flow check passes, so a failed check leaves every result tab closed.
            TAB1.Enabled = False
            Tab2.Enabled = False
            Tab3.Enabled = False
            Tab4.Enabled = False
            DRP_Eingabe.Auswahl_Grenzwert = False


            ' Clears the previous selection results and returns to the first output tab, with
            ' image index 1 set on tabs 2 to 4.
            DataTable_Anzeige.Clear()
            LIST_Auswahl.Clear()
            TabAusgabe.SelectedIndex = 0
            Tab2.ImageIndex = 1
            Tab3.ImageIndex = 1
            Tab4.ImageIndex = 1

            BOX_Optionen.Visible = False

            ' The regulator option is hidden, unchecked and its flag cleared, so no regulator
            ' choice from a previous run carries over.
            CB_Regler.Visible = False
            CB_Regler.Checked = False
            DRP_Eingabe.Auswahl_Geräteausf_mit_regler_möglich = False

            DRP_Eingabe.Messstoff_TXT = TXT_Medium_GAS.Text.Trim
            DRP_Eingabe.Messstoff_Fomel = CB_Formel_gas.Text.Trim
            ' For a hand-entered medium the formula copied just above is blanked again, so nothing
            ' downstream sees a formula left in the combobox.
            If DRP_Eingabe.Medium_Hand = True Then DRP_Eingabe.Messstoff_Fomel = ""

            ' The limit-switch count is taken only when exactly one row matches the model name;
            ' with zero or several matches Modell_Grenzwertschalter keeps whatever value it had
            ' before.
            Dataview_Modelle.RowFilter = "Modell='" & DRP_Eingabe.Modell & "'"
            If Dataview_Modelle.Count = 1 Then
                DRP_Eingabe.Modell_Grenzwertschalter = Dataview_Modelle.Item(0).Row.Item("Anz_Grenzw")
            End If

            ' The checkbox follows the model, and a hidden checkbox forces the choice off;
            ' Auswahl_Grenzwert was already cleared above, so this keeps it off.
            CB_Grenzwert.Visible = DRP_Eingabe.Modell_Grenzwertschalter
            If CB_Grenzwert.Visible = False Then DRP_Eingabe.Auswahl_Grenzwert = False

            Meldungen_Löschen()
            Meldungen_ausblenden()
            INFO_Status(1, "")

            ' Temperature and both pressure checks always run; when they leave the model as "?",
            ' the viscosity, density and flow checks and the focus change are skipped, and only
            ' the message window may still open.
            Modell_Temperatur_prüfung()
            Modell_DrucK_prüfung1(gas)
            Modell_Druck_prüfung()
            If DRP_Eingabe.Modell <> "?" Then
                Modell_Viskosität_prüfung(gas)

                Modell_Dichte_prüfung(gas)

                ' Modell_DF_Prüfung_2 and everything after it run only when the first flow check
                ' returns True; otherwise the status line shows the problem text and TAB1 stays
                ' disabled.
                If Modell_DF_Prüfung_1(gas) = True Then
                    Modell_DF_Prüfung_2(gas)

                    TAB1.Enabled = True
                    Dim i As Integer

                    ' The four named models each have their own pipe-combination table; any other
                    ' model name uses the general Rohrkombi table. The view is rebuilt on every
                    ' click over the current rows only.
                    Select Case DRP_Eingabe.Modell
                        Case "RAMC"
                            Dataview_Rohrkombi = New DataView(Dataset_DRP.Tables("Rohrkombi_MC"), "", "", DataViewRowState.CurrentRows)
                        Case "RAGM"
                            Dataview_Rohrkombi = New DataView(Dataset_DRP.Tables("Rohrkombi_GM"), "", "", DataViewRowState.CurrentRows)
                        Case "RAKD"
                            Dataview_Rohrkombi = New DataView(Dataset_DRP.Tables("Rohrkombi_KD"), "", "", DataViewRowState.CurrentRows)
                        Case "RAGR"
                            Dataview_Rohrkombi = New DataView(Dataset_DRP.Tables("Rohrkombi_GR"), "", "", DataViewRowState.CurrentRows)
                        Case Else
                            Dataview_Rohrkombi = New DataView(Dataset_DRP.Tables("Rohrkombi"), "", "", DataViewRowState.CurrentRows)
                    End Select

                    ' Marks every row of the chosen view with ERR_ru True, each change wrapped in
                    ' BeginEdit and EndEdit so it is committed row by row; the loop runs from 1 to
                    ' Count and indexes with i - 1, and an empty view skips it.
                    For i = 1 To Dataview_Rohrkombi.Count
                        Dataview_Rohrkombi.Item(i - 1).BeginEdit()
                        Dataview_Rohrkombi.Item(i - 1).Row.Item("ERR_ru") = True
                        Dataview_Rohrkombi.Item(i - 1).EndEdit()
                    Next

                    ''################################################### Eingabedaten übertragen ######################################

                    If DRP_Eingabe.Dichte <= 0 Or DRP_Eingabe.Viskosität <= 0 Or DRP_Eingabe.Druck <= 0 Then
                        Exit Sub
                    End If
                    ''############################################## Suche welcher Kennlinie zugeordnet werden kann ###################

                    Auswahl_modul_aktivieren()
                Else
                    INFO_Status(3, "problem checking value ")
                End If

                ' Focus goes to the calculate button whenever a model was found, whether the flow
                ' check passed or not.
                BT_Berechnen.Focus()
            End If

            ' The message window opens only when the checks above left text in Fehlertext.
            If Fehlertext <> "" Then
                Meldungen_Fenster_aktiv()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Writes the results of Fenberix entry Nr into display group ANr (1 to 4). The second index 1
    ''' feeds the 10 % labels and index 10 feeds the 100 % labels. ANr outside 1 to 4 changes
    ''' nothing.
    ''' </summary>
    Public Sub RM_eingtragen_Werte_in_Anzeige(ByVal ANr As Integer, ByVal Nr As Integer)
        'ANr   Anzeige nummer

        Select Case ANr

            ' Only group 1 reads the model name inside a Try with an empty Catch, so a failure
            ' there leaves L1_Modell as it was and the remaining labels are still filled; groups 2
            ' to 4 have no such guard and also trim the name.
            Case 1          ' GB1-----------------------------------------------------------------------------------------

                Try
                    L1_Modell.Text = DRP_Fenberix(Nr, 10).Modell_Name
                Catch

                End Try

                ' Format "#0" shows the percentage as a whole number, so 37.6 becomes "38".
                L1_DF10.Text = Format(DRP_Fenberix(Nr, 1).Proz, "#0")
                L1_DF100.Text = Format(DRP_Fenberix(Nr, 10).Proz, "#0")

                If DRP_Eingabe.Messstoff_Gas = True Then
                    ' Gas uses p2_gas and liquid uses P2_Fl, each divided by
                    ' RA_Umrechnung_p2_Faktor and reduced to 3 significant digits; a p2_gas of
                    ' 2500 with a factor of 1000 gives 2.5 before formatting.
                    L1_DP10.Text = standard.signifikant((DRP_Fenberix(Nr, 1).p2_gas) / DRP_Eingabe.RA_Umrechnung_p2_Faktor, 3)
                    L1_DP100.Text = standard.signifikant((DRP_Fenberix(Nr, 10).p2_gas) / DRP_Eingabe.RA_Umrechnung_p2_Faktor, 3)
                Else
                    L1_DP10.Text = standard.signifikant((DRP_Fenberix(Nr, 1).P2_Fl) / DRP_Eingabe.RA_Umrechnung_p2_Faktor, 3)
                    L1_DP100.Text = standard.signifikant((DRP_Fenberix(Nr, 10).P2_Fl) / DRP_Eingabe.RA_Umrechnung_p2_Faktor, 3)
                End If
                ' The v2 value is scaled by its own factor, RA_Umrechnung_v2_Faktor, independent
                ' of the gas or liquid choice.
                L1_V10.Text = standard.signifikant((DRP_Fenberix(Nr, 1).v2) / DRP_Eingabe.RA_Umrechnung_v2_Faktor, 3)
                L1_V100.Text = standard.signifikant((DRP_Fenberix(Nr, 10).v2) / DRP_Eingabe.RA_Umrechnung_v2_Faktor, 3)

                ' Accuracy number 1 reads the Fp fields and 2 reads the Fa fields; gas uses the g
                ' field, and for a liquid Bezugs_nr 3 picks the m field and any other value the v
                ' field. Any other accuracy number leaves both accuracy labels unchanged.
                Select Case DRP_Eingabe.RA_Umrechnung_Genauigkeit_Nr
                    Case 1
                        If DRP_Eingabe.Messstoff_Gas = True Then
                            L1_Genau10.Text = standard.signifikant(DRP_Fenberix(Nr, 1).Fpmg, 2)
                            L1_Genau100.Text = standard.signifikant(DRP_Fenberix(Nr, 10).Fpmg, 2)
                        Else
                            If DRP_Eingabe.Bezugs_nr = 3 Then
                                L1_Genau10.Text = standard.signifikant(DRP_Fenberix(Nr, 1).Fpmf, 2)
                                L1_Genau100.Text = standard.signifikant(DRP_Fenberix(Nr, 10).Fpmf, 2)
                            Else
                                L1_Genau10.Text = standard.signifikant(DRP_Fenberix(Nr, 1).Fpvf, 2)
                                L1_Genau100.Text = standard.signifikant(DRP_Fenberix(Nr, 10).Fpvf, 2)
                            End If
                        End If

                    Case 2
                        If DRP_Eingabe.Messstoff_Gas = True Then
                            L1_Genau10.Text = standard.signifikant(DRP_Fenberix(Nr, 1).Famg, 2)
                            L1_Genau100.Text = standard.signifikant(DRP_Fenberix(Nr, 10).Famg, 2)
                        Else
                            If DRP_Eingabe.Bezugs_nr = 3 Then
                                L1_Genau10.Text = standard.signifikant(DRP_Fenberix(Nr, 1).Famf, 2)
                                L1_Genau100.Text = standard.signifikant(DRP_Fenberix(Nr, 10).Famf, 2)
                            Else
                                L1_Genau10.Text = standard.signifikant(DRP_Fenberix(Nr, 1).Favf, 2)
                                L1_Genau100.Text = standard.signifikant(DRP_Fenberix(Nr, 10).Favf, 2)
                            End If
                        End If
                End Select
                ' The Reynolds number is passed to standard.signifikant with -4, unlike the 2 or 3
                ' used for the other values.
                L1_RE10.Text = standard.signifikant(DRP_Fenberix(Nr, 1).Re, -4)
                L1_RE100.Text = standard.signifikant(DRP_Fenberix(Nr, 10).Re, -4)

            ' Group 2 repeats the logic of group 1 on the L2 labels, except that the model name is
            ' trimmed and read without the Try guard.
            Case 2          ' GB2-----------------------------------------------------------------------------------------
                L2_Modell.Text = DRP_Fenberix(Nr, 10).Modell_Name.Trim
                L2_DF10.Text = Format(DRP_Fenberix(Nr, 1).Proz, "#0")
                L2_DF100.Text = Format(DRP_Fenberix(Nr, 10).Proz, "#0")
                If DRP_Eingabe.Messstoff_Gas = True Then
                    L2_DP10.Text = standard.signifikant((DRP_Fenberix(Nr, 1).p2_gas) / DRP_Eingabe.RA_Umrechnung_p2_Faktor, 3)
                    L2_DP100.Text = standard.signifikant((DRP_Fenberix(Nr, 10).p2_gas) / DRP_Eingabe.RA_Umrechnung_p2_Faktor, 3)
                Else
                    L2_DP10.Text = standard.signifikant((DRP_Fenberix(Nr, 1).P2_Fl) / DRP_Eingabe.RA_Umrechnung_p2_Faktor, 3)
                    L2_DP100.Text = standard.signifikant((DRP_Fenberix(Nr, 10).P2_Fl) / DRP_Eingabe.RA_Umrechnung_p2_Faktor, 3)
                End If
                L2_V10.Text = standard.signifikant((DRP_Fenberix(Nr, 1).v2) / DRP_Eingabe.RA_Umrechnung_v2_Faktor, 3)
                L2_V100.Text = standard.signifikant((DRP_Fenberix(Nr, 10).v2) / DRP_Eingabe.RA_Umrechnung_v2_Faktor, 3)

                Select Case DRP_Eingabe.RA_Umrechnung_Genauigkeit_Nr
                    Case 1
                        If DRP_Eingabe.Messstoff_Gas = True Then
                            L2_Genau10.Text = standard.signifikant(DRP_Fenberix(Nr, 1).Fpmg, 2)
                            L2_Genau100.Text = standard.signifikant(DRP_Fenberix(Nr, 10).Fpmg, 2)
                        Else
                            If DRP_Eingabe.Bezugs_nr = 3 Then
                                L2_Genau10.Text = standard.signifikant(DRP_Fenberix(Nr, 1).Fpmf, 2)
                                L2_Genau100.Text = standard.signifikant(DRP_Fenberix(Nr, 10).Fpmf, 2)
                            Else
                                L2_Genau10.Text = standard.signifikant(DRP_Fenberix(Nr, 1).Fpvf, 2)
                                L2_Genau100.Text = standard.signifikant(DRP_Fenberix(Nr, 10).Fpvf, 2)
                            End If
                        End If

                    Case 2
                        If DRP_Eingabe.Messstoff_Gas = True Then
                            L2_Genau10.Text = standard.signifikant(DRP_Fenberix(Nr, 1).Famg, 2)
                            L2_Genau100.Text = standard.signifikant(DRP_Fenberix(Nr, 10).Famg, 2)
                        Else
                            If DRP_Eingabe.Bezugs_nr = 3 Then
                                L2_Genau10.Text = standard.signifikant(DRP_Fenberix(Nr, 1).Famf, 2)
                                L2_Genau100.Text = standard.signifikant(DRP_Fenberix(Nr, 10).Famf, 2)
                            Else
                                L2_Genau10.Text = standard.signifikant(DRP_Fenberix(Nr, 1).Favf, 2)
                                L2_Genau100.Text = standard.signifikant(DRP_Fenberix(Nr, 10).Favf, 2)
                            End If
                        End If
                End Select
                L2_RE10.Text = standard.signifikant(DRP_Fenberix(Nr, 1).Re, -4)
                L2_RE100.Text = standard.signifikant(DRP_Fenberix(Nr, 10).Re, -4)

            ' Group 3 repeats the group 2 logic on the L3 labels.
            Case 3          ' GB3-----------------------------------------------------------------------------------------
                L3_Modell.Text = DRP_Fenberix(Nr, 10).Modell_Name.Trim
                L3_DF10.Text = Format(DRP_Fenberix(Nr, 1).Proz, "#0")
                L3_DF100.Text = Format(DRP_Fenberix(Nr, 10).Proz, "#0")
                If DRP_Eingabe.Messstoff_Gas = True Then
                    L3_DP10.Text = standard.signifikant((DRP_Fenberix(Nr, 1).p2_gas) / DRP_Eingabe.RA_Umrechnung_p2_Faktor, 3)
                    L3_DP100.Text = standard.signifikant((DRP_Fenberix(Nr, 10).p2_gas) / DRP_Eingabe.RA_Umrechnung_p2_Faktor, 3)
                Else
                    L3_DP10.Text = standard.signifikant((DRP_Fenberix(Nr, 1).P2_Fl) / DRP_Eingabe.RA_Umrechnung_p2_Faktor, 3)
                    L3_DP100.Text = standard.signifikant((DRP_Fenberix(Nr, 10).P2_Fl) / DRP_Eingabe.RA_Umrechnung_p2_Faktor, 3)
                End If
                L3_V10.Text = standard.signifikant((DRP_Fenberix(Nr, 1).v2) / DRP_Eingabe.RA_Umrechnung_v2_Faktor, 3)
                L3_V100.Text = standard.signifikant((DRP_Fenberix(Nr, 10).v2) / DRP_Eingabe.RA_Umrechnung_v2_Faktor, 3)

                Select Case DRP_Eingabe.RA_Umrechnung_Genauigkeit_Nr
                    Case 1
                        If DRP_Eingabe.Messstoff_Gas = True Then
                            L3_Genau10.Text = standard.signifikant(DRP_Fenberix(Nr, 1).Fpmg, 2)
                            L3_Genau100.Text = standard.signifikant(DRP_Fenberix(Nr, 10).Fpmg, 2)
                        Else
                            If DRP_Eingabe.Bezugs_nr = 3 Then
                                L3_Genau10.Text = standard.signifikant(DRP_Fenberix(Nr, 1).Fpmf, 2)
                                L3_Genau100.Text = standard.signifikant(DRP_Fenberix(Nr, 10).Fpmf, 2)
                            Else
                                L3_Genau10.Text = standard.signifikant(DRP_Fenberix(Nr, 1).Fpvf, 2)
                                L3_Genau100.Text = standard.signifikant(DRP_Fenberix(Nr, 10).Fpvf, 2)
                            End If
                        End If

                    Case 2
                        If DRP_Eingabe.Messstoff_Gas = True Then
                            L3_Genau10.Text = standard.signifikant(DRP_Fenberix(Nr, 1).Famg, 2)
                            L3_Genau100.Text = standard.signifikant(DRP_Fenberix(Nr, 10).Famg, 2)
                        Else
                            If DRP_Eingabe.Bezugs_nr = 3 Then
                                L3_Genau10.Text = standard.signifikant(DRP_Fenberix(Nr, 1).Famf, 2)
                                L3_Genau100.Text = standard.signifikant(DRP_Fenberix(Nr, 10).Famf, 2)
                            Else
                                L3_Genau10.Text = standard.signifikant(DRP_Fenberix(Nr, 1).Favf, 2)
                                L3_Genau100.Text = standard.signifikant(DRP_Fenberix(Nr, 10).Favf, 2)
                            End If
                        End If
                End Select
                L3_RE10.Text = standard.signifikant(DRP_Fenberix(Nr, 1).Re, -4)
                L3_RE100.Text = standard.signifikant(DRP_Fenberix(Nr, 10).Re, -4)

            ' Group 4 repeats the group 2 logic on the L4 labels.
            Case 4          ' GB4-----------------------------------------------------------------------------------------
                L4_Modell.Text = DRP_Fenberix(Nr, 10).Modell_Name.Trim
                L4_DF10.Text = Format(DRP_Fenberix(Nr, 1).Proz, "#0")
                L4_DF100.Text = Format(DRP_Fenberix(Nr, 10).Proz, "#0")
                If DRP_Eingabe.Messstoff_Gas = True Then
                    L4_DP10.Text = standard.signifikant((DRP_Fenberix(Nr, 1).p2_gas) / DRP_Eingabe.RA_Umrechnung_p2_Faktor, 3)
                    L4_DP100.Text = standard.signifikant((DRP_Fenberix(Nr, 10).p2_gas) / DRP_Eingabe.RA_Umrechnung_p2_Faktor, 3)
                Else
                    L4_DP10.Text = standard.signifikant((DRP_Fenberix(Nr, 1).P2_Fl) / DRP_Eingabe.RA_Umrechnung_p2_Faktor, 3)
                    L4_DP100.Text = standard.signifikant((DRP_Fenberix(Nr, 10).P2_Fl) / DRP_Eingabe.RA_Umrechnung_p2_Faktor, 3)
                End If
                L4_V10.Text = standard.signifikant((DRP_Fenberix(Nr, 1).v2) / DRP_Eingabe.RA_Umrechnung_v2_Faktor, 3)
                L4_V100.Text = standard.signifikant((DRP_Fenberix(Nr, 10).v2) / DRP_Eingabe.RA_Umrechnung_v2_Faktor, 3)

                Select Case DRP_Eingabe.RA_Umrechnung_Genauigkeit_Nr
                    Case 1
                        If DRP_Eingabe.Messstoff_Gas = True Then
                            L4_Genau10.Text = standard.signifikant(DRP_Fenberix(Nr, 1).Fpmg, 2)
                            L4_Genau100.Text = standard.signifikant(DRP_Fenberix(Nr, 10).Fpmg, 2)
                        Else
                            If DRP_Eingabe.Bezugs_nr = 3 Then
                                L4_Genau10.Text = standard.signifikant(DRP_Fenberix(Nr, 1).Fpmf, 2)
                                L4_Genau100.Text = standard.signifikant(DRP_Fenberix(Nr, 10).Fpmf, 2)
                            Else
                                L4_Genau10.Text = standard.signifikant(DRP_Fenberix(Nr, 1).Fpvf, 2)
                                L4_Genau100.Text = standard.signifikant(DRP_Fenberix(Nr, 10).Fpvf, 2)
                            End If
                        End If

                    Case 2
                        If DRP_Eingabe.Messstoff_Gas = True Then
                            L4_Genau10.Text = standard.signifikant(DRP_Fenberix(Nr, 1).Famg, 2)
                            L4_Genau100.Text = standard.signifikant(DRP_Fenberix(Nr, 10).Famg, 2)
                        Else
                            If DRP_Eingabe.Bezugs_nr = 3 Then
                                L4_Genau10.Text = standard.signifikant(DRP_Fenberix(Nr, 1).Famf, 2)
                                L4_Genau100.Text = standard.signifikant(DRP_Fenberix(Nr, 10).Famf, 2)
                            Else
                                L4_Genau10.Text = standard.signifikant(DRP_Fenberix(Nr, 1).Favf, 2)
                                L4_Genau100.Text = standard.signifikant(DRP_Fenberix(Nr, 10).Favf, 2)
                            End If

                        End If
                End Select
                L4_RE10.Text = standard.signifikant(DRP_Fenberix(Nr, 1).Re, -4)
                L4_RE100.Text = standard.signifikant(DRP_Fenberix(Nr, 10).Re, -4)
        End Select
    End Sub


    ''' <summary>
    ''' Fills up to four display groups with the Fenberix entries flagged in Fenberix_Modelle, and
    ''' records in Fenberix_Anzeige_nr which entry each group shows.
    ''' </summary>
    Public Sub RM_eintragen_Modelle_in_Form(ByVal aktiv As Boolean)
        ' aktiv true   Berechnung aktiv
        '       false  Nachricht

        Dim A_Nr As Integer
        Dim i As Integer = 0
        ' With aktiv False the groups keep their current visibility; in both cases a group is made
        ' visible only when a model is written into it.
        If aktiv = True Then
            GB1.Visible = False
            GB2.Visible = False
            GB3.Visible = False
            GB4.Visible = False

        End If

        ' The cap is written back into DRP_Eingabe, so callers see at most 4 after this call even
        ' if more models were requested.
        If DRP_Eingabe.RA_Anz_Modelle > 4 Then
            DRP_Eingabe.RA_Anz_Modelle = 4

        End If

        ' i is not reset for each group, so the search resumes after the last match and every
        ' group gets a different model in table order. With Fenberix_Modelle true at 2, 5 and 9
        ' and three models requested, groups 1 to 3 show entries 2, 5 and 9.
        For A_Nr = 1 To DRP_Eingabe.RA_Anz_Modelle

            ' Cleared before the search so that a group which finds no further flagged entry
            ' records 0.
            Fenberix_Anzeige_nr(A_Nr) = 0

            While True
                i = i + 1
                ' Running past the last table entry ends the whole method, not just this group;
                ' with flags only at 2 and 5 and four groups requested, group 3 records 0 and
                ' group 4 keeps its earlier Fenberix_Anzeige_nr.
                If i > GSMTAnz_RM_Modelle Then    ' GSMTAnz_RM_Modelle =Anzahl der Fenberix-Modelle in der Tabelle
                    Exit Sub
                End If

                ' Fenberix_Modelle is read from index 1 up to GSMTAnz_RM_Modelle; index 0 is never
                ' checked.
                If Fenberix_Modelle(i) = True Then
                    Select Case A_Nr
                        Case 1
                            GB1.Visible = True
                            Fenberix_Anzeige_nr(1) = i
                            RM_eingtragen_Werte_in_Anzeige(A_Nr, i)     ' Modell1
                        Case 2
                            GB2.Visible = True
                            Fenberix_Anzeige_nr(2) = i
                            RM_eingtragen_Werte_in_Anzeige(A_Nr, i)     ' Modell2
                        Case 3
                            GB3.Visible = True
                            Fenberix_Anzeige_nr(3) = i
                            RM_eingtragen_Werte_in_Anzeige(A_Nr, i)     ' Modell3
                        Case 4
                            GB4.Visible = True
                            Fenberix_Anzeige_nr(4) = i
                            RM_eingtragen_Werte_in_Anzeige(A_Nr, i)     ' Modell4
                    End Select
                    ' Leaves the search after one match, so each group gets exactly one entry and
                    ' the next group continues from the following index.
                    Exit While
                End If

            End While

        Next



    End Sub

End Class
