' Sets up the gas and liquid input tabs of Form1. It loads default units and values from a
' defaults table, switches between gas and liquid mode when the tab changes, writes stored input
' values back into the textboxes with per-unit formats, and switches the display language. The tab
' handler and the language switch both call Grundeinstellung_Einheiten and then
' drp_eingabe_nach_form, so the defaults row fills DRP_Eingabe before the textboxes are rewritten
' from it. DRP_Eingabe is the shared state, and its Messstoff_Gas flag picks the gas or liquid
' controls and the defaults row everywhere. Start_ok acts as a guard: the tab handler does nothing
' while it is True.
Imports System.Data
Imports System.Data.OleDb
Imports office = Microsoft.Office.Core
Imports Microsoft.Win32
Imports System.Drawing.Printing
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
#Region " Vom Windows Form Designer generierter Code "

#End Region
    ''' <summary>
    ''' Loads unit list indexes, and with mit_werten also pressure, temperature and Qmax, from one
    ''' row of the defaults table. Rows 5 and 6 are gas and liquid for Fenberix_Auswahl; rows 1 and
    ''' 2 are gas and liquid otherwise. The matching row must exist, or the (0) index throws. Every
    ''' E_ value must be a valid index of its list.
    ''' </summary>
    Private Sub Grundeinstellung_Einheiten(ByVal mit_werten As Boolean)

        ' Start_ok stays True through the unit setup except around each Bezug assignment, and it
        ' is set to False at the end.
        Start_ok = True

        If Fenberix_Auswahl Then
            If DRP_Eingabe.Messstoff_Gas Then
                Dataview_Tab_Vorgabewerte.RowFilter = ""
                Dataview_Tab_Vorgabewerte.RowFilter = "Nr=5"
                If Dataview_Tab_Vorgabewerte(0).Row("Bezeichnung") = "" Then
                End If
                CB_Temp_gas.SelectedIndex = Dataview_Tab_Vorgabewerte(0).Row("E_temp")
                CB_Viskosität_gas.SelectedIndex = Dataview_Tab_Vorgabewerte(0).Row("E_visk")
                CB_Dichte_gas.SelectedIndex = Dataview_Tab_Vorgabewerte(0).Row("E_dichte")
                CB_druck_gas.SelectedIndex = Dataview_Tab_Vorgabewerte(0).Row("E_druck")
                CB_Ueberdruck_gas.SelectedIndex = Dataview_Tab_Vorgabewerte(0).Row("E_ueber")
                ' Start_ok is False only while the Bezug list changes, so code that acts on False
                ' sees this change and none of the other list changes.
                Start_ok = False
                CB_Bezug_gas.SelectedIndex = Dataview_Tab_Vorgabewerte(0).Row("E_Bezug")
                Start_ok = True
                LB_Dichte_gas_IN_EINH.Text = CB_Dichte_gas.Text
                LB_Dichte_gas_rel_EINH.Text = CB_Dichte_gas.Text

                ' Messstoff_Gas is already True in this branch, so mit_werten alone decides
                ' whether the row's pressure, temperature and Qmax overwrite DRP_Eingabe.
                ' Temperature goes only into DRP_Eingabe, and drp_eingabe_nach_form shows it
                ' later.
                If DRP_Eingabe.Messstoff_Gas And mit_werten = True Then
                    DRP_Eingabe.Druck = Dataview_Tab_Vorgabewerte(0).Row("W_druck")
                    IB_Druck_gas.Text = DRP_Eingabe.Druck.ToString
                    DRP_Eingabe.Temperatur = Dataview_Tab_Vorgabewerte(0).Row("W_temp")
                    DRP_Eingabe.Qmax = Dataview_Tab_Vorgabewerte(0).Row("W_Qmax")
                    IB_Qmax_gas.Text = DRP_Eingabe.Qmax
                End If
            End If

            ' This is a separate If rather than an Else, but nothing above changes Messstoff_Gas,
            ' so exactly one of the two blocks runs.
            If DRP_Eingabe.Messstoff_Gas = False Then
                Dataview_Tab_Vorgabewerte.RowFilter = "Nr=6"
                CB_Temp_fl.SelectedIndex = Dataview_Tab_Vorgabewerte(0).Row("E_Temp")
                CB_Viskosität_fl.SelectedIndex = Dataview_Tab_Vorgabewerte(0).Row("E_Visk")
                CB_Dichte_fl.SelectedIndex = Dataview_Tab_Vorgabewerte(0).Row("E_dichte")
                CB_druck_fl.SelectedIndex = Dataview_Tab_Vorgabewerte(0).Row("E_druck")
                CB_Ueberdruck_fl.SelectedIndex = Dataview_Tab_Vorgabewerte(0).Row("E_Ueber")
                Start_ok = False

                CB_Bezug_fl.SelectedIndex = Dataview_Tab_Vorgabewerte(0).Row("E_Bezug")
                Start_ok = True
                If DRP_Eingabe.Messstoff_Gas = False And mit_werten = True Then

                    DRP_Eingabe.Druck = Dataview_Tab_Vorgabewerte(0).Row("W_druck")
                    IB_Druck_fl.Text = DRP_Eingabe.Druck.ToString
                    DRP_Eingabe.Temperatur = Dataview_Tab_Vorgabewerte(0).Row("W_temp")
                    DRP_Eingabe.Qmax = Dataview_Tab_Vorgabewerte(0).Row("W_Qmax")
                    IB_Qmax_fl.Text = DRP_Eingabe.Qmax
                End If
            End If
        Else

            If DRP_Eingabe.Messstoff_Gas Then
                Dataview_Tab_Vorgabewerte.RowFilter = "Nr=1"
                CB_Temp_gas.SelectedIndex = Dataview_Tab_Vorgabewerte(0).Row("E_temp")
                CB_Viskosität_gas.SelectedIndex = Dataview_Tab_Vorgabewerte(0).Row("E_visk")
                CB_Dichte_gas.SelectedIndex = Dataview_Tab_Vorgabewerte(0).Row("E_dichte")
                CB_druck_gas.SelectedIndex = Dataview_Tab_Vorgabewerte(0).Row("E_druck")
                CB_Ueberdruck_gas.SelectedIndex = Dataview_Tab_Vorgabewerte(0).Row("E_ueber")
                Start_ok = False
                ' Only this branch tolerates a bad E_Bezug value: an out-of-range index or a value
                ' that cannot convert falls back to the first entry instead of throwing.
                Try
                    CB_Bezug_gas.SelectedIndex = Dataview_Tab_Vorgabewerte(0).Row("E_Bezug")
                Catch
                    CB_Bezug_gas.SelectedIndex = 0
                End Try

                Start_ok = True
                LB_Dichte_gas_IN_EINH.Text = CB_Dichte_gas.Text
                LB_Dichte_gas_rel_EINH.Text = CB_Dichte_gas.Text
                If DRP_Eingabe.Messstoff_Gas And mit_werten = True Then
                    DRP_Eingabe.Druck = Dataview_Tab_Vorgabewerte(0).Row("W_druck")
                    IB_Druck_gas.Text = DRP_Eingabe.Druck.ToString
                    DRP_Eingabe.Temperatur = Dataview_Tab_Vorgabewerte(0).Row("W_temp")
                    DRP_Eingabe.Qmax = Dataview_Tab_Vorgabewerte(0).Row("W_Qmax")
                    IB_Qmax_gas.Text = DRP_Eingabe.Qmax
                End If

                ' The medium list is reset to its first entry, and focus passes through the medium
                ' box before ending on the temperature box.
                CB_Medium_gas.SelectedIndex = 0
                CB_Medium_gas.Focus()
                IB_Temp_gas.Focus()


            End If

            If DRP_Eingabe.Messstoff_Gas = False Then
                Dataview_Tab_Vorgabewerte.RowFilter = "Nr=2"
                CB_Temp_fl.SelectedIndex = Dataview_Tab_Vorgabewerte(0).Row("E_Temp")
                CB_Viskosität_fl.SelectedIndex = Dataview_Tab_Vorgabewerte(0).Row("E_Visk")
                CB_Dichte_fl.SelectedIndex = Dataview_Tab_Vorgabewerte(0).Row("E_dichte")
                CB_druck_fl.SelectedIndex = Dataview_Tab_Vorgabewerte(0).Row("E_druck")
                CB_Ueberdruck_fl.SelectedIndex = Dataview_Tab_Vorgabewerte(0).Row("E_Ueber")
                Start_ok = False
                CB_Bezug_fl.SelectedIndex = Dataview_Tab_Vorgabewerte(0).Row("E_Bezug")
                Start_ok = True
                If DRP_Eingabe.Messstoff_Gas = False And mit_werten = True Then

                    DRP_Eingabe.Druck = Dataview_Tab_Vorgabewerte(0).Row("W_druck")
                    IB_Druck_fl.Text = DRP_Eingabe.Druck.ToString
                    DRP_Eingabe.Temperatur = Dataview_Tab_Vorgabewerte(0).Row("W_temp")
                    DRP_Eingabe.Qmax = Dataview_Tab_Vorgabewerte(0).Row("W_Qmax")
                    IB_Qmax_fl.Text = DRP_Eingabe.Qmax
                End If
                ' The same reset applies on the liquid side, and focus ends on the liquid
                ' temperature box.
                CB_Medium_fl.SelectedIndex = 0
                CB_Medium_fl.Focus()
                IB_Temp_fl.Focus()

            End If
        End If
        ' Start_ok is False on return, whatever it was on entry, so the tab handler is armed
        ' again.
        Start_ok = False


    End Sub
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged

        ' Returns at once when Canias_Betrieb is True, so tab changes then leave the form state
        ' untouched.
        If Canias_Betrieb = True Then
            Exit Sub
        End If

        ' The handler runs only when Start_ok is False, so tab changes that happen while code has
        ' set Start_ok True are ignored.
        If Start_ok = False Then
            If Lader_ok = False Then
                TabAusgabe.Visible = False 'Testausgabe
            End If

            ' Manual medium entry is cleared on every handled tab change, before either tab's
            ' setup runs.
            DRP_Eingabe.Medium_Hand = False
            If Me.TabControl1.SelectedTab Is Me.TabPage2 Then
                DRP_Eingabe.Messstoff_Gas = False
                ' While Start_ok is True, the defaults row fills the liquid units, pressure,
                ' temperature and Qmax, and drp_eingabe_nach_form writes them into the liquid
                ' boxes.
                Start_ok = True
                Grundeinstellung_Einheiten(True)
                drp_eingabe_nach_form(DRP_Eingabe.Messstoff_Gas)
                Start_ok = False

                Modelle_Auswählen()
                If DRP_Eingabe.Modell = "" Then
                    Bild_fl.Image = ImageList1.Images(9)
                    PictureBox1.Visible = False
                End If


                ' Messstoff_TXT and TXT_MEDIUM_FL are set from the current entry and then set
                ' again after the list jumps to index 0, so the first medium in the list is what
                ' remains.
                DRP_Eingabe.Messstoff_TXT = CB_Medium_fl.Text.Trim
                TXT_MEDIUM_FL.Text = CB_Medium_fl.Text
                CB_Medium_fl.SelectedIndex = 0
                DRP_Eingabe.Messstoff_TXT = CB_Medium_fl.Text
                TXT_MEDIUM_FL.Text = CB_Medium_fl.Text
                ' Only a medium that Medium_vorhanden accepts puts its preset temperature and
                ' pressure from DRP_Eingabe into the boxes. The temperature check and the
                ' reference list follow; otherwise the defaults row values stay.
                If Medium_vorhanden(DRP_Eingabe.Messstoff_TXT) Then
                    DRP_Eingabe.Medium_Hand = False
                    IB_Temp_fl.Text = DRP_Eingabe.Messstoff_Vorgabe_Temp.ToString
                    IB_Druck_fl.Text = DRP_Eingabe.Messstoff_Vorgabe_Druck.ToString
                    Werte_prüfen_temp(DRP_Eingabe.Messstoff_Gas)

                    Medium_db_Abgleich()
                    Auswahlliste_anbinden_bezug()

                End If

                ' Viscosity and density are disabled, and the temperature text is selected so that
                ' typing replaces it.
                IB_Viskosität_fl.Enabled = False
                IB_Dichte_fl.Enabled = False
                IB_Temp_fl.Focus()
                IB_Temp_fl.SelectAll()

            End If


            If Me.TabControl1.SelectedTab Is Me.TabPage1 Then
                ' On the gas tab, the Dichte_IN controls and T_Zustand are made visible, which
                ' only this branch does.
                DRP_Eingabe.Messstoff_Gas = True
                Start_ok = True
                LB_Dichte_gas_IN.Visible = True 'Dichte_IN_EINH
                IB_Dichte_IN_gas.Visible = True 'Dichte_IN_EINH
                LB_Dichte_gas_IN_EINH.Visible = True
                T_Zustand.Visible = True
                ' Nothing loads defaults before this fill, so the boxes show DRP_Eingabe as it
                ' stands; defaults load only inside the Medium_vorhanden branch below.
                drp_eingabe_nach_form(DRP_Eingabe.Messstoff_Gas)

                Start_ok = False
                Modelle_Auswählen()
                If DRP_Eingabe.Modell = "" Then
                    Bild_gas.Image = ImageList1.Images(9)
                    ' Only the gas tab replaces an empty Modell with "?", so a later empty-string
                    ' test no longer matches on the gas side.
                    DRP_Eingabe.Modell = "?"
                    PictureBox1.Visible = False
                End If
                DRP_Eingabe.Messstoff_TXT = CB_Medium_gas.Text.Trim
                TXT_Medium_GAS.Text = CB_Medium_gas.Text.Trim
                CB_Medium_gas.SelectedIndex = 0
                ' Messstoff_TXT ends as the first entry's untrimmed text, while TXT_Medium_GAS
                ' keeps the trimmed text from before the reset.
                DRP_Eingabe.Messstoff_TXT = CB_Medium_gas.Text


                If Medium_vorhanden(DRP_Eingabe.Messstoff_TXT) Then
                    ' Runs before the medium presets, as on the liquid tab, so the default row
                    ' gives Qmax and the units and the medium's pressure and temperature stay. It
                    ' also leaves Start_ok False.
                    Grundeinstellung_Einheiten(True) '(Dataview)
                    DRP_Eingabe.Medium_Hand = False
                    IB_Temp_gas.Text = DRP_Eingabe.Messstoff_Vorgabe_Temp.ToString
                    IB_Druck_gas.Text = DRP_Eingabe.Messstoff_Vorgabe_Druck.ToString
                    Werte_prüfen_temp(DRP_Eingabe.Messstoff_Gas)
                    Medium_db_Abgleich()
                    Auswahlliste_anbinden_bezug()
                End If
                ' All four gas viscosity and density inputs are disabled, and the cursor is placed
                ' in the pressure box with its text selected.
                IB_Viskosität_gas.Enabled = False
                IB_Dichte_gas.Enabled = False
                IB_Dichte_IN_gas.Enabled = False
                IB_Dichte_rel_gas.Enabled = False

                IB_Druck_gas.Focus()
                IB_Druck_gas.SelectAll()


            End If

            ' This goes by the flag, not the tab, so if neither page matched, the previous mode is
            ' kept and its manual-entry setup runs.
            If DRP_Eingabe.Messstoff_Gas Then
                Hand_gas()

            Else
                Hand_fl()
            End If

            ' Refills the active mode's boxes after the tab-specific changes, then checks the
            ' values.
            drp_eingabe_nach_form(DRP_Eingabe.Messstoff_Gas)
            werte_prüfen(DRP_Eingabe.Messstoff_Gas)

        End If
    End Sub

    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub IB_Druck_gas_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles IB_Druck_gas.TextChanged
        ' Any error raised while the box is released jumps to L0.
        On Error GoTo L0
        Fehler_Textbox_freigeben(IB_Druck_gas)
        Exit Sub
L0:
        ' The Integer 1 becomes the text "1", and assigning Text raises this handler again with
        ' that value.
        IB_Druck_gas.Text = 1

    End Sub

    Private Sub PictureBox1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ua As Bitmap

    End Sub
    Private Sub IB_Viskosität_gas_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles IB_Viskosität_gas.TextChanged
        On Error GoTo L0
        Fehler_Textbox_freigeben(IB_Viskosität_gas)
        ' An empty box leaves DRP_Eingabe.Viskosität unchanged instead of being parsed.
        If IB_Viskosität_gas.Text = "" Then
            Exit Sub
        Else
            ' Double.Parse follows the current culture, so under a German culture "1,5" gives 1.5.
            ' Text that cannot be parsed, such as "abc", jumps to L0.
            DRP_Eingabe.Viskosität = Double.Parse(IB_Viskosität_gas.Text)

        End If
        Exit Sub
L0:
        ' After a parse failure the box becomes "1", the handler runs again, and Viskosität ends
        ' as 1.
        IB_Viskosität_gas.Text = 1

    End Sub

    ''' <summary>
    ''' Looks up a display format for each current unit and writes DRP_Eingabe's values into the gas
    ''' or liquid textboxes.
    ''' </summary>
    Private Sub drp_eingabe_nach_form(ByVal gas As Boolean)
        ' Single quotes are doubled so a unit name that contains one stays a valid RowFilter
        ' literal. A lookup is used only when exactly one row matches; with zero or several rows,
        ' the format from the last successful lookup stays.
        Dataview_Temp_such.RowFilter = "Bezeichnung='" & Replace(DRP_Eingabe.Temperatur_Einheit, "'", "''") & "'"
        If Dataview_Temp_such.Count = 1 Then
            ' Temperature and Qmax each use one format for both gas and liquid.
            Format_Temp_gas = Dataview_Temp_such(0).Row("Anz_format")
            Format_Temp_fl = Dataview_Temp_such(0).Row("Anz_format")
        End If

        Dataview_DF_temp.RowFilter = "Bezeichnung='" & Replace(DRP_Eingabe.qmax_Einheit, "'", "''") & "'"
        If Dataview_DF_temp.Count = 1 Then
            Format_Qmax_gas = Dataview_DF_temp(0).Row("Anz_format")
            Format_Qmax_fl = Dataview_DF_temp(0).Row("Anz_format")

        End If
        Dataview_druck_Temp.RowFilter = "Bezeichnung='" & Replace(DRP_Eingabe.Druck_Einheit, "'", "''") & "'"
        If Dataview_druck_Temp.Count = 1 Then
            ' Pressure, density and viscosity store a precision and a maximum digit count, but
            ' only the precision is passed to the textboxes below.
            Format_sig_Druck = Dataview_druck_Temp(0).Row("Anz_genauigkeit")
            Format_Max_Stellenzahl_Druck = Dataview_druck_Temp(0).Row("Max_Stellenzahl")
        End If

        Dataview_Dichte_Temp.RowFilter = "Bezeichnung='" & Replace(DRP_Eingabe.Dichte_Einheit, "'", "''") & "'"
        If Dataview_Dichte_Temp.Count = 1 Then
            Format_sig_Dichte = Dataview_Dichte_Temp(0).Row("Anz_genauigkeit")
            Format_Max_Stellenzahl_Dichte = Dataview_Dichte_Temp(0).Row("Max_Stellenzahl")
        End If

        Dataview_Viskosität_temp.RowFilter = "Bezeichnung='" & Replace(DRP_Eingabe.Viskosität_Einheit, "'", "''") & "'"
        If Dataview_Viskosität_temp.Count = 1 Then
            Format_sig_Viskosität = Dataview_Viskosität_temp(0).Row("Anz_genauigkeit")
            Format_Max_Stellenzahl_Viskosität = Dataview_Viskosität_temp(0).Row("Max_Stellenzahl")
        End If

        ' Gas fills seven boxes, with inside and relative density using the density precision;
        ' liquid fills five boxes with a single density.
        If gas = True Then
            Fülle_textbox(IB_Temp_gas, DRP_Eingabe.Temperatur, Format_Temp_gas)
            Fülle_textbox_sig(IB_Druck_gas, DRP_Eingabe.Druck, Format_sig_Druck)
            Fülle_textbox_sig(IB_Viskosität_gas, DRP_Eingabe.Viskosität, Format_sig_Viskosität)
            Fülle_textbox_sig(IB_Dichte_gas, DRP_Eingabe.Dichte, Format_sig_Dichte)
            Fülle_textbox_sig(IB_Dichte_IN_gas, DRP_Eingabe.Dichte_IN, Format_sig_Dichte)
            Fülle_textbox_sig(IB_Dichte_rel_gas, DRP_Eingabe.Dichte_rel, Format_sig_Dichte)
            Fülle_textbox(IB_Qmax_gas, DRP_Eingabe.Qmax, Format_Qmax_gas)



        Else
            Fülle_textbox(IB_Temp_fl, DRP_Eingabe.Temperatur, Format_Temp_fl)
            Fülle_textbox_sig(IB_Druck_fl, DRP_Eingabe.Druck, Format_sig_Druck)
            Fülle_textbox_sig(IB_Viskosität_fl, DRP_Eingabe.Viskosität, Format_sig_Viskosität)
            Fülle_textbox_sig(IB_Dichte_fl, DRP_Eingabe.Dichte, Format_sig_Dichte)
            Fülle_textbox(IB_Qmax_fl, DRP_Eingabe.Qmax, Format_Qmax_fl)

        End If
    End Sub
    ''' <summary>
    ''' Switches the display language to nr and rebuilds the units, lists, model picture and medium
    ''' data for the active mode.
    ''' </summary>
    Public Sub Sprache_wechseln(ByVal nr As Integer)
        Sprache = nr
        ' SaveSetting stores the number in the per-user registry area that Visual Basic uses for
        ' application settings, so the choice outlasts the session.
        SaveSetting("WELBETOR", "DUREP_V", "Sprache", nr.ToString)

        ' The IDS filter selects this language's rows in Dataview_Sprache.
        Dataview_Sprache.RowFilter = "IDS=" & nr.ToString
        ' Passing True also reloads the default pressure, temperature and Qmax, which replaces
        ' values already entered.
        Grundeinstellung_Einheiten(True)

        drp_eingabe_nach_form(DRP_Eingabe.Messstoff_Gas)
        Sprache_aktualisieren()
        Auswahllisten_Aktualisieren()
        Modelle_Auswählen()
        ' When no model is found, the active mode's picture is set to image 9 of ImageList1 and
        ' PictureBox1 is hidden.
        If DRP_Eingabe.Modell = "" Then
            If DRP_Eingabe.Messstoff_Gas Then
                Bild_gas.Image = ImageList1.Images(9)
            Else
                Bild_fl.Image = ImageList1.Images(9)
            End If
            PictureBox1.Visible = False
        End If
        If DRP_Eingabe.Messstoff_Gas Then
            DRP_Eingabe.Messstoff_TXT = CB_Medium_gas.Text.Trim
            TXT_Medium_GAS.Text = DRP_Eingabe.Messstoff_TXT
        Else
            DRP_Eingabe.Messstoff_TXT = CB_Medium_fl.Text.Trim
            TXT_MEDIUM_FL.Text = DRP_Eingabe.Messstoff_TXT

        End If
        ' Medium data is looked up with the trimmed name, the reference temperature and the mode.
        ' The second drp_eingabe_nach_form then shows whatever this lookup changed in DRP_Eingabe.
        suche_Medium_Kenndaten(DRP_Eingabe.Messstoff_TXT.Trim, DRP_Eingabe.Temperatur_Bezug, DRP_Eingabe.Messstoff_Gas)

        drp_eingabe_nach_form(DRP_Eingabe.Messstoff_Gas)

    End Sub

End Class
