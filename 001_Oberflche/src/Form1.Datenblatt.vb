' Turns the calculation data held in DRP_Eingabe, form labels and the calculation table into
' output. It builds a tab-separated text for the clipboard, opens an Excel workbook, and refreshes
' print data through Druck_daten_eintragen when print fields lose focus. It also checks a search
' name against the stored rows before a save, writes the calculation table back through its data
' adapter, and shows one stored row in labels. Option Strict Off lets the Row.Item objects read in
' Laden_Daten_Anzeige convert to Boolean, Double and String without explicit casts.
Option Strict Off
Option Explicit On

Imports netchartdir

Imports DataSetSherlock

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the clipboard text in the Textclip control. Each line holds a label, a tab (Chr(9))
    ''' and a value, and ends with CR LF. The last block appends label texts through add_Text and
    ''' add_Text_CR; in each row of six, the sixth goes through add_Text_CR.
    ''' </summary>
    Private Sub DR2_Merker_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DR2_Merker.Click

        Dim B As Double

        ' Every later line appends to Textclip.Text, so clearing it here keeps a second click from
        ' adding a copy after the previous text.
        Textclip.Text = ""
        ' The version line joins the fixed "Vers. 3.7" with the three DB_Version values, separated
        ' by "/".
        Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Programmversion & Chr(9) & "Vers. 3.7" & "/" & DB_Version & "/" & DB_Version2 & "/" & DB_Version3 & Chr(13) + Chr(10)
        ' The doubled CR LF leaves an empty line after the date.
        Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Datum & Chr(9) & Now.ToShortDateString() & Chr(13) + Chr(10) + Chr(13) + Chr(10)

        ' The editor line is written only when a name was entered. With an empty name, no label
        ' without a value appears.
        If DRP_Eingabe.DBE_Bearbeiter <> "" Then Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Bearbeiter & Chr(9) & DRP_Eingabe.DBE_Bearbeiter & Chr(13) + Chr(10)

        Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Modell.ToString & Chr(9) & DRP_Eingabe.RA_Anzeige_Modell_TEXT.ToString & Chr(13) + Chr(10)
        add_Text(DRP_Eingabe.DBL_Kunde)
        add_Text_CR(DRP_Eingabe.DBE_Kunde)

        'Projekt
        add_Text(DRP_Eingabe.DBL_tag)
        add_Text_CR(DRP_Eingabe.DBE_tag)
        add_Text_CR("")

        'Betriebsdaten
        Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_DF_Medium.ToString & Chr(9) & DRP_Eingabe.Messstoff_TXT.ToString & Chr(13) + Chr(10)
        Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Temperatur.ToString & Chr(9) & DRP_Eingabe.Temperatur.ToString & " " & DRP_Eingabe.Temperatur_Einheit & Chr(13) + Chr(10)
        ' Trim removes any padding from ToString. The Druck_ÜD text follows the unit after a
        ' space.
        Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Druck.ToString & Chr(9) & DRP_Eingabe.Druck.ToString.Trim & " " & DRP_Eingabe.Druck_Einheit & " " & DRP_Eingabe.Druck_ÜD & Chr(13) + Chr(10)

        Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Viskosität.ToString & Chr(9) & DRP_Eingabe.Viskosität.ToString.Trim & " " & DRP_Eingabe.Viskosität_Einheit & Chr(13) + Chr(10)
        Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Dichte & Chr(9)
        ' Density is rounded to six decimals before output; for example, 1.23456789 becomes
        ' 1.234568.
        B = Math.Round(DRP_Eingabe.Dichte, 6)
        Textclip.Text = Textclip.Text & B.ToString.Trim & " " & DRP_Eingabe.Dichte_Einheit & Chr(13) + Chr(10)
        ' The relative-density label and its value sit behind two separate Messstoff_Gas checks.
        ' Both need the same condition, or a label would appear without a value.
        If DRP_Eingabe.Messstoff_Gas Then Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Dichte_rel & Chr(9)
        If DRP_Eingabe.Messstoff_Gas Then
            ' For gas, Dichte_IN is printed with the same unit text as the ordinary density.
            B = Math.Round(DRP_Eingabe.Dichte_IN, 6)
            Textclip.Text = Textclip.Text & B.ToString.Trim & " " & DRP_Eingabe.Dichte_Einheit & Chr(13) + Chr(10)
        End If
        Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Bezugszustand_DF & Chr(9) & DRP_Eingabe.Bezugsgrösse_TXT & Chr(13) + Chr(10)

        ' The remark line is added only when a remark exists, just as the editor line is.
        If DRP_Eingabe.DBE_Bemerkung <> "" Then Textclip.Text = Textclip.Text & DRP_Eingabe.DBL_Bemerkung & Chr(9) & DRP_Eingabe.DBE_Bemerkung & Chr(13) + Chr(10)

        'Berechnungsdaten Projekt
        add_Text(UE_1.Text)
        add_Text("")
        add_Text(UE_3.Text)
        add_Text(UE_4.Text)
        add_Text(UE_5.Text)
        add_Text_CR(UE_6.Text)
        add_Text(L_01.Text)
        add_Text(L_02.Text)
        add_Text(L_03.Text)
        add_Text(L_04.Text)
        add_Text(L05.Text)
        add_Text_CR(L06.Text)
        add_Text(L11.Text)
        add_Text(L12.Text)
        add_Text(L13.Text)
        add_Text(L14.Text)
        add_Text(L15.Text)
        add_Text_CR(L16.Text)
        add_Text(L21.Text)
        add_Text(L22.Text)
        add_Text(L23.Text)
        add_Text(L24.Text)
        add_Text(L25.Text)
        add_Text_CR(L26.Text)
        add_Text(L31.Text)
        add_Text(L32.Text)
        add_Text(L33.Text)
        add_Text(L34.Text)
        add_Text(L35.Text)
        add_Text_CR(L36.Text)
        add_Text(L41.Text)
        add_Text(L42.Text)
        add_Text(L43.Text)
        add_Text(L44.Text)
        add_Text(L45.Text)
        add_Text_CR(L46.Text)
        add_Text(L51.Text)
        add_Text(L52.Text)
        add_Text(L53.Text)
        add_Text(L54.Text)
        add_Text(L55.Text)
        add_Text_CR(L56.Text)
        add_Text(L61.Text)
        add_Text(L62.Text)
        add_Text(L63.Text)
        add_Text(L64.Text)
        add_Text(L65.Text)
        add_Text_CR(L66.Text)
        add_Text(L71.Text)
        add_Text(L72.Text)
        add_Text(L73.Text)
        add_Text(L74.Text)
        add_Text(L75.Text)
        add_Text_CR(L76.Text)
        add_Text(L81.Text)
        add_Text(L82.Text)
        add_Text(L83.Text)
        add_Text(L84.Text)
        add_Text(L85.Text)
        add_Text_CR(L86.Text)
        add_Text(L91.Text)
        add_Text(L92.Text)
        add_Text(L93.Text)
        add_Text(L94.Text)
        add_Text(L95.Text)
        add_Text_CR(L96.Text)
        add_Text(L101.Text)
        add_Text(L102.Text)
        add_Text(L103.Text)
        add_Text(L104.Text)
        add_Text(L105.Text)
        add_Text_CR(L106.Text)


        ' The clipboard is filled only when text exists. The single-argument SetDataObject does
        ' not keep the data after the application exits.
        If Textclip.TextLength > 0 Then
            Clipboard.SetDataObject(Textclip.Text)
        End If

    End Sub
    ''' <summary>
    ''' Starts a new Excel instance through COM interop, makes it visible and opens the workbook.
    ''' Its path is Datenbank_pfad joined directly with the trimmed excel_tabelle, so Datenbank_pfad
    ''' must end with a path separator.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click

        Dim xlApp As Excel.Application = New Excel.ApplicationClass
        Dim xlBook As Excel.Workbook

        xlApp.Visible = True
        xlBook = xlApp.Workbooks.Open(Datenbank_pfad & excel_tabelle.Trim)

    End Sub

    Private Sub B_Merker_ModelCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Merker_ModelCode.Click
        Dim T1 As String
        T1 = ANZ_Modellcode.Text
        ' An empty model code leaves the clipboard unchanged.
        If T1.Length > 0 Then
            Clipboard.SetDataObject(T1)
        End If
    End Sub

    Private Sub TB_DBL_Optionen_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB_DBL_Optionen.LostFocus
        ' The options text is upper-cased before the print data is refreshed. Assigning Text
        ' raises TextChanged again, which recomputes which option boxes are visible.
        TB_DBL_Optionen.Text = TB_DBL_Optionen.Text.ToUpper()
        Druck_daten_eintragen()
    End Sub

    ''' <summary>
    ''' Each print field below refreshes the print data through Druck_daten_eintragen when it loses
    ''' focus, so edits take effect without a separate button.
    ''' </summary>
    Private Sub TB_DBL_Bearbeiter_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB_DBL_Bearbeiter.LostFocus
        Druck_daten_eintragen()
    End Sub

    Private Sub TB_DBL_Datenblatt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB_DBL_Datenblatt.LostFocus
        Druck_daten_eintragen()
    End Sub

    Private Sub tb_DBL_Pos_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_DBL_Pos.LostFocus
        Druck_daten_eintragen()
    End Sub

    Private Sub TB_DBL_stück_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB_DBL_stück.LostFocus
        Druck_daten_eintragen()
    End Sub

    Private Sub TB_DBL_OPT_BG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB_DBL_OPT_BG.LostFocus
        Druck_daten_eintragen()
    End Sub

    Private Sub TB_DBL_opt_B0B1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB_DBL_opt_B0B1.LostFocus
        Druck_daten_eintragen()
    End Sub

    Private Sub TB_DBL_Z_Nummer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB_DBL_Z_Nummer.LostFocus
        Druck_daten_eintragen()
    End Sub

    Private Sub TB_DBL_Bemerkung_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB_DBL_Bemerkung.LostFocus
        Druck_daten_eintragen()
    End Sub

    Private Sub TB_DBL_Optionen_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_DBL_Optionen.TextChanged
        ' The /BG and /B0 /B1 boxes are shown while the options name them.
        TB_DBL_OPT_BG.Visible = InStr(TB_DBL_Optionen.Text.ToUpper, "/BG") > 0
        L_DBL_OPT_BG.Visible = TB_DBL_OPT_BG.Visible
        ' InStr returns the 1-based position or 0 when not found. For example, "/bg/b1"
        ' upper-cases to "/BG/B1", so both the BG box and the B0/B1 box are shown.
        TB_DBL_opt_B0B1.Visible = InStr(TB_DBL_Optionen.Text.ToUpper, "/B0") > 0 Or InStr(TB_DBL_Optionen.Text.ToUpper, "/B1") > 0
        L_DBL_opt_B0B1.Visible = TB_DBL_opt_B0B1.Visible
    End Sub

    Private Sub TB_DBL_Bearbeiter_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_DBL_Bearbeiter.TextChanged

    End Sub

    Private Sub TB_DBL_OPT_BG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_DBL_OPT_BG.TextChanged

    End Sub

    Private Sub TB_DBL_opt_B0B1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_DBL_opt_B0B1.TextChanged

    End Sub

    Private Sub TB_DBL_stück_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_DBL_stück.TextChanged

    End Sub

    Private Sub L_DBL_Optionen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L_DBL_Optionen.Click

    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
    End Sub

    Private Sub T_Suchname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Suchname.TextChanged
        ' The filter matches the suche column exactly. Single quotes are doubled to escape them
        ' inside the filter literal, so O'Neil becomes 'O''Neil'.
        DataView_Tab_Berechnung.RowFilter = "suche ='" & T_Suchname.Text.Replace("'", "''") & "'"
        ' A count of zero means no stored row has this name: the field turns pale yellow and the
        ' save button is enabled. A match turns it red and disables saving, so a name cannot be
        ' stored twice.
        If DataView_Tab_Berechnung.Count = 0 Then
            T_Suchname.BackColor = Color.LemonChiffon
            BT_save2.Enabled = True
        Else
            T_Suchname.BackColor = Color.Red
            BT_save2.Enabled = False
        End If
    End Sub

    Private Sub T_Suchname_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles T_Suchname.KeyPress
        ' Chr(27) is the Escape key. It hides the name entry, its label and its save button, and
        ' re-enables the normal save button.
        If e.KeyChar = Chr(27) Then
            T_Suchname.Visible = False
            L_suchname.Visible = False
            BT_save2.Visible = False
            BT_save.Enabled = True
        End If
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click

    End Sub

    Private Sub LAden_Archivdaten()
    End Sub

    Private Sub B_Uebernehmen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Uebernehmen.Click
        ' The info panel is hidden before the save, so it stays hidden even if the save fails.
        info3.Visible = False
        Try
            ' If Update fails, the message is shown and the panel and buttons below are left
            ' as they are.
            DataAdapter_drp.Update(Dataset_DRP, "TAB_Berechnung")
        Catch ex As Exception
            MsgBox("Error  save data: " & ex.Message)
            Exit Sub
        End Try
        ' These buttons are changed only after Update succeeded, because the Catch exits the
        ' method first.
        druck_buttons(False)
        BT_Delete.Enabled = False
    End Sub

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
    End Sub

    ''' <summary>
    ''' Fills the display labels from the first row of DataView_Tab_Berechnung2. An empty view, a
    ''' missing column or a DBNull value that cannot be converted ends in the Catch with a generic
    ''' message. Labels filled before the error keep their new text.
    ''' </summary>
    Private Sub Laden_Daten_Anzeige()

        Dim B As Double
        Dim Gas As Boolean
        Try
            ' The gas flag decides below whether the relative-density label and value are shown.
            Gas = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Messstoff_gas")

            LI_0.Text = DataView_Tab_Berechnung2(0).Row.Item("DBE_MSCODE")   'Messstoff
            LI_1.Text = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Messstoff_TXT")   'Messstoff
            LI_2.Text = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Messstoff_Formel")

            B = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Temperatur")   'Temperatur
            ' Temperature and flow use Format with fixed patterns. Pressure, viscosity and density
            ' go through standard.signifikant with their Format_sig_ settings.
            LI_3.Text = Format(B, Format_Temp_gas) + " " + DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Temperatur_einheit")

            B = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Druck") 'Druck
            LI_4.Text = standard.signifikant(B, Format_sig_Druck) + " " + DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Druck_einheit") + " " + DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Druck_ÜD")

            B = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Viskosität") 'Viskosität
            LI_5.Text = standard.signifikant(B, Format_sig_Viskosität) + " " + DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Viskosität_einheit")

            B = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Dichte")    'Dichte
            LI_6.Text = standard.signifikant(B, Format_sig_Dichte) + " " + DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Dichte_einheit")
            ' Both controls are hidden for non-gas media, so a relative density left from an
            ' earlier gas row cannot stay visible.
            L_7.Visible = Gas
            LI_7.Visible = Gas
            If Gas Then
                B = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Dichte_IN") 'Dichte_Rel
                LI_7.Text = standard.signifikant(B, Format_sig_Dichte) + " " + DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Dichte_einheit")
            End If

            LI_8.Text = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Bezugsgrösse_TXT")  'DF
            B = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Qmax")   'Messbereich
            LI_9.Text = Format(B, Format_Qmax_gas) + " " + DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Qmax_einheit")

            B = DataView_Tab_Berechnung2(0).Row.Item("DRP_Berechnung_SKAW")   'qmax gekürzt
            ' LI_10 shows the range as SKAW, " - ", SKEW and the Qmax unit, for example "10 - 250"
            ' followed by that unit.
            LI_10.Text = Format(B, Format_Qmax_gas) & " - "
            B = DataView_Tab_Berechnung2(0).Row.Item("DRP_Berechnung_SKEW")   'qmax gekürzt
            LI_10.Text = LI_10.Text + Format(B, Format_Qmax_gas) + " " + DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Qmax_einheit")

            ' LI_11 is cleared on every load, so no text from an earlier row remains.
            LI_11.Text = ""

        Catch ex As Exception
            MsgBox("Error (20)  load display data")
        End Try
    End Sub

End Class
