' Assembles a label-tab-value text report from the shared DRP_Eingabe state into the Textclip box
' and puts it on the clipboard; the older variant also pulls computed results from DRP_Berechnung.
' The LostFocus handlers re-validate edited pressure, density and viscosity fields and write
' DRP_Eingabe back to the form. They skip that work while Laden or Canias_Betrieb is set.
' Selecting an output tab starts one of three actions: a temperature limit check for the chosen
' model, chart creation, or DBE_ergänzen. The limit check reads one row of model limits and raises
' a numbered message when the reference temperature leaves the standard range.
Option Strict Off
Option Explicit On 

Imports System.Data.OleDb
Imports System.Resources


Partial Public Class Form1
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Older report variant. It formats raw numbers from DRP_Eingabe with their unit strings and
	''' takes scale end, scale start, division and pressure loss from DRP_Berechnung, whereas
	''' send_to_clipboard uses the preformatted DBE_ strings. Unlike that method, it copies to the
	''' clipboard itself.
	''' </summary>
	Sub send_to_clipboard_alt()
		' The box is cleared first so that repeated calls replace the report instead of appending
		' to it.
		Textclip.Text = ""
		Textclip.Text = Textclip.Text & DRP_Eingabe.DBE_Version & vbNewLine
		Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Datum & vbTab & Now.ToShortDateString & vbCrLf & vbCrLf
		' Editor, data sheet, position and quantity lines appear only when their value is
		' non-empty, so the number of report lines varies from call to call.
		If DRP_Eingabe.DBE_Bearbeiter <> "" Then Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Bearbeiter & vbTab & DRP_Eingabe.DBE_Bearbeiter & vbCrLf
		If DRP_Eingabe.DBE_Datenblatt <> "" Then Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Datenblatt & vbTab & DRP_Eingabe.DBE_Datenblatt & vbCrLf
		If DRP_Eingabe.DBE_Pos <> "" Then Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Pos & vbTab & DRP_Eingabe.DBE_Pos & vbCrLf
		If DRP_Eingabe.DBE_Stück <> "" Then Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Stück & vbTab & DRP_Eingabe.DBE_Stück & vbCrLf


		' The model code is always written, on its own line without a label.
		Textclip.Text = Textclip.Text & DRP_Eingabe.DBE_ModellCode & vbCrLf
		If DRP_Eingabe.DBE_Optionen <> "" Then Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Optionen & vbTab & DRP_Eingabe.DBE_Optionen & vbCrLf

		Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_DF_Medium.ToString & vbTab & DRP_Eingabe.Messstoff_TXT.ToString & vbNewLine
		Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Temperatur.ToString & vbTab & DRP_Eingabe.Temperatur.ToString & " " & DRP_Eingabe.Temperatur_Einheit & vbCrLf


		Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Druck.ToString & vbTab & DRP_Eingabe.Druck.ToString.Trim & " " & DRP_Eingabe.Druck_Einheit & " " & DRP_Eingabe.Druck_ÜD & vbCrLf
		Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Viskosität.ToString & vbTab & DRP_Eingabe.Viskosität.ToString.Trim & " " & DRP_Eingabe.Viskosität_Einheit & vbCrLf

		Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Dichte & vbTab          'Neu V0.1.4
		Dim gerundet As Double
		' Rounding to six decimals keeps long fractions out of the text, for example 1.2047519
		' becomes 1.204752; the same unit string is used for both density lines.
		gerundet = (Math.Round(DRP_Eingabe.Dichte, 6))
		Textclip.Text = Textclip.Text & gerundet.ToString.Trim & " " & DRP_Eingabe.Dichte_Einheit & vbNewLine       'Rundung ergänzt
		' The standard density line is added only for gases, after the operating density.
		If DRP_Eingabe.Messstoff_Gas = True Then           'Neu V0.1.4
			Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Dichte_iN & vbTab
			gerundet = (Math.Round(DRP_Eingabe.Dichte_IN, 6))
			Textclip.Text = Textclip.Text & gerundet.ToString.Trim & " " & DRP_Eingabe.Dichte_Einheit & vbNewLine
		End If

		Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_MB_ende & vbTab & DRP_Berechnung.SKEW.ToString & " " & DRP_Eingabe.qmax_Einheit & vbCrLf
		Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_MB_anfang & vbTab & DRP_Berechnung.SKAW.ToString & " " & DRP_Eingabe.qmax_Einheit & vbCrLf
		Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_MB_SKT & vbTab & DRP_Berechnung.Teiler.ToString & " " & DRP_Eingabe.qmax_Einheit & vbCrLf
		' The unit here is fixed text, so the value is followed by two spaces and mbar regardless
		' of any unit chosen elsewhere.
		Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Druckverlust & vbTab & DRP_Berechnung.Druckverlust.ToString & " " & " mbar" & vbCrLf
		Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Max_Druck & vbTab & DRP_Eingabe.Anzeige_Maxdruck_eff & vbCrLf     'Neu V0.1.37


		' The 20 mA line follows the visibility flag of that input rather than whether a value was
		' entered.
		If DRP_Eingabe.DBE_20mA_visible = True Then
			Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_20mA & vbTab & DRP_Eingabe.DBE_20mA & "  " & DRP_Eingabe.DBE_20mA_Einheit & vbCrLf
		End If

		' InStr with vbBinaryCompare is case-sensitive, so only the upper-case option code
		' matches; an empty option string returns 0 and skips the line.
		If InStr(DRP_Eingabe.DBE_Optionen, "/BG", vbBinaryCompare) > 0 Then Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_OPT_BG & vbTab & DRP_Eingabe.DBE_OPT_BG & vbCrLf
		' Either /B0 or /B1 produces the same single line; if both are present it still appears
		' once.
		If InStr(DRP_Eingabe.DBE_Optionen, "/B0", vbBinaryCompare) > 0 Or InStr(DRP_Eingabe.DBE_Optionen, "/B1", vbBinaryCompare) > 0 Then Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_OPT_B0B1 & vbTab & DRP_Eingabe.DBE_OPT_B0B1 & vbCrLf
		If DRP_Eingabe.DBE_Z_Nummer <> "" Then Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Sonder & vbTab & DRP_Eingabe.DBE_Z_Nummer & vbCrLf
		If DRP_Eingabe.DBE_Bemerkung <> "" Then Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Bemerkung & vbTab & DRP_Eingabe.DBE_Bemerkung & vbCrLf

		' Copies only when the box holds text.
		If Textclip.TextLength > 0 Then Clipboard.SetDataObject(Textclip.Text)

	End Sub

    ''' <summary>
    ''' Current report variant. Every value comes from the preformatted DBE_ strings, and it adds
    ''' the reference state line and any collected error messages. It leaves the result in Textclip
    ''' without touching the clipboard, so a caller such as B_Merker_Click must copy it afterwards.
    ''' </summary>
    Sub send_to_clipboard()

        Textclip.Text = ""

        Textclip.Text = Textclip.Text & DRP_Eingabe.DBE_Version & vbNewLine
        Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Datum & vbTab & Now.ToShortDateString & vbCrLf & vbCrLf

        If DRP_Eingabe.DBE_Bearbeiter <> "" Then
            Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Bearbeiter & vbTab & DRP_Eingabe.DBE_Bearbeiter & vbCrLf
        End If
        If DRP_Eingabe.DBE_Datenblatt <> "" Then
            Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Datenblatt & vbTab & DRP_Eingabe.DBE_Datenblatt & vbCrLf
        End If

        If DRP_Eingabe.DBE_Pos <> "" Then
            Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Pos & vbTab & DRP_Eingabe.DBE_Pos & vbCrLf
        End If

        If DRP_Eingabe.DBE_Stück <> "" Then
            Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Stück & vbTab & DRP_Eingabe.DBE_Stück & vbCrLf
        End If


        Textclip.Text = Textclip.Text & DRP_Eingabe.DBE_ModellCode & vbCrLf
        If DRP_Eingabe.DBE_Optionen <> "" Then
            Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Optionen & vbTab & DRP_Eingabe.DBE_Optionen & vbCrLf
        End If

        'Fluid
        Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_DF_Medium.ToString & vbTab & DRP_Eingabe.DBE_Messstoff_txt & vbCrLf
        Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Temperatur.ToString & vbTab & DRP_Eingabe.DBE_Temperatur & vbCrLf


        Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Druck.ToString & vbTab & DRP_Eingabe.DBE_DRuck & vbCrLf
        Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Viskosität.ToString & vbTab & DRP_Eingabe.DBE_Viskosität & vbCrLf
        Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Dichte & vbTab
        Textclip.Text = Textclip.Text & DRP_Eingabe.DBE_Dichte & vbCrLf
        ' The relative density line appears only when DBE_ist_gas is set, mirroring the gas-only
        ' line in the older variant.
        If DRP_Eingabe.DBE_ist_gas = True Then
            Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Dichte_rel & vbTab & DRP_Eingabe.DBE_Dichte_rel & vbCrLf
        End If


        ''Bezugsgröße
        Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Bezugszustand_DF & vbTab & DRP_Eingabe.Bezugsgrösse_TXT & vbCrLf
        Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_MB_ende & vbTab & DRP_Eingabe.DBE_SKEW & vbCrLf
        Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_MB_anfang & vbTab & DRP_Eingabe.DBE_SKAW.ToString & vbCrLf
        Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_MB_SKT & vbTab & DRP_Eingabe.DBE_Teiler & vbCrLf
        Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Druckverlust & vbTab & DRP_Eingabe.DBE_Druckverlust & vbCrLf
        Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Max_Druck & vbTab & DRP_Eingabe.DBE_Maximaldruck & vbCrLf
        If DRP_Eingabe.DBE_20mA_visible = True Then
            Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_20mA & vbTab & DRP_Eingabe.DBE_20mA & "  " & DRP_Eingabe.DBE_20mA_Einheit & vbCrLf
        End If

        If InStr(DRP_Eingabe.DBE_Optionen, "/BG", vbBinaryCompare) > 0 Then Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_OPT_BG & vbTab & DRP_Eingabe.DBE_OPT_BG & vbCrLf
        If InStr(DRP_Eingabe.DBE_Optionen, "/B0", vbBinaryCompare) > 0 Or InStr(DRP_Eingabe.DBE_Optionen, "/B1", vbBinaryCompare) > 0 Then Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_OPT_B0B1 & vbTab & DRP_Eingabe.DBE_OPT_B0B1 & vbCrLf
        If DRP_Eingabe.DBE_Z_Nummer <> "" Then Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Sonder & vbTab & DRP_Eingabe.DBE_Z_Nummer & vbCrLf
        If DRP_Eingabe.DBE_Bemerkung <> "" Then Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Bemerkung & vbTab & DRP_Eingabe.DBE_Bemerkung & vbCrLf
        ' Collected error messages are appended after a blank line, so the report carries the
        ' warnings that were active when it was built.
        If Error_Memory_Meldungen <> "" Then Textclip.Text = Textclip.Text & vbNewLine & Error_Memory_Meldungen & vbNewLine

	End Sub

	Private Sub B_Merker_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Merker.Click
		' The report is built first and then copied, because send_to_clipboard itself never writes
		' to the clipboard.
		send_to_clipboard()
		If Textclip.TextLength > 0 Then Clipboard.SetDataObject(Textclip.Text)
	End Sub

	Private Sub IB_Temp_gas_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles IB_Temp_gas.LocationChanged

	End Sub

	Private Sub TabPage2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage2.GotFocus

	End Sub

	Private Sub CB_druck_fl_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_druck_fl.LostFocus

	End Sub

	''' <summary>
	''' Runs nothing in Canias_Betrieb mode. With a database medium it first syncs with the medium
	''' database (unless Kalibrierhaus is set), then validates and refreshes the form. With a manual
	''' medium it uses werte_prüfen_neu instead.
	''' </summary>
	Private Sub IB_Druck_gas_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles IB_Druck_gas.LostFocus
		If Canias_Betrieb = False Then
			If DRP_Eingabe.Medium_Hand = False Then
				If SetupVAR.Kalibrierhaus = False Then Medium_db_Abgleich()
				werte_prüfen(DRP_Eingabe.Messstoff_Gas)
				drp_eingabe_nach_form(DRP_Eingabe.Messstoff_Gas)
			Else
				werte_prüfen_neu(DRP_Eingabe.Messstoff_Gas)
				drp_eingabe_nach_form(DRP_Eingabe.Messstoff_Gas)
				' These zeroes are set after the form has been refreshed, so the form still shows
				' the previous viscosity and densities while DRP_Eingabe holds 0.
				DRP_Eingabe.Viskosität = 0
				DRP_Eingabe.Dichte = 0
				DRP_Eingabe.Dichte_IN = 0
			End If
		End If
	End Sub
	Private Sub IB_Dichte_fl_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles IB_Dichte_fl.LostFocus
		' Laden suppresses validation, so these handlers do nothing while that flag is set.
		If Laden = False Then
			If Canias_Betrieb = False Then
				Fehler_Textbox_freigeben(IB_Dichte_fl)
				' The fluid handlers all pass fl to werte_prüfen_neu but write back with
				' DRP_Eingabe.Messstoff_Gas.
				werte_prüfen_neu(fl)
				drp_eingabe_nach_form(DRP_Eingabe.Messstoff_Gas)
			End If
		End If
	End Sub

	Private Sub IB_Viskosität_fl_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles IB_Viskosität_fl.LostFocus
		If Laden = False Then
			If Canias_Betrieb = False Then
				Fehler_Textbox_freigeben(IB_Viskosität_fl)
				werte_prüfen_neu(fl)
				drp_eingabe_nach_form(DRP_Eingabe.Messstoff_Gas)
			End If
		End If
	End Sub

	Private Sub IB_Druck_fl_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles IB_Druck_fl.LostFocus
		If Laden = False Then
			If Canias_Betrieb = False Then
				Fehler_Textbox_freigeben(IB_Druck_fl)
				werte_prüfen_neu(fl)
				drp_eingabe_nach_form(DRP_Eingabe.Messstoff_Gas)
				' For a database medium, the fluid pressure change also triggers a medium database
				' sync, and the form is written a second time so that values changed by the sync
				' appear. Both steps are skipped when Kalibrierhaus is set.
				If DRP_Eingabe.Medium_Hand = False Then
					If SetupVAR.Kalibrierhaus = False Then Medium_db_Abgleich()
					If SetupVAR.Kalibrierhaus = False Then drp_eingabe_nach_form(DRP_Eingabe.Messstoff_Gas)
				End If
			End If
		End If

	End Sub

	Private Sub LB_SWKWerkstoff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LB_SWKWerkstoff.Click

	End Sub

	Private Sub L_Zeichnungsnummer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles L_Zeichnungsnummer.Click

	End Sub

	Private Sub LB_Messrohrtyp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LB_Messrohrtyp.Click

	End Sub

	Private Sub LB_Bezug_fl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LB_Bezug_fl.Click

	End Sub

	Private Sub Form1_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles Me.Layout

	End Sub

	Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

	End Sub

	Private Sub Label10_Click(ByVal sender As Object, ByVal e As System.EventArgs)

	End Sub

	Private Sub L_AUS100_Click(ByVal sender As Object, ByVal e As System.EventArgs)

	End Sub

	Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click

	End Sub

	''' <summary>
	''' Hides the output tab control and the info box, leaving the input controls in view.
	''' </summary>
	Private Sub zur_Eingabe()
		Tab_Ausgabe_RM.Visible = False
		Info_box.Visible = False
	End Sub

	Private Sub Tab_Ausgabe_RM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tab_Ausgabe_RM.SelectedIndexChanged

		' Under Option Strict Off the index string is converted for comparison with the integer
		' cases. For example, "2" matches Case 2, while index 0 matches no case and does nothing.
		Select Case Tab_Ausgabe_RM.SelectedIndex.ToString
			Case 1
				Fenberix_Grenzprüfung()
				' After the limit check, the text of the accuracy combo box is copied into UE_4 on
				' that tab.
				UE_4.Text = CB_genauigkeit.Text
			Case 2
				Chart_erstellen()
			Case 3
				DBE_ergänzen()
		End Select

	End Sub

	Private Sub Fenberix_Grenzprüfung()
		Dim temp As Double
		Dim Meldungsnummer As Integer
		' Single quotes in the model name are doubled because RowFilter uses quote-delimited
		' string literals.
		Dataview_FENBERIX_Modelle_Werkstoff.RowFilter = "Modell ='" & Replace(DRP_Eingabe.RA_Anzeige_Modell_TEXT, "'", "''") & "'"

		' Limits are read only when exactly one row matches. With zero or several rows,
		' Meldungsnummer keeps its default of 0 and no message is raised.
		If Dataview_FENBERIX_Modelle_Werkstoff.Count = 1 Then
			DRP_Eingabe.RA_MIN_Temp = CType(Dataview_FENBERIX_Modelle_Werkstoff.Item(0).Row.Item("min_temp"), Double)
			DRP_Eingabe.RA_MAX_Temp = CType(Dataview_FENBERIX_Modelle_Werkstoff.Item(0).Row.Item("max_temp"), Double)
			DRP_Eingabe.RA_Untere_Stand_Temp = CType(Dataview_FENBERIX_Modelle_Werkstoff.Item(0).Row.Item("untere Stand_Temp"), Double)
			DRP_Eingabe.RA_Obere_Stand_Temp = CType(Dataview_FENBERIX_Modelle_Werkstoff.Item(0).Row.Item("obere Stand_Temp"), Double)
			DRP_Eingabe.RA_max_HT_Temp = CType(Dataview_FENBERIX_Modelle_Werkstoff.Item(0).Row.Item("max_HT_Temp"), Double)
			DRP_Eingabe.RA_max_Druck = CType(Dataview_FENBERIX_Modelle_Werkstoff.Item(0).Row.Item("max_Druck"), Double)

			Meldungsnummer = 0

			' The branches are tested in order, and shared bounds fall into the earlier branch.
			' Example with min -40, upper standard 150, max 200 and HT maximum 300: 150 passes,
			' 180 gives 4, 250 gives 5, 350 gives 6 and -50 gives 7.
			If DRP_Eingabe.RA_Obere_Stand_Temp >= DRP_Eingabe.Temperatur_Bezug And DRP_Eingabe.Temperatur_Bezug >= DRP_Eingabe.RA_MIN_Temp Then
				' prüfung ist gut
			ElseIf DRP_Eingabe.RA_MAX_Temp >= DRP_Eingabe.Temperatur_Bezug And DRP_Eingabe.Temperatur_Bezug >= DRP_Eingabe.RA_Obere_Stand_Temp Then
				Meldungsnummer = 4
			ElseIf DRP_Eingabe.RA_max_HT_Temp >= DRP_Eingabe.Temperatur_Bezug And DRP_Eingabe.Temperatur_Bezug >= DRP_Eingabe.RA_MAX_Temp Then
				Meldungsnummer = 5
			ElseIf DRP_Eingabe.RA_max_HT_Temp < DRP_Eingabe.Temperatur_Bezug Then
				Meldungsnummer = 6
				' For messages 6 and 7, temp carries the limit that was crossed into the message;
				' for 4 and 5 it stays 0.
				temp = DRP_Eingabe.RA_max_HT_Temp
			ElseIf DRP_Eingabe.RA_MIN_Temp > DRP_Eingabe.Temperatur_Bezug Then
				Meldungsnummer = 7
				temp = DRP_Eingabe.RA_MIN_Temp
			End If

		End If
		If Meldungsnummer <> 0 Then
			' Sets Fenberix_fehler and clears earlier messages, so the window shows only this
			' limit message.
			Fenberix_fehler = True
			Meldungen_Löschen()
			Meldungen_Anzeigen(Meldungsnummer, temp, 0)
			Meldungen_Fenster_aktiv()
		End If

	End Sub

	Private Sub Label29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L4_V100.Click

	End Sub

	Private Sub Label28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L4_RE100.Click

	End Sub

	Private Sub GB1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GB1.Enter

	End Sub

	Private Sub GB1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles GB1.MouseHover
		' Hovering writes a fixed marker text into the status line; L4_V100 below does the same
		' with its own text.
		Status_Zeile.Text = "pos1"
	End Sub

	Private Sub GroupBox1_Enter_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GB2.Enter

	End Sub

	Private Sub L4_V100_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles L4_V100.MouseHover
		Status_Zeile.Text = "pos2"
	End Sub

	Private Sub L1_Modell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L1_Modell.Click
		' Clicking the model label passes 1 and the current Fenberix_Vorschlag to
		' RA_Markiere_auswahl.
		RA_Markiere_auswahl(1, Fenberix_Vorschlag)
	End Sub

	Private Sub L1_Modell_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles L1_Modell.DragOver

	End Sub

	Private Sub L1_Modell_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles L1_Modell.MouseMove
		' Moving the mouse over the model label turns its text red.
		L1_Modell.ForeColor = Color.Red
	End Sub

End Class
