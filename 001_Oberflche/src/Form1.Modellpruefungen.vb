Option Strict Off
Option Explicit On

Imports System.Drawing
Imports System.Windows.Forms
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Start"
    ''' <summary>
    ''' Filter is a RowFilter on the SCREEN table, e.g. "DPI=96". Without a matching row the
    ''' positions set at load stay.
    ''' </summary>
    Private Sub screen_Einstellen(ByVal Filter As String)
        DataView_Screen.RowFilter = Filter
        If DataView_Screen.Count > 0 Then
            Screen_Anpassen()
        End If
    End Sub

    ''' <summary>
    ''' Behaves as a click on the Fenberix button of the start screen.
    ''' </summary>
    Private Sub Fenberix_aktivieren()
        Button_drücken(15, "FENBERIX")
    End Sub

    ''' <summary>
    ''' Looks the model up in Modelle and stores its number. False when the name is not listed once.
    ''' </summary>
    Private Function Modell_Nr_suchen(ByVal Name As String) As Boolean
        Dataview_Modelle.RowFilter = "Modell='" & Name.Trim.Replace("'", "''") & "'"
        If Dataview_Modelle.Count = 1 Then
            DRP_Eingabe.Modell_Nr = Dataview_Modelle(0).Row("ID")
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' True when the model has selections for the phase in Ausw_gas or Ausw_fl.
    ''' </summary>
    Private Function Modell_für_Phase(ByVal Name As String, ByVal ist_gas As Boolean) As Boolean
        Dataview_Modelle.RowFilter = "Modell='" & Name.Trim.Replace("'", "''") & "'"
        If Dataview_Modelle.Count <> 1 Then Return False
        Return Auswahl_Modell_möglich(Dataview_Modelle(0).Row("ID"), ist_gas)
    End Function

    ''' <summary>
    ''' Offers the models that fit the current phase (Messstoff_Gas), fills Button_nr with the
    ''' picture of each start button and menu model, and clears a chosen model that does not fit
    ''' the phase. The buttons "?" and 10 always stay; Fenberix (15) only when its tables are loaded.
    ''' </summary>
    Private Sub Modelle_Auswählen()
        Dim i As Integer
        Dim Knopf As System.Windows.Forms.ToolBarButton

        For i = 0 To ToolBar2.Buttons.Count - 1
            Knopf = ToolBar2.Buttons(i)
            Button_nr(i) = Knopf.ImageIndex
            If Knopf.ToolTipText <> "" And Knopf.ToolTipText <> "?" And Knopf.ImageIndex <> 10 And Knopf.ImageIndex <> 15 Then
                Knopf.Enabled = Modell_für_Phase(Knopf.ToolTipText, DRP_Eingabe.Messstoff_Gas)
            End If
            If Knopf.ImageIndex = 15 Then Knopf.Enabled = Fenberix_incl
        Next
        For i = 0 To Model_Menu.MenuItems.Count - 1
            ' A menu model without its own start button keeps the picture of its slot.
            Button_nr(11 + i) = 11 + i
            For Each Knopf In ToolBar2.Buttons
                If Knopf.ToolTipText <> "" And Knopf.ToolTipText = Model_Menu.MenuItems(i).Text Then Button_nr(11 + i) = Knopf.ImageIndex
            Next
            Model_Menu.MenuItems(i).Enabled = Modell_für_Phase(Model_Menu.MenuItems(i).Text, DRP_Eingabe.Messstoff_Gas)
        Next

        ' In Canias mode the order's phase is read after this runs, so the model stays.
        If DRP_Eingabe.Modell <> "?" And DRP_Eingabe.Modell <> "" And DRP_Eingabe.Modell <> "FENBERIX" Then
            If Modell_Nr_suchen(DRP_Eingabe.Modell) Then
                If Not Auswahl_Modell_möglich(DRP_Eingabe.Modell_Nr, DRP_Eingabe.Messstoff_Gas) And Not Canias_Betrieb Then DRP_Eingabe.Modell = ""
            End If
        End If
    End Sub
#End Region

#Region "Modellprüfungen"
    ''' <summary>
    ''' Checks the reference temperature against the model's range (Modelle min_temp/max_temp).
    ''' Message 2 shows both limits.
    ''' </summary>
    Private Sub Modell_Temperatur_prüfung()
        If Modell_Nr_suchen(DRP_Eingabe.Modell) Then
            DRP_Eingabe.Modell_min_Temp = Dataview_Modelle(0).Row("min_temp")
            DRP_Eingabe.Modell_max_Temp = Dataview_Modelle(0).Row("max_temp")
            If DRP_Eingabe.Temperatur_Bezug < DRP_Eingabe.Modell_min_Temp Or DRP_Eingabe.Temperatur_Bezug > DRP_Eingabe.Modell_max_Temp Then
                Meldungen_Anzeigen(2, DRP_Eingabe.Modell_min_Temp, DRP_Eingabe.Modell_max_Temp)
                If DRP_Eingabe.Messstoff_Gas Then
                    Fehler_Textbox_markieren(IB_Temp_gas)
                Else
                    Fehler_Textbox_markieren(IB_Temp_fl)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' An absolute pressure of zero or below cannot be measured (message 4). The Fenberix callers
    ''' show no collected messages, so the message is shown here on that path.
    ''' </summary>
    Private Sub Modell_DrucK_prüfung1(ByVal gas_tab As Boolean)
        If DRP_Eingabe.Druck_Bezug <= 0 Then
            If Fenberix_Auswahl Then Meldungen_Löschen()
            Meldungen_Anzeigen(4, DRP_Eingabe.Druck_Bezug, 0)
            If gas_tab Then
                Fehler_Textbox_markieren(IB_Druck_gas)
            Else
                Fehler_Textbox_markieren(IB_Druck_fl)
            End If
            If Fenberix_Auswahl Then Meldungen_Fenster_aktiv()
        End If
    End Sub

    ''' <summary>
    ''' Checks the gauge pressure against the model's max_druck (message 3 with the limit).
    ''' </summary>
    Private Sub Modell_Druck_prüfung()
        If Modell_Nr_suchen(DRP_Eingabe.Modell) Then
            If Not IsDBNull(Dataview_Modelle(0).Row("max_druck")) Then
                DRP_Eingabe.Modell_max_druck = Dataview_Modelle(0).Row("max_druck")
                If DRP_Eingabe.Druck_Bezug - 1.013 > DRP_Eingabe.Modell_max_druck Then
                    Meldungen_Anzeigen(3, DRP_Eingabe.Modell_max_druck, 0)
                    If DRP_Eingabe.Messstoff_Gas Then
                        Fehler_Textbox_markieren(IB_Druck_gas)
                    Else
                        Fehler_Textbox_markieren(IB_Druck_fl)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Limit of the model for the phase from its rows in Ausw_gas or Ausw_fl: the largest
    ''' (groesster) or smallest value of the column over the model's float materials, 0 without rows.
    ''' </summary>
    Private Function Ausw_Grenze(ByVal Spalte As String, ByVal gas_tab As Boolean, ByVal groesster As Boolean) As Double
        Dim i As Integer
        Dim Wert As Double
        Dim Ausw As DataView
        Dim Grenze As Double = 0
        Dim erster As Boolean = True

        Modell_Nr_suchen(DRP_Eingabe.Modell)
        Auswahl_Modell_möglich(DRP_Eingabe.Modell_Nr, gas_tab)
        If gas_tab Then Ausw = Dataview_Ausw_gas Else Ausw = Dataview_Ausw_fl
        For i = 0 To Ausw.Count - 1
            If Not IsDBNull(Ausw(i).Row(Spalte)) Then
                Wert = Ausw(i).Row(Spalte)
                If erster Or (groesster And Wert > Grenze) Or (Not groesster And Wert < Grenze) Then Grenze = Wert
                erster = False
            End If
        Next
        Return Grenze
    End Function

    Private Function Modell_Viskosität_ok(ByVal gas_tab As Boolean) As Boolean
        Dim Grenze As Double = Ausw_Grenze("max_Viskositaet", gas_tab, True)
        If Grenze > 0 And DRP_Eingabe.Viskosität_bezug > Grenze Then
            Meldungen_Anzeigen(5, Grenze, 0)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Checks the reference viscosity against the model's largest max_Viskositaet (message 5).
    ''' </summary>
    Private Sub Modell_Viskosität_prüfung(ByVal gas_tab As Boolean)
        If Not Modell_Viskosität_ok(gas_tab) Then
            If gas_tab Then
                Fehler_Textbox_markieren(IB_Viskosität_gas)
            Else
                Fehler_Textbox_markieren(IB_Viskosität_fl)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The same check for an order; the message goes to the Canias error fields.
    ''' </summary>
    Private Sub SAP_Modell_Viskosität_prüfung(ByVal gas_tab As Boolean)
        Modell_Viskosität_ok(gas_tab)
    End Sub

    ''' <summary>
    ''' Checks the reference density against the model's range min_Dichte/max_Dichte (message 10).
    ''' </summary>
    Private Sub Modell_Dichte_prüfung(ByVal gas_tab As Boolean)
        Dim Dichte_min As Double = Ausw_Grenze("min_Dichte", gas_tab, False)
        Dim Dichte_max As Double = Ausw_Grenze("max_Dichte", gas_tab, True)
        If DRP_Eingabe.Dichte_bezug < Dichte_min Or (Dichte_max > 0 And DRP_Eingabe.Dichte_bezug > Dichte_max) Then
            Meldungen_Anzeigen(10, Dichte_min, Dichte_max)
            If gas_tab Then
                Fehler_Textbox_markieren(IB_Dichte_gas)
            Else
                Fehler_Textbox_markieren(IB_Dichte_fl)
            End If
        End If
    End Sub

    ''' <summary>
    ''' True when a flow was entered and converted; otherwise message 11 and the Qmax box is marked.
    ''' </summary>
    Private Function Modell_DF_Prüfung_1(ByVal gas_tab As Boolean) As Boolean
        If DRP_Eingabe.Qmax <= 0 Or DRP_Eingabe.Qmax_bezug <= 0 Then
            Meldungen_Anzeigen(11, 0, 0)
            If gas_tab Then
                Fehler_Textbox_markieren(IB_Qmax_gas)
            Else
                Fehler_Textbox_markieren(IB_Qmax_fl)
            End If
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Warns (message 14) when the flow unit is not released for the RAMC model code.
    ''' </summary>
    Private Sub Modell_DF_Prüfung_2(ByVal gas_tab As Boolean)
        If DRP_Eingabe.Modell = "RAMC" And DRP_Eingabe.Qmax_Einheit_Verwendung_MC = 0 Then
            Meldungen_Anzeigen(14, 0, 0)
        End If
    End Sub

    ''' <summary>
    ''' Value of a row of FENBERIX_Grenzwerte (columns Grenzwert, GAS, FL); 0 without the row.
    ''' </summary>
    Private Function Fenberix_Grenzwert(ByVal Name As String, ByVal ist_gas As Boolean) As Double
        Dataview_FENBERIX_Grenzwerte.RowFilter = "Grenzwert ='" & Name & "'"
        If Dataview_FENBERIX_Grenzwerte.Count > 0 Then
            If ist_gas Then Return Dataview_FENBERIX_Grenzwerte(0).Row("GAS")
            Return Dataview_FENBERIX_Grenzwerte(0).Row("FL")
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Takes the Fenberix viscosity limits and warns (Fenberix message 13) outside them. The
    ''' calculation still runs, so the message is shown at once.
    ''' </summary>
    Private Sub Modell_Fenberix_Viskositäts_prüfung()
        Dim Visk_min, Visk_max As Double
        Fenberix_Visk_min_G = Fenberix_Grenzwert("Visk_min", True)
        Fenberix_Visk_max_G = Fenberix_Grenzwert("Visk_max", True)
        Fenberix_Visk_min_FL = Fenberix_Grenzwert("Visk_min", False)
        Fenberix_Visk_max_FL = Fenberix_Grenzwert("Visk_max", False)
        Fenberix_Visk_prüfung_Fl = Fenberix_Grenzwert("Visk_pruefung", False)
        If DRP_Eingabe.Messstoff_Gas Then
            Visk_min = Fenberix_Visk_min_G : Visk_max = Fenberix_Visk_max_G
        Else
            Visk_min = Fenberix_Visk_min_FL : Visk_max = Fenberix_Visk_max_FL
        End If
        If DRP_Eingabe.Viskosität_bezug < Visk_min Or (Visk_max > 0 And DRP_Eingabe.Viskosität_bezug > Visk_max) Then
            Fenberix_fehler = True
            Meldungen_Löschen()
            Meldungen_Anzeigen(13, Visk_min, Visk_max)
            Meldungen_Fenster_aktiv()
        End If
    End Sub

    ''' <summary>
    ''' True when the reference density lies in the Fenberix range; otherwise Fenberix message 14.
    ''' </summary>
    Private Function Modell_Fenberix_Dichte_prüfung() As Boolean
        Dim Dichte_min, Dichte_max As Double
        Fenberix_Dichte_min_G = Fenberix_Grenzwert("Dichte_min", True)
        Fenberix_Dichte_max_G = Fenberix_Grenzwert("Dichte_max", True)
        Fenberix_Dichte_min_FL = Fenberix_Grenzwert("Dichte_min", False)
        Fenberix_Dichte_max_FL = Fenberix_Grenzwert("Dichte_max", False)
        If DRP_Eingabe.Messstoff_Gas Then
            Dichte_min = Fenberix_Dichte_min_G : Dichte_max = Fenberix_Dichte_max_G
        Else
            Dichte_min = Fenberix_Dichte_min_FL : Dichte_max = Fenberix_Dichte_max_FL
        End If
        If DRP_Eingabe.Dichte_bezug < Dichte_min Or (Dichte_max > 0 And DRP_Eingabe.Dichte_bezug > Dichte_max) Then
            Fenberix_fehler = True
            Meldungen_Löschen()
            Meldungen_Anzeigen(14, Dichte_min, Dichte_max)
            Meldungen_Fenster_aktiv()
            Return False
        End If
        Return True
    End Function
#End Region

#Region "Auswahl Messrohr und Schwebekörper"
    ''' <summary>
    ''' Fills the tube types of the model's combinations for the phase, presets the first one, the
    ''' limit switch and the float material "?", then opens the selection (TabAusgabe).
    ''' </summary>
    Private Sub Auswahl_modul_aktivieren()
        Dim i As Integer
        Dim Nr_MB As Integer
        Dim Nr_Typ As Integer
        Dim Typen As New System.Collections.Generic.List(Of Integer)

        Auswahl_R_SWK_aktiV = False
        ' Leaves the Ausw view filtered on the model for the "?" material.
        If Modell_Nr_suchen(DRP_Eingabe.Modell) Then Auswahl_Modell_möglich(DRP_Eingabe.Modell_Nr, DRP_Eingabe.Messstoff_Gas)

        If DRP_Eingabe.Messstoff_Gas Then Nr_MB = 1 Else Nr_MB = 2
        CB_Messrohrtyp.Items.Clear()
        For i = 0 To Dataview_Rohrkombi.Count - 1
            If Dataview_Rohrkombi(i).Row("Nr_MB_Messstoff") = Nr_MB Then
                Nr_Typ = Dataview_Rohrkombi(i).Row("Nr_Messr_Typ")
                If Not Typen.Contains(Nr_Typ) Then
                    Dataview_Messr_typ.RowFilter = "ID=" & Nr_Typ.ToString
                    If Dataview_Messr_typ.Count = 1 Then
                        Typen.Add(Nr_Typ)
                        CB_Messrohrtyp.Items.Add(Dataview_Messr_typ(0).Row("Messrohrtyp"))
                    End If
                End If
            End If
        Next
        If Typen.Count > 0 Then
            DRP_Eingabe.Auswahl_Rohr_nr = Typen(0)
            DRP_Eingabe.Auswahl_Rohr_TXT = CB_Messrohrtyp.Items(0)
            CB_Messrohrtyp.SelectedIndex = 0
        End If

        ' RAMC and RAKD are chosen without a tube type.
        DRP_Eingabe.Auswahl_Rohre_nicht_anzeigen = (DRP_Eingabe.Modell = "RAMC" Or DRP_Eingabe.Modell = "RAKD")
        CB_Messrohrtyp.Visible = Not DRP_Eingabe.Auswahl_Rohre_nicht_anzeigen
        LB_Messrohrtyp.Visible = Not DRP_Eingabe.Auswahl_Rohre_nicht_anzeigen

        CB_Grenzwert.Checked = DRP_Eingabe.Auswahl_Grenzwert
        Auswahl_grenzwert_detail()
        Auswahl_SWK()

        Auswahl_R_SWK_aktiV = True
        TabAusgabe.Visible = True
    End Sub

    ''' <summary>
    ''' The limit switch can be chosen only when a float of the tube type has one (Grenzwert_group).
    ''' </summary>
    Private Sub Auswahl_grenzwert_detail()
        Dim Filter As String = "Grenzwertschalter=true"
        If Not DRP_Eingabe.Auswahl_Rohre_nicht_anzeigen Then Filter = "Nr_Messr_Typ=" & DRP_Eingabe.Auswahl_Rohr_nr.ToString & " and " & Filter
        Dim Gruppe As New DataView(Dataset_DRP.Tables("Grenzwert_group"), Filter, "", DataViewRowState.CurrentRows)
        CB_Grenzwert.Enabled = Gruppe.Count > 0
        If Not CB_Grenzwert.Enabled Then
            DRP_Eingabe.Auswahl_Grenzwert = False
            CB_Grenzwert.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Lists "?" (any material) and the float materials of the tube type (and limit switch) that
    ''' the model allows for the phase, and sets the material back to "?".
    ''' </summary>
    Private Sub Auswahl_SWK()
        Dim i, k As Integer
        Dim Nr As Integer
        Dim erlaubt As Boolean
        Dim Ausw As DataView
        Dim Filter As String = ""
        Dim Name As String

        If Not DRP_Eingabe.Auswahl_Rohre_nicht_anzeigen Then Filter = "Nr_Messr_Typ=" & DRP_Eingabe.Auswahl_Rohr_nr.ToString
        If DRP_Eingabe.Auswahl_Grenzwert Then
            If Filter <> "" Then Filter = Filter & " and "
            Filter = Filter & "Grenzwertschalter=true"
        End If
        Dim Gruppe As New DataView(Dataset_DRP.Tables("Grenzwert_group"), Filter, "Nr_SWK_Werkst", DataViewRowState.CurrentRows)
        If DRP_Eingabe.Messstoff_Gas Then Ausw = Dataview_Ausw_gas Else Ausw = Dataview_Ausw_fl

        CB_Werkstoff.Items.Clear()
        CB_Werkstoff.Items.Add("?")
        For i = 0 To Gruppe.Count - 1
            Nr = Gruppe(i).Row("Nr_SWK_Werkst")
            erlaubt = False
            For k = 0 To Ausw.Count - 1
                If Ausw(k).Row("Nr_SWK_Werkstoff") = Nr Then erlaubt = True
            Next
            If erlaubt Then
                Dataview_Werkstoff.RowFilter = "ID=" & Nr.ToString
                If Dataview_Werkstoff.Count = 1 Then
                    Name = Werkstoff_bezeichnung_sprache()
                    If Not CB_Werkstoff.Items.Contains(Name) Then CB_Werkstoff.Items.Add(Name)
                End If
            End If
        Next
        DRP_Eingabe.Auswahl_SWK_Werkstoff_Text = "?"
        DRP_Eingabe.Auswahl_SWK_Werkstoff_Nr = 0
        CB_Werkstoff.SelectedIndex = 0
    End Sub
#End Region

#Region "Ergebnisse"
    ''' <summary>
    ''' Shows range, divisions, pressure loss and maximum pressure of the chosen device. The
    ''' maximum pressure is the tube's, lowered to the controller's when one is chosen.
    ''' </summary>
    Private Sub erzeuge_LB_Anzeige()
        Dim pmax As Double = DRP_Berechnung.Maximaldruck
        If DRP_Eingabe.Auswahl_Geräteausf_Mit_Regler And DRP_Eingabe.Auswahl_Opt_Regler_Max_druck > 0 And DRP_Eingabe.Auswahl_Opt_Regler_Max_druck < pmax Then
            pmax = DRP_Eingabe.Auswahl_Opt_Regler_Max_druck
        End If
        DRP_Eingabe.Anzeige_Maxdruck_eff = Format(pmax, Format_Druck_gas) & " bar"

        LB_Gerätedaten.Items.Clear()
        LB_Gerätedaten.Items.Add(Gerätedaten_Q & " " & Format(DRP_Berechnung.SKAW, Format_Qmax_gas) & " - " & Format(DRP_Berechnung.SKEW, Format_Qmax_gas) & " " & DRP_Eingabe.qmax_Einheit)
        LB_Gerätedaten.Items.Add(Gerätedaten_dQ & " " & Format(DRP_Berechnung.Teiler, Format_Qmax_gas & "0") & " " & DRP_Eingabe.qmax_Einheit)
        LB_Gerätedaten.Items.Add(Gerätedaten_dp & " " & DRP_Berechnung.Druckverlust.ToString & " mbar")
        LB_Gerätedaten.Items.Add(Gerätedaten_pmax & " " & DRP_Eingabe.Anzeige_Maxdruck_eff)
    End Sub

    ''' <summary>
    ''' Builds the data sheet texts of the current calculation, in the formats of the loader.
    ''' </summary>
    Private Sub DBE_ergänzen()
        DRP_Eingabe.DBE_Version = "Vers. 3.7" & "/" & DB_Version & "/" & DB_Version2 & "/" & DB_Version3 & "/" & DB_version5
        DRP_Eingabe.DBE_ModellCode = DRP_Eingabe.Modell_code
        DRP_Eingabe.DBE_ist_gas = DRP_Eingabe.Messstoff_Gas
        DRP_Eingabe.DBE_Messstoff_txt = DRP_Eingabe.Messstoff_TXT
        DRP_Eingabe.DBE_Temperatur = Format(DRP_Eingabe.Temperatur, Format_Temp_gas) & " " & DRP_Eingabe.Temperatur_Einheit
        DRP_Eingabe.DBE_DRuck = signifikant(DRP_Eingabe.Druck, Format_sig_Druck) & " " & DRP_Eingabe.Druck_Einheit & " " & DRP_Eingabe.Druck_ÜD
        DRP_Eingabe.DBE_Viskosität = signifikant(DRP_Eingabe.Viskosität, Format_sig_Viskosität) & " " & DRP_Eingabe.Viskosität_Einheit
        DRP_Eingabe.DBE_Dichte = signifikant(DRP_Eingabe.Dichte, Format_sig_Dichte) & " " & DRP_Eingabe.Dichte_Einheit
        If DRP_Eingabe.Messstoff_Gas Then
            DRP_Eingabe.DBE_Dichte_in = CStr(DRP_Eingabe.Dichte_IN)
            DRP_Eingabe.DBE_Dichte_rel = signifikant(DRP_Eingabe.Dichte_rel, Format_sig_Dichte) & " " & DRP_Eingabe.Dichte_Einheit
        End If
        DRP_Eingabe.DBE_SKAW = Format(DRP_Berechnung.SKAW, Format_Qmax_gas & "0") & " " & DRP_Eingabe.qmax_Einheit
        DRP_Eingabe.DBE_SKEW = Format(DRP_Berechnung.SKEW, Format_Qmax_gas) & " " & DRP_Eingabe.qmax_Einheit
        DRP_Eingabe.DBE_Teiler = Format(DRP_Berechnung.Teiler, Format_Qmax_gas & "0") & " " & DRP_Eingabe.qmax_Einheit
        DRP_Eingabe.DBE_Druckverlust = DRP_Berechnung.Druckverlust.ToString & " mbar"
        DRP_Eingabe.DBE_Maximaldruck = Format(DRP_Berechnung.Maximaldruck, Format_Druck_gas) & " bar"
    End Sub

    ''' <summary>
    ''' Takes the entries of the data sheet tab into the DBE_ fields.
    ''' </summary>
    Private Sub Druck_daten_eintragen()
        DRP_Eingabe.DBE_Bearbeiter = TB_DBL_Bearbeiter.Text
        DRP_Eingabe.DBE_Datenblatt = TB_DBL_Datenblatt.Text
        DRP_Eingabe.DBE_Pos = tb_DBL_Pos.Text
        DRP_Eingabe.DBE_Stück = TB_DBL_stück.Text
        DRP_Eingabe.DBE_Optionen = TB_DBL_Optionen.Text
        ' TB_DBL_Optionen.TextChanged shows the boxes; an entry the options no longer ask for goes.
        If InStr(TB_DBL_Optionen.Text, "/BG") = 0 Then TB_DBL_OPT_BG.Text = ""
        If InStr(TB_DBL_Optionen.Text, "/B0") = 0 And InStr(TB_DBL_Optionen.Text, "/B1") = 0 Then TB_DBL_opt_B0B1.Text = ""
        DRP_Eingabe.DBE_OPT_BG = TB_DBL_OPT_BG.Text
        DRP_Eingabe.DBE_OPT_B0B1 = TB_DBL_opt_B0B1.Text
        DRP_Eingabe.DBE_Z_Nummer = TB_DBL_Z_Nummer.Text
        DRP_Eingabe.DBE_Bemerkung = TB_DBL_Bemerkung.Text
        DRP_Eingabe.DBE_20mA = TB_DBL_20mA.Text
        DRP_Eingabe.DBE_20mA_Einheit = L_DBL_20mA_Einh.Text
    End Sub

    ''' <summary>
    ''' Writes the medium data of the Fenberix calculation into the info box.
    ''' </summary>
    Private Sub Fülle_info_Anzeige()
        INFO_L1.Text = DRP_Eingabe.Messstoff_TXT
        INFO_L2.Text = Format(DRP_Eingabe.Temperatur, Format_Temp_gas) & " " & DRP_Eingabe.Temperatur_Einheit
        INFO_L3.Text = signifikant(DRP_Eingabe.Druck, Format_sig_Druck) & " " & DRP_Eingabe.Druck_Einheit & " " & DRP_Eingabe.Druck_ÜD
        INFO_L4.Text = signifikant(DRP_Eingabe.Viskosität, Format_sig_Viskosität) & " " & DRP_Eingabe.Viskosität_Einheit
        INFO_L5.Text = signifikant(DRP_Eingabe.Dichte, Format_sig_Dichte).Trim & " " & DRP_Eingabe.Dichte_Einheit
    End Sub

    ''' <summary>
    ''' Accuracy of point j of meter nr, chosen as in Fülle_tabelle.
    ''' </summary>
    Private Function Fenberix_Genauigkeit_Wert(ByVal nr As Integer, ByVal j As Integer) As Double
        If DRP_Eingabe.RA_Umrechnung_Genauigkeit_Nr = 2 Then
            If DRP_Eingabe.Messstoff_Gas Then Return DRP_Fenberix(nr, j).Famg
            If DRP_Eingabe.Bezugs_nr = 3 Then Return DRP_Fenberix(nr, j).Famf
            Return DRP_Fenberix(nr, j).Favf
        End If
        If DRP_Eingabe.Messstoff_Gas Then Return DRP_Fenberix(nr, j).Fpmg
        If DRP_Eingabe.Bezugs_nr = 3 Then Return DRP_Fenberix(nr, j).Fpmf
        Return DRP_Fenberix(nr, j).Fpvf
    End Function

    ''' <summary>
    ''' Draws pressure loss (blue, left axis) and accuracy (red, right axis) over the flow for the
    ''' ten points of the chosen Fenberix meter into WinChartViewer1.Image.
    ''' </summary>
    Private Sub Chart_erstellen()
        Dim nr As Integer = Fenberix_Anzeige_nr(Fenberix_Auswahl_gerät)
        Dim Q(9), dp(9), F(9) As Double
        Dim Q_max, dp_max, F_max As Double
        Dim j As Integer
        Dim Breite As Integer = 630
        Dim Höhe As Integer = 300
        Dim links As Integer = 60, rechts As Integer = 570, oben As Integer = 35, unten As Integer = 250

        For j = 1 To 10
            Q(j - 1) = DRP_Eingabe.Qmax * DRP_Fenberix(nr, j).Proz / 100
            If DRP_Eingabe.Messstoff_Gas Then
                dp(j - 1) = DRP_Fenberix(nr, j).p2_gas / DRP_Eingabe.RA_Umrechnung_p2_Faktor
            Else
                dp(j - 1) = DRP_Fenberix(nr, j).P2_Fl / DRP_Eingabe.RA_Umrechnung_p2_Faktor
            End If
            F(j - 1) = Fenberix_Genauigkeit_Wert(nr, j)
            If Double.IsNaN(dp(j - 1)) Or Double.IsInfinity(dp(j - 1)) Then dp(j - 1) = 0
            If Q(j - 1) > Q_max Then Q_max = Q(j - 1)
            If dp(j - 1) > dp_max Then dp_max = dp(j - 1)
            If F(j - 1) > F_max Then F_max = F(j - 1)
        Next
        If Q_max <= 0 Then Q_max = 1
        If dp_max <= 0 Then dp_max = 1
        If F_max <= 0 Then F_max = 1

        Dim Bild As New Bitmap(Breite, Höhe)
        Dim g As Graphics = Graphics.FromImage(Bild)
        Dim Schrift As New Font("Arial", 8)
        Dim Gitter As New Pen(Color.LightGray)
        Dim Linie_dp As New Pen(Color.Blue, 2)
        Dim Linie_F As New Pen(Color.Red, 2)
        Dim x, y As Single

        g.Clear(Color.White)
        g.DrawString(DRP_Eingabe.RA_Anzeige_Modell_TEXT, New Font("Arial", 10, FontStyle.Bold), Brushes.Black, links, 5)
        For j = 0 To 5
            y = unten - CSng(j * (unten - oben) / 5)
            g.DrawLine(Gitter, links, y, rechts, y)
            g.DrawString(signifikant(dp_max * j / 5, 3), Schrift, Brushes.Blue, 2, y - 6)
            g.DrawString(signifikant(F_max * j / 5, 2), Schrift, Brushes.Red, rechts + 4, y - 6)
            x = links + CSng(j * (rechts - links) / 5)
            g.DrawLine(Gitter, x, oben, x, unten)
            g.DrawString(signifikant(Q_max * j / 5, 4), Schrift, Brushes.Black, x - 10, unten + 4)
        Next
        g.DrawRectangle(Pens.Black, links, oben, rechts - links, unten - oben)
        g.DrawString(UE_1.Text & " [" & DRP_Eingabe.qmax_Einheit & "]", Schrift, Brushes.Black, CSng((links + rechts) / 2 - 40), unten + 20)
        g.DrawString(UE_3.Text & " [" & DRP_Eingabe.RA_Umrechnung_p2_Einheit & "]", Schrift, Brushes.Blue, links, oben - 14)
        g.DrawString(UE_4.Text & " [% v.M.]", Schrift, Brushes.Red, rechts - 120, oben - 14)

        For j = 1 To 9
            g.DrawLine(Linie_dp, CSng(links + Q(j - 1) / Q_max * (rechts - links)), CSng(unten - dp(j - 1) / dp_max * (unten - oben)), CSng(links + Q(j) / Q_max * (rechts - links)), CSng(unten - dp(j) / dp_max * (unten - oben)))
            g.DrawLine(Linie_F, CSng(links + Q(j - 1) / Q_max * (rechts - links)), CSng(unten - F(j - 1) / F_max * (unten - oben)), CSng(links + Q(j) / Q_max * (rechts - links)), CSng(unten - F(j) / F_max * (unten - oben)))
        Next
        g.Dispose()

        If Not WinChartViewer1.Image Is Nothing Then WinChartViewer1.Image.Dispose()
        WinChartViewer1.Image = Bild
    End Sub

    ''' <summary>
    ''' Liquid record: the inlet density line of the data sheet is hidden.
    ''' </summary>
    Private Sub SchaltenBS1()
        L_7.Visible = False
        LI_7.Visible = False
    End Sub

    ''' <summary>
    ''' Gas record: the inlet density line of the data sheet is shown.
    ''' </summary>
    Private Sub SchaltenBS2()
        L_7.Visible = True
        LI_7.Visible = True
    End Sub
#End Region

End Class
