' Runs the fluid input check, the calculation and the model and medium selection handlers of the
' main form, all through the shared DRP_Eingabe record, the DataViews over Dataset_DRP and
' form-level flags such as Lader_ok and Fenberix_Auswahl. prüfbutton_fl_Click validates the inputs
' and then either runs the Fenberix path or resets the output tabs, marks every tube combination
' in Dataview_Rohrkombi with ERR_ru and opens the selection module. BT_Berechnen_Click then reads
' that Dataview_Rohrkombi, calculates each combination and keeps only rows whose ERR_ru is false.
' It ranks the Anzeige table into the Reihe column and lists the top row in LIST_Auswahl, enabling
' Tab2 after Tab1 was enabled by the check. Toolbar and menu handlers set DRP_Eingabe.Modell and
' the pictures, and Button_drücken compares each toolbar index with the previous one in
' Menue_index_alt to decide when units and form fields are reloaded.
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.drawing
Imports excel = Microsoft.Office.Interop.Excel     ' Add-in Microsoft Excel 11.0 Object Library on the COM tab 

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears the stored message text and the Lader_ok and MC_sonder flags, then converts the fluid
    ''' inputs to the reference condition. The conversion therefore runs even when a later check
    ''' aborts the handler.
    ''' </summary>
    Private Sub prüfbutton_fl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles prüfbutton_fl.Click
        Error_Memory_Meldungen = ""
        Lader_ok = False
        MC_sonder = False
        BT_Delete.Enabled = True
        Call INFO_Status(1, "")
        Call Umrechnung_auf_Bezugsbedingung(fl)
        ' Digit limits apply only outside Kalibrierhaus mode. A True result from
        ' Fehler_Kontrolle_Anz_Stellen shows message 39 for pressure or 7 for density and ends the
        ' check before anything else is reset.
        If Not SetupVAR.Kalibrierhaus Then
            If standard.Fehler_Kontrolle_Anz_Stellen(IB_Druck_fl, Format_Max_Stellenzahl_Druck) Then
                standard.Meldungen_Löschen()
                standard.Meldungen_Anzeigen(39, 0, 0)   ' 5 Stellen Error. Die Fehlersuche funktioniert nur bis max 5 Stellen
                standard.Meldungen_Fenster_aktiv()
                Exit Sub
            End If
            If standard.Fehler_Kontrolle_Anz_Stellen(IB_Dichte_fl, Format_Max_Stellenzahl_Dichte) Then
                standard.Meldungen_Löschen()
                standard.Meldungen_Anzeigen(7, 0, 0)   ' 5 Stellen Error. Die Fehlersuche funktioniert nur bis max 5 Stellen
                standard.Meldungen_Fenster_aktiv()
                Exit Sub
            End If
        End If
        '===========================================================================================================================================================================
        If Not DRP_Eingabe.Medium_Hand Then
            ' The vapour pressure check runs only for media picked from the list, not for
            ' hand-entered ones. A True result ends the check here.
            If pruefung_auf_Dampfdruck() Then Exit Sub
        End If
        DRP_Eingabe.DBE_20mA_visible = False
        '==============================================================================================================================================================================
        If Fenberix_Auswahl Then
            If Not DRP_Eingabe.Medium_Hand Then
                ' For list media the name and formula are copied from the combo boxes into
                ' DRP_Eingabe, and the name is mirrored into TXT_MEDIUM_FL. Hand-entered media
                ' keep whatever DRP_Eingabe already holds.
                DRP_Eingabe.Messstoff_TXT = CB_Medium_fl.Text.Trim
                TXT_MEDIUM_FL.Text = DRP_Eingabe.Messstoff_TXT
                DRP_Eingabe.Messstoff_Fomel = CB_Formel_fl.Text.Trim
            End If
            CB_genauigkeit.Enabled = SetupVAR.Fenberix_full
            Call Modell_DrucK_prüfung1(fl)
            Call Modell_Fenberix_Viskositäts_prüfung()
            ' The Fenberix path leaves before the shared reset below, so tabs, lists and tube
            ' flags from an earlier check are not cleared on this path.
            If DRP_Eingabe.Dichte <= 0 Or DRP_Eingabe.Viskosität <= 0 Then Exit Sub
            ' RMass_berechnung runs only when density and viscosity are both positive and
            ' Modell_Fenberix_Dichte_prüfung returns True.
            If Modell_Fenberix_Dichte_prüfung() Then Call RMass_berechnung() Else Exit Sub
            ' Always leaves here; everything below handles only the non-Fenberix models.
            Exit Sub
        End If
        '==============================================================================================================================================================================
        standard.Fehler_Textbox_freigeben(IB_Qmax_fl)
        standard.Fehler_Textbox_freigeben(IB_Dichte_fl)
        standard.Fehler_Textbox_freigeben(IB_Temp_fl)
        standard.Fehler_Textbox_freigeben(IB_Viskosität_fl)
        standard.Fehler_Textbox_freigeben(IB_Druck_fl)
        '===========================================================================================

        TAB1.Enabled = False
        Tab2.Enabled = False
        Tab3.Enabled = False
        Tab4.Enabled = False
        DRP_Eingabe.Auswahl_Grenzwert = False
        DataTable_Anzeige.Clear()
        LIST_Auswahl.Clear()
        TabAusgabe.SelectedIndex = 0
        Tab2.ImageIndex = 1
        Tab3.ImageIndex = 1
        Tab4.ImageIndex = 1
        BOX_Optionen.Visible = False
        CB_Regler.Visible = False
        CB_Regler.Checked = False
        DRP_Eingabe.Temperatur_Einheit = CB_Temp_fl.Text.ToString.Trim
        DRP_Eingabe.Auswahl_Geräteausf_mit_regler_möglich = False

        '====== Alles Neu ========
        DRP_Eingabe.Messstoff_TXT = TXT_MEDIUM_FL.Text
        DRP_Eingabe.Messstoff_Fomel = CB_Formel_fl.Text.Trim
        If DRP_Eingabe.Medium_Hand Then DRP_Eingabe.Messstoff_Fomel = ""
        '=========================
        Dataview_Modelle.RowFilter = "Modell='" & DRP_Eingabe.Modell & "'"                                'Anzahl Grenzwertschalter
        ' Modell_Grenzwertschalter is updated only when exactly one model row matches. With zero
        ' or several matches it keeps its previous value, which then drives the visibility of
        ' CB_Grenzwert.
        If Dataview_Modelle.Count = 1 Then DRP_Eingabe.Modell_Grenzwertschalter = Dataview_Modelle(0).Row("Anz_Grenzw")

        CB_Grenzwert.Visible = DRP_Eingabe.Modell_Grenzwertschalter
        If Not CB_Grenzwert.Visible Then DRP_Eingabe.Auswahl_Grenzwert = False

        standard.Meldungen_Löschen()
        Call Meldungen_ausblenden()
        Call INFO_Status(1, "")

        ' Temperature and pressure checks run for every model, including "?". Viscosity, density
        ' and the DF checks run only once a real model is chosen.
        Call Modell_Temperatur_prüfung()
        Call Modell_DrucK_prüfung1(fl)
        Call Modell_Druck_prüfung()

        If DRP_Eingabe.Modell <> "?" Then
            Call Modell_Viskosität_prüfung(fl)
            Call Modell_Dichte_prüfung(fl)
            ' Modell_DF_Prüfung_1 gates the rest. On False the status line shows the problem text
            ' and TAB1 stays disabled from the reset above.
            If Modell_DF_Prüfung_1(fl) Then
                Modell_DF_Prüfung_2(fl)
                TAB1.Enabled = True
                Select Case DRP_Eingabe.Modell
                    Case "RAMC", "RAGM", "RAKD", "RAGR"
                        ' RAMC, RAGM, RAKD and RAGR each use their own table, named after
                        ' characters three and four of the model: "RAKD".Substring(2, 2) gives
                        ' "KD", so the table is "Rohrkombi_KD". Every other model shares
                        ' "Rohrkombi".
                        Dataview_Rohrkombi = New DataView(Dataset_DRP.Tables("Rohrkombi_" & DRP_Eingabe.Modell.Substring(2, 2)), "", "", DataViewRowState.CurrentRows)
                    Case Else
                        Dataview_Rohrkombi = New DataView(Dataset_DRP.Tables("Rohrkombi"), "", "", DataViewRowState.CurrentRows)
                End Select
                ' Erst mal alle löschen
                Dim i As Integer
                ' Every combination starts out marked ERR_ru = True, with the loop running i from
                ' 1 to Count and indexing i - 1. BT_Berechnen_Click later filters on ERR_ru=false,
                ' so only rows set back to False in between survive.
                For i = 1 To Dataview_Rohrkombi.Count
                    Dataview_Rohrkombi.Item(i - 1).BeginEdit()
                    Dataview_Rohrkombi.Item(i - 1).Row("ERR_ru") = True
                    Dataview_Rohrkombi.Item(i - 1).EndEdit()
                Next
                ' A non-positive density, viscosity or pressure ends the handler with TAB1 enabled
                ' but without Auswahl_modul_aktivieren. The focus move and the message window
                ' check below are skipped too.
                If DRP_Eingabe.Dichte <= 0 Or DRP_Eingabe.Viskosität <= 0 Or DRP_Eingabe.Druck <= 0 Then Exit Sub
                Call Auswahl_modul_aktivieren()
            Else
                INFO_Status(3, "problem checking value ")
            End If
            ' Focus moves to the calculate button whether the DF check passed or failed.
            BT_Berechnen.Focus()
        End If

        ' The message window is raised only when some check has left text in Fehlertext.
        If Fehlertext <> "" Then standard.Meldungen_Fenster_aktiv()

    End Sub
    ''' <summary>
    ''' The art argument is not used; only the text reaches the first status panel, and calls with
    ''' "" clear it.
    ''' </summary>
    Private Sub INFO_Status(ByVal art As Byte, ByVal Text As String)
        Status_Zeile.Panels(0).Text = Text
    End Sub

    Private Sub StatusBar1_PanelClick(ByVal sender As Object, ByVal e As System.Windows.Forms.StatusBarPanelClickEventArgs) Handles Status_Zeile.PanelClick
        ' The clicked panel is compared by reference with the three language panels, selecting
        ' language 0, 1 or 2. Any other panel does nothing.
        If e.StatusBarPanel Is german Then Sprache_wechseln(0)
        If e.StatusBarPanel Is english Then Sprache_wechseln(1)
        If e.StatusBarPanel Is france Then Sprache_wechseln(2)
    End Sub

    '=====================================================================================================================
    Private Sub IB_Dichte_gas_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IB_Dichte_gas.LostFocus
        ' Runs only for hand-entered gas media; list media leave the density boxes untouched.
        If DRP_Eingabe.Medium_Hand Then
            '============================================================================================================
            KundeIB = True
            Dim Dichte_Wert As Double
            '============================================================================================================

            If SetupVAR.Kalibrierhaus Then
                If IB_Dichte_IN_gas.Text <> "" Then
                    ' Double.TryParse uses the current culture; text that is not a number and an
                    ' empty field are skipped and keep the old value.
                    If Double.TryParse(IB_Dichte_IN_gas.Text, Dichte_Wert) Then DRP_Eingabe.Dichte_IN = Dichte_Wert
                End If
                If IB_Dichte_gas.Text <> "" Then
                    If Double.TryParse(IB_Dichte_gas.Text, Dichte_Wert) Then DRP_Eingabe.Dichte = Dichte_Wert
                End If
                ' Dichte_IN is derived only when it is still 0, which happens when neither entry
                ' gave a non-zero value. It is then the factor from Umrechnung_Norm_Betrieb times
                ' Dichte: a factor of 0.5 with Dichte 1.2 gives 0.6. Dichte_rel is then Dichte_IN
                ' scaled by a factor from the constants and the Temp_rel_C and Druck_rel_bar
                ' entries for Bezug_ID.
                If DRP_Eingabe.Dichte_IN = 0 Then
                    DRP_Eingabe.Dichte_IN = rechenroutinen.Umrechnung_Norm_Betrieb(DRP_Eingabe.Temperatur_Bezug, DRP_Eingabe.Druck_Bezug) * DRP_Eingabe.Dichte
                    DRP_Eingabe.Dichte_rel = rechenroutinen.Umrechnung_Bezug_Betrieb(0, 1.013, Temp_rel_C(DRP_Eingabe.Bezug_ID), Druck_rel_bar(DRP_Eingabe.Bezug_ID)) * DRP_Eingabe.Dichte_IN
                    standard.Fülle_textbox_sig(IB_Dichte_rel_gas, DRP_Eingabe.Dichte_rel, Format_sig_Dichte)
                    standard.Fülle_textbox_sig(IB_Dichte_IN_gas, DRP_Eingabe.Dichte_IN, Format_sig_Dichte)
                End If
                ' All three boxes are rewritten with the significant-digit format. If Dichte_IN
                ' was entered, Dichte_rel is not recomputed here and its existing value is shown.
                standard.Fülle_textbox_sig(IB_Dichte_gas, DRP_Eingabe.Dichte, Format_sig_Dichte)
                standard.Fülle_textbox_sig(IB_Dichte_IN_gas, DRP_Eingabe.Dichte_IN, Format_sig_Dichte)
                standard.Fülle_textbox_sig(IB_Dichte_rel_gas, DRP_Eingabe.Dichte_rel, Format_sig_Dichte)
            Else
                ' Outside Kalibrierhaus mode only Dichte is read. Dichte_IN and Dichte_rel are
                ' always recomputed from it, so a typed value in the IN box is replaced.
                If IB_Dichte_gas.Text <> "" Then
                    If Double.TryParse(IB_Dichte_gas.Text, Dichte_Wert) Then DRP_Eingabe.Dichte = Dichte_Wert
                End If
                DRP_Eingabe.Dichte_IN = rechenroutinen.Umrechnung_Norm_Betrieb(DRP_Eingabe.Temperatur_Bezug, DRP_Eingabe.Druck_Bezug) * DRP_Eingabe.Dichte
                DRP_Eingabe.Dichte_rel = rechenroutinen.Umrechnung_Bezug_Betrieb(0, 1.013, Temp_rel_C(DRP_Eingabe.Bezug_ID), Druck_rel_bar(DRP_Eingabe.Bezug_ID)) * DRP_Eingabe.Dichte_IN
                ' The form is refilled from DRP_Eingabe before the three density boxes get their
                ' formatted values.
                Call drp_eingabe_nach_form(DRP_Eingabe.Messstoff_Gas)
                standard.Fülle_textbox_sig(IB_Dichte_gas, DRP_Eingabe.Dichte, Format_sig_Dichte)
                standard.Fülle_textbox_sig(IB_Dichte_IN_gas, DRP_Eingabe.Dichte_IN, Format_sig_Dichte)
                standard.Fülle_textbox_sig(IB_Dichte_rel_gas, DRP_Eingabe.Dichte_rel, Format_sig_Dichte)
            End If
        End If
    End Sub
    '================================================================================================================================================================================================================================================
    Private Sub CB_Medium_fl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Medium_fl.SelectedIndexChanged
        ' The medium name is copied only when neither Canias_Betrieb nor Start_ok is set. The
        ' focus hop through TXT_MEDIUM_FL to IB_Temp_fl raises that text box's focus events after
        ' its new text is in place.
        If Not Canias_Betrieb Then
            If Not Start_ok Then
                TXT_MEDIUM_FL.Text = CB_Medium_fl.Text.Trim()
                TXT_MEDIUM_FL.Focus()                               ' Wichtig  Von Focus wurde die Events verändert
                IB_Temp_fl.Focus()
            End If
        End If
    End Sub
    Private Sub CB_Medium_fl_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Medium_fl.LostFocus
    End Sub

    Private Sub CB_Medium_fl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Medium_fl.Enter

    End Sub

    '=========================================================================================================================================
    '=========================================================================================================================================
    Private Sub CB_Medium_gas_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Medium_gas.TextChanged
        ' The gas medium text box follows every text change of the combo box, trimmed.
        TXT_Medium_GAS.Text = CB_Medium_gas.Text.Trim
    End Sub
    Private Sub CB_Medium_gas_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Medium_gas.Enter
    End Sub

    Private Sub Info_Eingabe_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Meldungen_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Meldungen_Box_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub Meldungen_box_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Model_Menu_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles Model_Menu.Popup

    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    '================================================================================================================================================================================================================================
    '================================================================================================================================================================================================================================
    '================================================================================================================================================================================================================================
    '================================================================================================================================================================================================================================
    '================================================================================================================================================================================================================================

    Private Sub M1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M1.Click
        ' M1 to M6 each take the model name from menu item 0 to 5 and show the images at
        ' Button_nr(11) to Button_nr(16). The output tab is hidden unless Lader_ok, and messages
        ' are cleared.
        DRP_Eingabe.Modell = Model_Menu.MenuItems.Item(0).Text
        Me.Refresh()
        PictureBox1.Visible = False
        Bild_fl.Image = ImageList1.Images(Button_nr(11))
        Bild_gas.Image = ImageList1.Images(Button_nr(11))
        PictureBox1.Image = Image_Anzeigebild.Images(Button_nr(11))
        PictureBox1.Visible = True
        If Not Lader_ok Then TabAusgabe.Visible = False
        standard.Meldungen_Löschen()
        Call Meldungen_ausblenden()

    End Sub
    Private Sub M2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M2.Click
        ' Same pattern with menu item 1 and Button_nr(12).
        DRP_Eingabe.Modell = Model_Menu.MenuItems.Item(1).Text
        Bild_fl.Image = ImageList1.Images(Button_nr(12))
        Bild_gas.Image = ImageList1.Images(Button_nr(12))
        PictureBox1.Image = Image_Anzeigebild.Images(Button_nr(12))
        PictureBox1.Visible = True
        If Not Lader_ok Then TabAusgabe.Visible = False
        standard.Meldungen_Löschen()
        Call Meldungen_ausblenden()
    End Sub
    Private Sub M3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M3.Click
        ' Same pattern with menu item 2 and Button_nr(13).
        DRP_Eingabe.Modell = Model_Menu.MenuItems.Item(2).Text
        Bild_fl.Image = ImageList1.Images(Button_nr(13))
        Bild_gas.Image = ImageList1.Images(Button_nr(13))
        Me.Refresh()
        PictureBox1.Image = Image_Anzeigebild.Images(Button_nr(13))
        PictureBox1.Visible = True
        If Not Lader_ok Then TabAusgabe.Visible = False
        standard.Meldungen_Löschen()
    End Sub
    Private Sub M4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M4.Click
        ' Same pattern with menu item 3 and Button_nr(14).
        DRP_Eingabe.Modell = Model_Menu.MenuItems.Item(3).Text
        Bild_fl.Image = ImageList1.Images(Button_nr(14))
        Bild_gas.Image = ImageList1.Images(Button_nr(14))
        PictureBox1.Image = Image_Anzeigebild.Images(Button_nr(14))
        PictureBox1.Visible = True
        If Not Lader_ok Then TabAusgabe.Visible = False
        standard.Meldungen_Löschen()
        Call Meldungen_ausblenden()
    End Sub
    Private Sub M5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M5.Click
        ' Same pattern with menu item 4 and Button_nr(15).
        DRP_Eingabe.Modell = Model_Menu.MenuItems.Item(4).Text
        Bild_fl.Image = ImageList1.Images(Button_nr(15))
        Bild_gas.Image = ImageList1.Images(Button_nr(15))
        PictureBox1.Image = Image_Anzeigebild.Images(Button_nr(15))
        PictureBox1.Visible = True
        If Not Lader_ok Then TabAusgabe.Visible = False
        standard.Meldungen_Löschen()
        Call Meldungen_ausblenden()
    End Sub
    Private Sub M6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M6.Click
        ' Same pattern with menu item 5 and Button_nr(16).
        DRP_Eingabe.Modell = Model_Menu.MenuItems.Item(5).Text
        Bild_fl.Image = ImageList1.Images(Button_nr(16))
        Bild_gas.Image = ImageList1.Images(Button_nr(16))
        PictureBox1.Image = Image_Anzeigebild.Images(Button_nr(16))
        PictureBox1.Visible = True
        If Not Lader_ok Then TabAusgabe.Visible = False
        standard.Meldungen_Löschen()
        Call Meldungen_ausblenden()
    End Sub

    Public Sub suche_nach_standardmodelle()
    End Sub
    Private Sub ToolBar2_ButtonClick(sender As Object, e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar2.ButtonClick
        Dim Ind As Integer
        Ind = e.Button.ImageIndex
        ' The button's image index selects the case in Button_drücken, and its tooltip text
        ' becomes the model name.
        Call Button_drücken(e.Button.ImageIndex, e.Button.ToolTipText)
    End Sub
    ''' <summary>
    ''' Ind is the toolbar image index: 10 keeps the current model, 11 to 14 only change the model,
    ''' and 0 to 9 or 15 and above also swap the pictures; 15 selects Fenberix.
    ''' </summary>
    Sub Button_drücken(Ind As Integer, ToolTip_text As String)

        info3.Visible = False
        ' info4 stays visible while Laden is set.
        If Not Laden Then info4.Visible = False
        ' Taken before any change so the Fenberix switch and the list rebinding below can compare
        ' old and new model.
        Dim Alter_MODELL As String = DRP_Eingabe.Modell
        PictureBox1.Visible = True
        If Not Lader_ok Then TabAusgabe.Visible = False
        standard.Meldungen_Löschen()
        Call Meldungen_ausblenden()

        DRP_Eingabe.Modell_Image_index = Ind
        DRP_Eingabe.Modell_ToolTippText = ToolTip_text
        If Ind = 10 Then
            ' The "?" test runs before an empty model is replaced: an empty model becomes "?" with
            ' the picture still visible, and a model already "?" hides it. Otherwise Alter_MODELL
            ' equals the current model, so it is unchanged.
            If DRP_Eingabe.Modell = "?" Then PictureBox1.Visible = False
            If DRP_Eingabe.Modell = "" Then DRP_Eingabe.Modell = "?" Else DRP_Eingabe.Modell = Alter_MODELL
        End If
        If Ind <> 10 Then
            ' An empty tooltip keeps the previous model, though the pictures below still change. A
            ' "?" tooltip opens Modelle_Auswählen.
            If ToolTip_text <> "" Then
                DRP_Eingabe.Modell = ToolTip_text
                If DRP_Eingabe.Modell = "?" Then Call Modelle_Auswählen()
            End If
            If Ind <= 9 Or Ind >= 15 Then
                PictureBox1.Image = Image_Anzeigebild.Images(Ind)
                ' Index 9 loads its images but hides the preview picture.
                PictureBox1.Visible = Not (Ind = 9)
                Bild_fl.Image = ImageList1.Images(Ind)
                Bild_gas.Image = ImageList1.Images(Ind)
                Fenberix_Auswahl = (Ind = 15)
                ' The selection lists are rebound only when switching between Fenberix and another
                ' model, in either direction.
                If Not Fenberix_Auswahl And Alter_MODELL = "FENBERIX" Then Call Auswahllisten_anbinden()
                If Fenberix_Auswahl And Not Alter_MODELL = "FENBERIX" Then Call Auswahllisten_anbinden()
            End If
        End If

        Dim Zeiger As Boolean
        ' Zeiger is True when this call crosses index 15 relative to the previous call. Previous
        ' 15 and now 3 gives True; previous 3 and now 15 gives True unless the model is empty or
        ' "?"; previous 3 and now 5 gives False.
        Select Case Menue_index_alt
            Case 15
                Zeiger = Not (Ind = 15)
            Case Else
                Zeiger = (Ind = 15)
                If DRP_Eingabe.Modell = "" Or DRP_Eingabe.Modell = "?" Then Zeiger = False
        End Select


        If Zeiger Then
            ' Units are reset and the form is refilled from DRP_Eingabe with the gas or fluid set,
            ' chosen by Messstoff_Gas.
            Call Grundeinstellung_Einheiten(True)
            If DRP_Eingabe.Messstoff_Gas Then
                Call drp_eingabe_nach_form(gas)
            Else
                Call drp_eingabe_nach_form(fl)
            End If
        End If

        ' on_scale is offered only for RAMC and RAKD. For every other model it is also unchecked,
        ' so a hidden option cannot remain active.
        If DRP_Eingabe.Modell = "RAMC" Or DRP_Eingabe.Modell = "RAKD" Then        ' Masse und Kegeldurchsfluss
            on_scale.Visible = True
        Else
            on_scale.Checked = False
            on_scale.Visible = False
        End If

        ' Stored last, so the next call compares against this index.
        Menue_index_alt = Ind
    End Sub

    '=========================================================================================================================================
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        standard.Ausgabe_Variablen()
    End Sub
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        standard.Ausgabe_variablen_schließen()
    End Sub

    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        standard.Meldungen_Löschen()
        Call Meldungen_ausblenden()
    End Sub

    Private Sub TabControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.Click
    End Sub

    Private Sub TabControl1_TabIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.TabIndexChanged
    End Sub

    Private Sub TAB1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TAB1.Click
    End Sub

    Private Sub CB_Grenzwert_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Grenzwert.CheckedChanged
        ' The checkbox state is stored before Auswahl_SWK reruns with it.
        DRP_Eingabe.Auswahl_Grenzwert = CB_Grenzwert.Checked
        Call Auswahl_SWK()
    End Sub

    Private Sub CB_Messrohrtyp_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Messrohrtyp.SelectedIndexChanged
        ' Reacts only while Auswahl_R_SWK_aktiV is set. Exactly one match on the trimmed text
        ' updates the tube number and text, then refreshes the Grenzwert detail and the SWK
        ' selection; any other match count keeps the previous tube.
        If Auswahl_R_SWK_aktiV Then
            Dataview_Messr_typ.RowFilter = "Messrohrtyp='" & CB_Messrohrtyp.Text.Trim & "'"
            If Dataview_Messr_typ.Count = 1 Then
                DRP_Eingabe.Auswahl_Rohr_nr = Dataview_Messr_typ(0).Row("ID")
                DRP_Eingabe.Auswahl_Rohr_TXT = Dataview_Messr_typ(0).Row("Messrohrtyp")
                Call Auswahl_grenzwert_detail()
                Call Auswahl_SWK()
            End If
        End If

    End Sub

    Private Sub CB_Bezug_gas_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Bezug_gas.GotFocus
        ' Focusing the reference combo hides the output tabs unless Lader_ok is set.
        If Not Lader_ok Then TabAusgabe.Visible = False
    End Sub

    Private Sub MenuItem3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        ' Opens an inspector dialog on Dataset_DRP and disposes it once the modal dialog closes.
        Dim dsi As New DataSetSherlock.DataSetInspector(Dataset_DRP)
        dsi.ShowDialog()
        dsi.Dispose()
    End Sub

    Private Sub BT_Berechnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Berechnen.Click
        Dim i As Integer

        BT_Modell_Code.Enabled = False
        DataTable_Anzeige.Clear()
        DRP_Eingabe.Auswahl_Gegendruckregler = False
        DRP_Eingabe.Auswahl_Gegendruckregler = False
        ' filter_Rohrkombi sets Anzahl_mögliche_Rohrkombinationen. A count of zero shows message
        ' 41 and stops before any calculation.
        Call filter_Rohrkombi()
        SKT_MAX = 0
        If DRP_Eingabe.Anzahl_mögliche_Rohrkombinationen = 0 Then
            standard.Meldungen_Löschen()
            standard.Meldungen_Anzeigen(41, 0, 0)
            standard.Meldungen_Fenster_aktiv()
            Exit Sub
        End If
        ' rubbelfehler stays True unless a call in the loop below resets it. If it is still True
        ' afterwards, message 12 ends the calculation.
        rubbelfehler = True
        If DRP_Eingabe.Anzahl_mögliche_Rohrkombinationen = 0 Then
            standard.Meldungen_Löschen()
            standard.Meldungen_Anzeigen(41, 0, 0)
            standard.Meldungen_Fenster_aktiv()
            Exit Sub
        End If
        ' Per index the calls run in a fixed order: the combination is assigned to the calculation
        ' input, then the preset values, then the operating values are calculated.
        For i = 0 To DRP_Eingabe.Anzahl_mögliche_Rohrkombinationen - 1
            Call Zuordnen_Rohrkombi_DRP_Berechnung(i)
            Call Berechnung_vorgabe(i)
            Call Berechnung_Betrieb(i)
        Next
        If rubbelfehler Then
            standard.Meldungen_Löschen()
            standard.Meldungen_Anzeigen(12, 0, 0)
            standard.Meldungen_Fenster_aktiv()
            Exit Sub
        End If
        ' FehlerSkalierung follows the same pattern as rubbelfehler: message 33 appears unless a
        ' scale calculation resets it.
        FehlerSkalierung = True
        Dim x As String = Dataview_Rohrkombi.RowFilter
        ' The filter from filter_Rohrkombi is narrowed to rows without ERR_ru, and the count is
        ' taken again because the next loop indexes the surviving rows. For example, 8
        ' combinations with 3 failing leave 5, and the loop runs 0 to 4.
        Dataview_Rohrkombi.RowFilter = x & " and ERR_ru=false"
        DRP_Eingabe.Anzahl_mögliche_Rohrkombinationen = Dataview_Rohrkombi.Count                      ' Wichtig
        '========================== Vor der Skalenteilung ==========================
        If DRP_Eingabe.Anzahl_mögliche_Rohrkombinationen = 0 Then
            ' With no survivors the handler returns without a message and leaves the tabs as they
            ' were.
            Exit Sub
        End If
        For i = 0 To DRP_Eingabe.Anzahl_mögliche_Rohrkombinationen - 1
            Call Berechnung_Vor_Skalenteilung(i)
        Next
        If FehlerSkalierung Then
            ' This exit does not clear earlier messages before adding message 33.
            standard.Meldungen_Anzeigen(33, 0, 0)        ' Mit der Simsecode Skalierung ist nicht genügend Genauigkeit möglich
            standard.Meldungen_Fenster_aktiv()
            Exit Sub
        End If
        '===========================================================================
        LIST_Auswahl.Clear()
        Dataview_Anzeige = New DataView(Dataset_DRP.Tables("Anzeige"), "", "", DataViewRowState.CurrentRows)
        If Dataview_Anzeige.Count > 0 Then
            ' SKT_Typ of the first row, read before any sort, chooses the ranking for all rows,
            ' and Reihe is numbered 0 upward in sorted order. Type 3 puts standard rows first,
            ' then ascending Grenzwertschalter and ABW. Type 2 sorts SKEW descending and type 1
            ' ascending. Any other type leaves Reihe untouched.
            Select Case Dataview_Anzeige.Item(0).Row("SKT_Typ")
                Case 3  ' nach Genauigkeit in %
                    Dataview_Anzeige.Sort = "standard DESC,Grenzwertschalter,ABW"
                    For i = 0 To (Dataview_Anzeige.Count - 1)
                        Dataview_Anzeige.Item(i).BeginEdit()
                        Dataview_Anzeige.Item(i).Row("Reihe") = i
                        Dataview_Anzeige.Item(i).EndEdit()
                    Next
                Case 2
                    Dataview_Anzeige.Sort = "SKEW Desc"
                    For i = 0 To (Dataview_Anzeige.Count - 1)
                        Dataview_Anzeige.Item(i).BeginEdit()
                        Dataview_Anzeige.Item(i).Row("Reihe") = i
                        Dataview_Anzeige.Item(i).EndEdit()
                    Next
                Case 1
                    Dataview_Anzeige.Sort = "SKEW"
                    For i = 0 To (Dataview_Anzeige.Count - 1)
                        Dataview_Anzeige.Item(i).BeginEdit()
                        Dataview_Anzeige.Item(i).Row("Reihe") = i
                        Dataview_Anzeige.Item(i).EndEdit()
                    Next
            End Select
        Else
            Dataview_Anzeige.RowFilter = "Reihe=0"
            ' An empty Anzeige table gives a single "no match" entry with image index 2. The list
            ' is not refilled below, because the filtered view stays empty.
            LIST_Auswahl.Items.Add("no match", 2)
        End If
        ' Only rows with Reihe 0, the top of the ranking, stay visible, and LIST_Auswahl is
        ' rebuilt from them.
        Dataview_Anzeige.RowFilter = "Reihe=0"              ' Set filter to zeile 0 that is the max Value 
        If Dataview_Anzeige.Count > 0 Then Call Aktualisiere_Auswahl()
        ' Tab2 is enabled and selected while Tab3 and Tab4 stay locked. Image index 0 on Tab2
        ' against 1 on the others marks the reached step.
        Tab2.Enabled = True
        Tab3.Enabled = False
        Tab4.Enabled = False
        '============================ Tab ================================
        Tab4.ImageIndex = 1
        Tab3.ImageIndex = 1
        Tab2.ImageIndex = 0
        TabAusgabe.SelectedIndex = 1
        '============================ Tab ===============================
    End Sub
    ''' <summary>
    ''' Fills LIST_Auswahl with the Beschreibung of every row in the current view, in view order.
    ''' Standard and non-standard rows are added the same way.
    ''' </summary>
    Private Sub Aktualisiere_Auswahl()
        Dim i As Integer
        LIST_Auswahl.Clear()
        For i = 0 To Dataview_Anzeige.Count - 1
            If Dataview_Anzeige.Item(i).Row("Standard") Then
                LIST_Auswahl.Items.Add(Dataview_Anzeige.Item(i).Row("Beschreibung"))
            Else
                LIST_Auswahl.Items.Add(Dataview_Anzeige.Item(i).Row("Beschreibung"))
            End If
        Next
    End Sub

    Private Sub CB_Werkstoff_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Werkstoff.SelectedIndexChanged
        If Auswahl_R_SWK_aktiV Then
            ' The name column is chosen by Sprache: 0 uses Bezeichnung_D, 1 uses Bezeichnung_E and
            ' 2 uses Bezeichnung_F. Any other value keeps the previous filter.
            Select Case Sprache
                Case 0
                    Dataview_Werkstoff.RowFilter = "Bezeichnung_D='" & CB_Werkstoff.Text.Trim & "'"
                Case 1
                    Dataview_Werkstoff.RowFilter = "Bezeichnung_E='" & CB_Werkstoff.Text.Trim & "'"
                Case 2
                    Dataview_Werkstoff.RowFilter = "Bezeichnung_F='" & CB_Werkstoff.Text.Trim & "'"
            End Select
            ' Only an exact single match sets the material number and its text in the current
            ' language. Otherwise the earlier material stays selected.
            If Dataview_Werkstoff.Count = 1 Then
                DRP_Eingabe.Auswahl_SWK_Werkstoff_Nr = Dataview_Werkstoff(0).Row("ID")
                DRP_Eingabe.Auswahl_SWK_Werkstoff_Text = Werkstoff_bezeichnung_sprache()
            End If
        End If
    End Sub
End Class
