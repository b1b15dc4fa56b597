' Loads a saved calculation into the form and drives the save, load and delete workflow around it.
' Picking a name in CB_Laden filters DataView_Tab_Berechnung2 to that name, and Laden_Daten reads
' row 0 of the filtered view into the LI_ labels, the DRP_Eingabe fields and the datasheet text
' boxes. Load, save and delete set the shared Laden flag, call Anbinden_Tab_Berechnung, and then
' bind either CB_Laden or DataGrid1. Saving takes two clicks: BT_save shows the name box and locks
' the other buttons, and BT_save2 appends the row and unlocks them. The KeyPress handlers move
' focus with Enter through the datasheet fields, skipping any field that is hidden.
Imports System.Drawing.Printing
Imports IO = System.IO
Imports System.Data.SqlClient
Imports System.Data.ODBC
Imports DataSetsherlock
Imports SystemSherlock

Imports Microsoft.Win32
Imports System.Math
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
#Region "Werte laden"

    Private Sub Laden_Daten()
        ' Any failure, such as an empty view, a missing column or a DBNull that can't be cast,
        ' jumps to the single message at l0. Fields set before the failure keep their new values,
        ' and Druck_daten_eintragen is not reached.
        On Error GoTo l0
        DRP_Eingabe.Modell_ToolTippText = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Modell_ToolTippText")
        DRP_Eingabe.Modell_Image_index = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Modell_Image_index")
        Button_drücken(DRP_Eingabe.Modell_Image_index, DRP_Eingabe.Modell_ToolTippText)
        Dim Ausgabe As Boolean
        Ausgabe = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Messstoff_gas")
        If Ausgabe = True Then ' geht nur auf die Drucklabels die nur für Flüssigkeiten sichtbar sind
            SchaltenBS2()
            TabControl1.SelectedTab = TabPage1
        Else
            SchaltenBS1()
            TabControl1.SelectedTab = TabPage2
        End If
        ' Ausgabe stays the gas flag for the rest of the method and drives the medium text box,
        ' DBE_ist_gas and the visibility of the density-in row.
        Ausgabe = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Messstoff_gas")
        DRP_Eingabe.Medium_Hand = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Medium_Hand")
        DRP_Eingabe.Messstoff_TXT = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Messstoff_TXT")
        ' A hand-entered medium name goes only into the text box for the active medium kind; the
        ' other kind's box is left unchanged.
        If DRP_Eingabe.Medium_Hand = True Then
            If Ausgabe = True Then
                TXT_Medium_GAS.Text = DRP_Eingabe.Messstoff_TXT
            Else
                TXT_MEDIUM_FL.Text = DRP_Eingabe.Messstoff_TXT
            End If
        End If


        LI_0.Text = DataView_Tab_Berechnung2(0).Row.Item("DBE_MSCODE")
        DRP_Eingabe.DBE_ModellCode = DataView_Tab_Berechnung2(0).Row.Item("DBE_MSCODE")
        ' errechnen ob modell für gas gedacht ist
        DRP_Eingabe.DBE_ist_gas = Ausgabe
        LI_1.Text = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Messstoff_TXT")
        DRP_Eingabe.DBE_Messstoff_txt = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Messstoff_TXT")
        LI_2.Text = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Messstoff_Formel")
        DRP_Eingabe.Messstoff_Fomel = LI_2.Text

        Dim Einheit As Double
        Einheit = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Temperatur")
        ' Each label is built as formatted number, a space, then the unit from its own column, and
        ' DRP_Eingabe keeps both this display string (DBE_) and the raw number.
        LI_3.Text = Format(Einheit, Format_Temp_gas) & " "
        LI_3.Text = LI_3.Text + DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Temperatur_einheit")
        DRP_Eingabe.DBE_Temperatur = LI_3.Text
        DRP_Eingabe.Temperatur = Einheit

        Einheit = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Druck")
        LI_4.Text = signifikant(Einheit, Format_sig_Druck) & " "
        ' Pressure gets a third part, the ÜD column, so the label reads value, unit and ÜD text,
        ' each separated by a space.
        LI_4.Text = LI_4.Text + DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Druck_einheit") + " "
        LI_4.Text = LI_4.Text + DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Druck_ÜD")
        DRP_Eingabe.DBE_DRuck = LI_4.Text
        DRP_Eingabe.Druck = Einheit

        Einheit = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Viskosität")
        LI_5.Text = signifikant(Einheit, Format_sig_Viskosität) & " "
        LI_5.Text = LI_5.Text + DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Viskosität_einheit")
        DRP_Eingabe.DBE_Viskosität = LI_5.Text
        DRP_Eingabe.Viskosität = Einheit

        Einheit = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Dichte")
        LI_6.Text = signifikant(Einheit, Format_sig_Dichte) & " "
        LI_6.Text = LI_6.Text + DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Dichte_einheit")
        DRP_Eingabe.DBE_Dichte = LI_6.Text
        DRP_Eingabe.Dichte = Einheit

        ' For liquids the row is hidden and Dichte_IN, Dichte_rel and Bezug_ID are not assigned,
        ' so they keep whatever values DRP_Eingabe already held.
        L_7.Visible = Ausgabe
        LI_7.Visible = Ausgabe
        If Ausgabe = True Then
            Einheit = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Dichte_IN")
            LI_7.Text = signifikant(Einheit, Format_sig_Dichte) & " "
            LI_7.Text = LI_7.Text + DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Dichte_einheit")
            ' Unlike LI_7, DBE_Dichte_in holds only the number converted with CStr, with no unit.
            DRP_Eingabe.DBE_Dichte_in = CStr(Einheit)
            DRP_Eingabe.Dichte_IN = Einheit
            DRP_Eingabe.Dichte_rel = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Dichte_rel")
            DRP_Eingabe.Bezug_ID = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Bezug_iD")
        End If
        LI_8.Text = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Bezugsgrösse_TXT")
        DRP_Eingabe.Bezugsgrösse_TXT = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Bezugsgrösse_TXT")
        DRP_Eingabe.Bezugs_nr_ID = DataView_Tab_Berechnung2(0).Row.Item("drp_eingabe_Bezugs_nr_ID")
        Einheit = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Qmax")
        DRP_Eingabe.Qmax = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Qmax")
        LI_9.Text = Format(Einheit, Format_Qmax_gas) & " "
        LI_9.Text = LI_9.Text + DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Qmax_einheit")
        ' beim Drucken
        Einheit = DataView_Tab_Berechnung2(0).Row.Item("DRP_Berechnung_SKAW")
        ' The range label reads start, " - ", end and unit, using SKAW as start and SKEW as end
        ' with the Qmax format.
        LI_10.Text = Format(Einheit, Format_Qmax_gas) & " " & "- "
        Einheit = DataView_Tab_Berechnung2(0).Row.Item("DRP_Berechnung_SKEW")
        LI_10.Text = LI_10.Text + Format(Einheit, Format_Qmax_gas) & " "
        LI_10.Text = LI_10.Text + DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Qmax_einheit")
        LI_11.Text = ""

        ' beim erzeugen von db
        Einheit = DataView_Tab_Berechnung2(0).Row.Item("DRP_Berechnung_SKAW")
        ' Appending "0" to the format string asks for one more digit. If Format_Qmax_gas were
        ' "0.0", an SKAW of 2.5 would give "2.50" here, while SKEW below keeps "0.0" and gives
        ' "2.5".
        DRP_Eingabe.DBE_SKAW = Format(Einheit, Format_Qmax_gas & "0") & " "
        DRP_Eingabe.DBE_SKAW = DRP_Eingabe.DBE_SKAW + DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Qmax_einheit")
        Einheit = DataView_Tab_Berechnung2(0).Row.Item("DRP_Berechnung_SKEW")
        DRP_Eingabe.DBE_SKEW = Format(Einheit, Format_Qmax_gas) & " "
        DRP_Eingabe.DBE_SKEW = DRP_Eingabe.DBE_SKEW + DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Qmax_einheit")
        Einheit = DataView_Tab_Berechnung2(0).Row.Item("DRP_Berechnung_Teiler")
        DRP_Eingabe.DBE_Teiler = Format(Einheit, Format_Qmax_gas & "0") & " "
        DRP_Eingabe.DBE_Teiler = DRP_Eingabe.DBE_Teiler + DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Qmax_einheit")
        TB_DBL_Bearbeiter.Text = "" + DataView_Tab_Berechnung2(0).Row.Item("DBE_Bearbeiter")
        TB_DBL_Datenblatt.Text = "" + DataView_Tab_Berechnung2(0).Row.Item("DBE_Datenblatt")
        tb_DBL_Pos.Text = "" + DataView_Tab_Berechnung2(0).Row.Item("DBE_Pos")
        TB_DBL_stück.Text = "" + DataView_Tab_Berechnung2(0).Row.Item("DBE_Stück")
        TB_DBL_OPT_BG.Text = "" + DataView_Tab_Berechnung2(0).Row.Item("DBE_OPT_BG")

        TB_DBL_opt_B0B1.Text = "" + DataView_Tab_Berechnung2(0).Row.Item("DBE_OPT_B0B1")
        TB_DBL_Optionen.Text = "" + DataView_Tab_Berechnung2(0).Row.Item("DBE_Optionen")
        ' The option fields follow the codes typed into the options text. For example, "/BG/B1"
        ' shows both extra fields, and a text with neither code hides both and clears them. With
        ' empty options text, visibility stays as it was.
        If Len(TB_DBL_Optionen.Text) > 0 Then
            TB_DBL_OPT_BG.Visible = InStr(TB_DBL_Optionen.Text, "/BG") > 0
            L_DBL_OPT_BG.Visible = InStr(TB_DBL_Optionen.Text, "/BG") > 0
            If TB_DBL_OPT_BG.Visible = False Then TB_DBL_OPT_BG.Text = ""


            If InStr(TB_DBL_Optionen.Text, "/B0") > 0 Or InStr(TB_DBL_Optionen.Text, "/B1") > 0 Then
                TB_DBL_opt_B0B1.Visible = True
                L_DBL_opt_B0B1.Visible = True
            Else
                TB_DBL_opt_B0B1.Visible = False
                L_DBL_opt_B0B1.Visible = False
                TB_DBL_opt_B0B1.Text = ""
            End If
        End If
        TB_DBL_Z_Nummer.Text = "" + DataView_Tab_Berechnung2(0).Row.Item("DBE_Z_Nummer")
        TB_DBL_20mA.Text = "" + DataView_Tab_Berechnung2(0).Row.Item("DBE_20mA")
        TB_DBL_Bemerkung.Text = "" + DataView_Tab_Berechnung2(0).Row.Item("DBE_Bemerkung")
        L_DBL_20mA_Einh.Text = "" + DataView_Tab_Berechnung2(0).Row.Item("DBE_20mA_Einheit")
        Dim Sichtbar As Boolean
        Sichtbar = DataView_Tab_Berechnung2(0).Row.Item("DBE_20mA_visible")
        L_DBL_20mA_Einh.Visible = Sichtbar
        L_DBL_20mA.Visible = Sichtbar
        TB_DBL_20mA.Visible = Sichtbar
        DRP_Eingabe.DBE_Grenzwert = DataView_Tab_Berechnung2(0).Row.Item("DBE_Grenzwert")
        DRP_Eingabe.DBE_Grenzwert2 = DataView_Tab_Berechnung2(0).Row.Item("DBE_Grenzwert2")
        ' The tooltip shows the allowed range for the 20 mA value, taken from the two limit
        ' columns.
        ToolTip1.SetToolTip(TB_DBL_20mA, "range: " & DRP_Eingabe.DBE_Grenzwert.ToString + " - " + DRP_Eingabe.DBE_Grenzwert2.ToString)
        DRP_Eingabe.Temperatur_Einheit = DataView_Tab_Berechnung2(0).Row.Item("drp_eingabe_Temperatur_Einheit")
        DRP_Eingabe.Druck_Einheit = DataView_Tab_Berechnung2(0).Row.Item("drp_eingabe_Druck_Einheit")
        DRP_Eingabe.Druck_ÜD = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Druck_ÜD")
        DRP_Eingabe.Dichte_Einheit = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Dichte_Einheit")
        DRP_Eingabe.Viskosität_Einheit = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Viskosität_einheit")
        DRP_Eingabe.qmax_Einheit = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_qmax_einheit")
        DRP_Eingabe.Qmax = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Qmax")

        ' Runs only after every DRP_Eingabe field above has been set from the row.
        Druck_daten_eintragen()
        Exit Sub
l0:     MsgBox("Fehler beim Laden")
    End Sub

    Private Sub CB_Laden_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Laden.SelectedIndexChanged
        ' Single quotes are doubled so a name such as ab'c gives the filter Suche='ab''c'. The
        ' name is trimmed to match how it is compared.
        DataView_Tab_Berechnung2.RowFilter = "Suche='" & CB_Laden.Text.Trim.Replace("'", "''") & "'"
        ' Laden_Daten_Anzeige is called only when at least one row matches, so with zero matches
        ' nothing is loaded.
        If DataView_Tab_Berechnung2.Count >= 1 Then
            Laden_Daten_Anzeige()
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides the print, preview, marker, page and SAP buttons as one group.
    ''' </summary>
    Private Sub druck_buttons(ByVal ein As Boolean)
        BT_Druck.Visible = ein
        BT_Preview.Visible = ein
        B_Merker.Visible = ein
        BT_Seite.Visible = ein
        BT_SAP.Visible = ein
    End Sub
    ''' <summary>
    ''' Starts a save: Laden is set False, the name box is shown, and load, delete and save stay
    ''' disabled until BT_save2_Click re-enables them.
    ''' </summary>
    Private Sub BT_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_save.Click
        Laden = False
        T_Suchname.Visible = True
        L_suchname.Visible = True
        BT_save2.Visible = True
        BT_Load.Enabled = False
        BT_Delete.Enabled = False
        If T_Suchname.Visible = True Then
            Anbinden_Tab_Berechnung()
            T_Suchname.Text = ""
            T_Suchname.Focus()
            BT_save.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Laden and Lader_ok are set before binding, so handlers fired by the binding see load mode.
    ''' </summary>
    Private Sub BT_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Load.Click
        Laden = True
        Lader_ok = True
        Anbinden_Tab_Berechnung()
        ' DisplayMember before DataSource, as for CB_Bezug_gas_rel: under Mono the binding already
        ' selects the first name, and the filter needs its text.
        CB_Laden.DisplayMember = "Suche"
        CB_Laden.DataSource = DataView_Tab_Berechnung
        ' Setting SelectedIndex to 0 fires CB_Laden_SelectedIndexChanged, which filters the second
        ' view and loads the first name. With an empty table nothing is selected and BT_Load stays
        ' enabled.
        If DataView_Tab_Berechnung.Count > 0 Then
            info4.Visible = True
            ' If the selection throws, the message is shown and info4 is hidden again; BT_Load
            ' then stays enabled.
            Try
                CB_Laden.SelectedIndex = 0
                BT_Load.Enabled = False
            Catch
                MsgBox("no files ")
                info4.Visible = False
            End Try

        End If

    End Sub
    ''' <summary>
    ''' Shows the info3 panel and puts the whole TAB_Berechnung table of Dataset_DRP into DataGrid1.
    ''' </summary>
    Private Sub BT_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Delete.Click
        Laden = False
        info3.Visible = True
        Anbinden_Tab_Berechnung()
        DataGrid1.DataSource = Dataset_DRP.Tables("TAB_Berechnung")
    End Sub
    ''' <summary>
    ''' Laden is True for both Laden_Daten_komplett calls and the focus change between them. It is
    ''' reset to False only after DBE_ergänzen.
    ''' </summary>
    Private Sub B_ende_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ende.Click
        Laden = True
        info4.Visible = False
        Laden_Daten_komplett()
        ' Focus goes to the Qmax box of the active medium kind, gas or liquid.
        If DRP_Eingabe.Messstoff_Gas = True Then
            IB_Qmax_gas.Focus()
        Else
            IB_Qmax_fl.Focus()
        End If
        Laden_Daten_komplett()

        ' Teste ob DBE_Messstoff gefüllt sein muss
        DBE_ergänzen()

        Laden = False
        ' Re-enables loading, which BT_Load_Click disabled after a successful selection.
        BT_Load.Enabled = True
    End Sub
#End Region
#Region ""
    Private Sub info3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles info3.Enter

    End Sub
    Private Sub CB_Laden_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Laden.TextChanged
    End Sub
    Private Sub tb_DBL_Pos_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_DBL_Pos.TextChanged

    End Sub
    Private Sub TB_DBL_Datenblatt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_DBL_Datenblatt.TextChanged

    End Sub
    ''' <summary>
    ''' Clears the datasheet entry boxes; TB_DBL_Bearbeiter and the 20 mA unit label are left
    ''' unchanged.
    ''' </summary>
    Public Sub Lösche_Einträge_Drucken()
        TB_DBL_Datenblatt.Text = ""
        tb_DBL_Pos.Text = ""
        TB_DBL_stück.Text = ""
        TB_DBL_Optionen.Text = ""
        TB_DBL_OPT_BG.Text = ""
        TB_DBL_opt_B0B1.Text = ""
        TB_DBL_Z_Nummer.Text = ""
        TB_DBL_20mA.Text = ""
        TB_DBL_Bemerkung.Text = ""

    End Sub
    ''' <summary>
    ''' Empties every calibration field, including the search field and both MSCODE boxes.
    ''' </summary>
    Public Sub Lösche_Kalibrierhaus_felder()
        KH_Serial.Text = ""
        KH_ItemNr.Text = ""
        KH_HartTagNr.Text = ""
        KH_Bemerkung.Text = ""
        KH_TAGNr.Text = ""
        KH_kom.Text = ""
        KH_pos.Text = ""
        KH_uPos.Text = ""
        KH_Suchfeld.Text = ""
        KH_MSCODE1.Text = ""
        KH_MSCODE2.Text = ""
    End Sub
    ''' <summary>
    ''' The SAP button only delegates to XLM_Export_routine.
    ''' </summary>
    Private Sub BT_SAP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_SAP.Click
        XLM_Export_routine()
    End Sub
    ''' <summary>
    ''' The entered name goes to Zeile_anfügen as typed, even when empty. The rest undoes the
    ''' control changes made by BT_save_Click.
    ''' </summary>
    Private Sub BT_save2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_save2.Click
        Zeile_anfügen(T_Suchname.Text)

        T_Suchname.Visible = False
        L_suchname.Visible = False
        BT_save2.Visible = False
        BT_save.Enabled = True
        BT_Load.Enabled = True
        BT_Delete.Enabled = True
    End Sub
    ''' <summary>
    ''' Enter moves through Bearbeiter, Datenblatt, Pos, Stück, Optionen, the option fields,
    ''' Z_Nummer, 20mA or Bemerkung, and finally Preview. Each step happens only if its target is
    ''' visible.
    ''' </summary>
    Private Sub TB_DBL_Bearbeiter_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TB_DBL_Bearbeiter.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then If TB_DBL_Datenblatt.Visible = True Then TB_DBL_Datenblatt.Focus()
    End Sub
    Private Sub TB_DBL_Datenblatt_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TB_DBL_Datenblatt.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then If tb_DBL_Pos.Visible = True Then tb_DBL_Pos.Focus()
    End Sub
    Private Sub tb_DBL_Pos_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tb_DBL_Pos.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then If TB_DBL_stück.Visible = True Then TB_DBL_stück.Focus()
    End Sub
    ''' <summary>
    ''' When both option fields are visible, B0B1 takes focus first and BG then takes it over, so BG
    ''' wins; Enter in BG then leads to B0B1. Z_Nummer is reached directly only when neither option
    ''' field is visible.
    ''' </summary>
    Private Sub TB_DBL_Optionen_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TB_DBL_Optionen.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            If TB_DBL_opt_B0B1.Visible = True Then TB_DBL_opt_B0B1.Focus()
            If TB_DBL_OPT_BG.Visible = True Then
                TB_DBL_OPT_BG.Focus()
            Else
                If TB_DBL_Z_Nummer.Visible = True And TB_DBL_opt_B0B1.Visible = False Then TB_DBL_Z_Nummer.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' From BG, Enter goes to B0B1 when it is shown, otherwise straight to Z_Nummer.
    ''' </summary>
    Private Sub TB_DBL_OPT_BG_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TB_DBL_OPT_BG.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            If TB_DBL_opt_B0B1.Visible = True Then
                TB_DBL_opt_B0B1.Focus()
            Else
                If TB_DBL_Z_Nummer.Visible = True Then TB_DBL_Z_Nummer.Focus()
            End If
        End If
    End Sub
    Private Sub TB_DBL_stück_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TB_DBL_stück.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then If TB_DBL_Optionen.Visible = True Then TB_DBL_Optionen.Focus()
    End Sub
    Private Sub TB_DBL_Z_Nummer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_DBL_Z_Nummer.TextChanged

    End Sub
    ''' <summary>
    ''' The 20 mA box is skipped when hidden by DBE_20mA_visible, and focus then goes to the remark
    ''' box.
    ''' </summary>
    Private Sub TB_DBL_Z_Nummer_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TB_DBL_Z_Nummer.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            If TB_DBL_20mA.Visible = True Then
                TB_DBL_20mA.Focus()
            Else
                If TB_DBL_Bemerkung.Visible = True Then TB_DBL_Bemerkung.Focus()
            End If
        End If

    End Sub
    Private Sub TB_DBL_Bemerkung_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TB_DBL_Bemerkung.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then If BT_Preview.Visible = True Then BT_Preview.Focus()
    End Sub
    Private Sub TB_DBL_opt_B0B1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TB_DBL_opt_B0B1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then If TB_DBL_Z_Nummer.Visible = True Then TB_DBL_Z_Nummer.Focus()
    End Sub

#End Region

    Private Sub L1_RE10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L1_RE10.Click

    End Sub

    Private Sub T_Zustand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Zustand.Click

    End Sub

    Private Sub Tab_RM3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tab_RM3.Click

    End Sub

    Private Sub WinChartViewer1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WinChartViewer1.Click

    End Sub

    ''' <summary>
    ''' Pos and remark are copied from the datasheet only into empty calibration fields, so values
    ''' already typed there are kept. The panel is then shown and KH_kom takes focus.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        If KH_pos.Text = "" Then KH_pos.Text = tb_DBL_Pos.Text
        If KH_Bemerkung.Text = "" Then KH_Bemerkung.Text = TB_DBL_Bemerkung.Text
        k_haus.Visible = True
        KH_kom.Focus()
    End Sub
End Class
