' Restores a saved calculation from the first row of DataView_Tab_Berechnung2 into the shared
' DRP_Eingabe and DRP_Berechnung objects and into the data-sheet controls of the form. It reads
' the model and medium first, then switches the form to the gas or liquid tab. Next it reads
' operating data, the derived values SKAW, SKEW, Teiler and pressure loss, the data-sheet text
' fields and the stored error messages. Only after all of that does it push DRP_Eingabe back onto
' the form, rerun the gas or liquid setup and call Druck_daten_eintragen. The view must hold at
' least one row, and only row 0 is read.
Imports drp.lib
Imports drp.datenbank
Imports drp.Variablen

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Vom Windows Form Designer generierter Code "

#End Region


    ''' <summary>
    ''' With an empty view, a missing column or a value that will not convert to the target type,
    ''' the first failing read jumps to the Catch block. Everything assigned before that point stays
    ''' set, and every later step is skipped.
    ''' </summary>
    Private Sub Laden_Daten_komplett()
        Dim gasfl As Boolean
        Dim visibility As Boolean
        Try
            'Eingabedaten aus DB holen
            DRP_Eingabe.Modell_ToolTippText = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Modell_ToolTippText")
            DRP_Eingabe.Modell_Image_index = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Modell_Image_index")

            'Medium gas / fl / hand
            DRP_Eingabe.Medium_Hand = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Medium_Hand")
            DRP_Eingabe.Messstoff_Gas = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Messstoff_gas")
            DRP_Eingabe.Messstoff_TXT = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Messstoff_TXT")
            DRP_Eingabe.Medium_Sat_Dampfdruck = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Medium_Sat_Dampfdruck")
            DRP_Eingabe.Medium_Krit_Temp = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Medium_Krit_Temp")
            ' The model is applied from the stored image index and tooltip before the medium
            ' branch below, so the model state is already in place when Hand_gas or Hand_fl runs.
            Button_drücken(DRP_Eingabe.Modell_Image_index, DRP_Eingabe.Modell_ToolTippText)
            gasfl = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Messstoff_gas")

            ' Gas selects TabPage1 and the gas controls, liquid selects TabPage2 and the liquid
            ' controls. The medium name is read from the row again after Hand_gas or Hand_fl, so
            ' the text box receives the stored value.
            If DRP_Eingabe.Messstoff_Gas Then
                Hand_gas()
                Me.TabControl1.SelectedTab = Me.TabPage1
                DRP_Eingabe.Messstoff_TXT = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Messstoff_TXT")
                Me.IB_Qmax_gas.Focus()
                Me.TXT_Medium_GAS.Text = DRP_Eingabe.Messstoff_TXT
            Else
                Hand_fl()
                Me.TabControl1.SelectedTab = Me.TabPage2
                DRP_Eingabe.Messstoff_TXT = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Messstoff_TXT")
                Me.IB_Qmax_fl.Focus()
                Me.TXT_MEDIUM_FL.Text = DRP_Eingabe.Messstoff_TXT
            End If

            DRP_Eingabe.Modell_code = DataView_Tab_Berechnung2(0).Row.Item("DRP_eingabe_Modell_code")


            'Ausgangsgrößen (DBE) eintragen in die Texboxen auf der Form
            'DBE = Datenblatt Eintrag
            DRP_Eingabe.Auswahl_Anzeigeteil_Code = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Auswahl_Anzeigeteil_Code")
            ' The medium fields are assigned again from the same columns after Button_drücken and
            ' Hand_gas or Hand_fl have run, so these stored values are what the later steps see.
            DRP_Eingabe.DBE_20mA_visible = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_DBE_20mA_visible")
            'Medium gas / fl / hand
            DRP_Eingabe.Medium_Hand = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Medium_Hand")
            DRP_Eingabe.Messstoff_Gas = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Messstoff_gas")
            DRP_Eingabe.Messstoff_TXT = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Messstoff_TXT")
            DRP_Eingabe.Medium_Sat_Dampfdruck = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Medium_Sat_Dampfdruck")
            DRP_Eingabe.Medium_Krit_Temp = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Medium_Krit_Temp")
            'Betriebsdaten
            DRP_Eingabe.Temperatur = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Temperatur")
            DRP_Eingabe.Temperatur_Einheit = DataView_Tab_Berechnung2(0).Row.Item("drp_eingabe_Temperatur_Einheit")
            DRP_Eingabe.Druck = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Druck")
            DRP_Eingabe.Druck_Einheit = DataView_Tab_Berechnung2(0).Row.Item("drp_eingabe_Druck_Einheit")
            DRP_Eingabe.Druck_ÜD = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Druck_ÜD")
            DRP_Eingabe.Viskosität = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Viskosität")
            DRP_Eingabe.Viskosität_Einheit = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Viskosität_Einheit")
            'Medien
            DRP_Eingabe.Dichte = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Dichte")
            DRP_Eingabe.Dichte_IN = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Dichte_IN")
            DRP_Eingabe.Dichte_rel = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Dichte_rel")
            DRP_Eingabe.Dichte_Einheit = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Dichte_Einheit")
            DRP_Eingabe.Bezug_ID = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Bezug_iD")
            ' The stored Bezug_ID becomes the combo index directly. It must be -1 or a valid item
            ' index, otherwise the assignment throws and the rest of the load is abandoned.
            Me.CB_Bezug_gas_rel.SelectedIndex = DRP_Eingabe.Bezug_ID
            DRP_Eingabe.Bezugs_nr_ID = DataView_Tab_Berechnung2(0).Row.Item("drp_eingabe_Bezugs_nr_ID")
            DRP_Eingabe.Bezugsgrösse_TXT = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Bezugsgrösse_TXT")
            ' The reference-quantity text goes only into the combo that belongs to the current
            ' medium.
            If DRP_Eingabe.Messstoff_Gas Then
                Me.CB_Bezug_gas.Text = DRP_Eingabe.Bezugsgrösse_TXT
            Else
                Me.CB_Bezug_fl.Text = DRP_Eingabe.Bezugsgrösse_TXT
            End If

            'Qmax
            DRP_Eingabe.Qmax = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Qmax")
            'Qmax-EInheit:
            DRP_Eingabe.qmax_Einheit = DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_qmax_einheit")

            'SKAW
            DRP_Berechnung.SKAW = DataView_Tab_Berechnung2(0).Row.Item("DRP_Berechnung_SKAW")
            ' SKAW and Teiler use Format_Qmax_gas with one extra "0" appended, so they get one
            ' more digit place than SKEW. With a pattern of "0.0", for example, SKAW 12.345
            ' becomes "12.35" and SKEW becomes "12.3", each followed by a space and the stored
            ' Qmax unit.
            DRP_Eingabe.DBE_SKAW = Format(DRP_Berechnung.SKAW, Format_Qmax_gas & "0") + " " + DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Qmax_einheit")

            'SKEW
            DRP_Berechnung.SKEW = DataView_Tab_Berechnung2(0).Row.Item("DRP_Berechnung_SKEW")
            DRP_Eingabe.DBE_SKEW = Format(DRP_Berechnung.SKEW, Format_Qmax_gas) + " " + DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Qmax_einheit")

            'Teiler-Korrektur
            DRP_Berechnung.Teiler = DataView_Tab_Berechnung2(0).Row.Item("DRP_Berechnung_Teiler")
            DRP_Eingabe.DBE_Teiler = Format(DRP_Berechnung.Teiler, Format_Qmax_gas & "0") + " " + DataView_Tab_Berechnung2(0).Row.Item("DRP_Eingabe_Qmax_einheit")

            'Druckverlust
            DRP_Berechnung.Druckverlust = DataView_Tab_Berechnung2(0).Row.Item("DRP_Berechnung_druckverlust")
            ' Pressure loss is turned into text with plain ToString and no format pattern, so its
            ' digits follow the current culture; " mbar" is appended.
            DRP_Eingabe.DBE_Druckverlust = DRP_Berechnung.Druckverlust.ToString & " mbar"

            'Maximaldruck
            DRP_Eingabe.DBE_Maximaldruck = DataView_Tab_Berechnung2(0).Row.Item("DBE_Max_Druck")
            'Max-druck effektiv zulässig
            DRP_Eingabe.Anzeige_Maxdruck_eff = DataView_Tab_Berechnung2(0).Row.Item("Anzeige_Maxdruck_eff")

            'Feldinhalt
            Me.TB_DBL_Bearbeiter.Text = "" + DataView_Tab_Berechnung2(0).Row.Item("DBE_Bearbeiter")
            Me.TB_DBL_Datenblatt.Text = "" + DataView_Tab_Berechnung2(0).Row.Item("DBE_Datenblatt")
            Me.tb_DBL_Pos.Text = "" + DataView_Tab_Berechnung2(0).Row.Item("DBE_Pos")
            Me.TB_DBL_stück.Text = "" + DataView_Tab_Berechnung2(0).Row.Item("DBE_Stück")
            Me.TB_DBL_OPT_BG.Text = "" + DataView_Tab_Berechnung2(0).Row.Item("DBE_OPT_BG")
            Me.TB_DBL_opt_B0B1.Text = "" + DataView_Tab_Berechnung2(0).Row.Item("DBE_OPT_B0B1")
            'Optionen ausgeben,auf Option /BG oder/B0 / /B1  prüfen und ggf. entsprechende Textboxen sichtbar machen
            Me.TB_DBL_Optionen.Text = "" + DataView_Tab_Berechnung2(0).Row.Item("DBE_Optionen")
            ' With an empty options text none of the option controls are touched, so their
            ' visibility stays as it was before the load. For "/BG/B1" both the BG and the B0/B1
            ' fields are shown. For "/B0" the BG field is hidden and cleared, while B0/B1 is
            ' shown.
            If Len(Me.TB_DBL_Optionen.Text) > 0 Then
                Me.TB_DBL_OPT_BG.Visible = InStr(Me.TB_DBL_Optionen.Text, "/BG") > 0
                Me.L_DBL_OPT_BG.Visible = InStr(Me.TB_DBL_Optionen.Text, "/BG") > 0
                ' Clearing the hidden BG box discards the value loaded into it a few lines above,
                ' so no text stays in a field that is not shown.
                If Not Me.TB_DBL_OPT_BG.Visible Then Me.TB_DBL_OPT_BG.Text = ""

                ' InStr returns 0 when the text is not found, so either "/B0" or "/B1" is enough
                ' to show the B0/B1 pair.
                If InStr(Me.TB_DBL_Optionen.Text, "/B0") > 0 Or InStr(Me.TB_DBL_Optionen.Text, "/B1") > 0 Then
                    Me.TB_DBL_opt_B0B1.Visible = True
                    Me.L_DBL_opt_B0B1.Visible = True
                Else
                    Me.TB_DBL_opt_B0B1.Visible = False
                    Me.L_DBL_opt_B0B1.Visible = False
                    Me.TB_DBL_opt_B0B1.Text = ""
                End If
            End If
            Me.TB_DBL_Z_Nummer.Text = "" + DataView_Tab_Berechnung2(0).Row.Item("DBE_Z_Nummer")

            '4-20 mA
            Me.TB_DBL_20mA.Text = "" + DataView_Tab_Berechnung2(0).Row.Item("DBE_20mA")
            'Bemerkungen
            Me.TB_DBL_Bemerkung.Text = "" + DataView_Tab_Berechnung2(0).Row.Item("DBE_Bemerkung")
            'Einheit des 4-20mA-Bereichs 
            Me.L_DBL_20mA_Einh.Text = "" + DataView_Tab_Berechnung2(0).Row.Item("DBE_20mA_Einheit")
            'Eingabemöglichkeit für 20 mA-Wert
            visibility = DataView_Tab_Berechnung2(0).Row.Item("DBE_20mA_visible")
            Me.L_DBL_20mA_Einh.Visible = visibility
            Me.L_DBL_20mA.Visible = visibility
            Me.TB_DBL_20mA.Visible = visibility

            'neue Grenzen für 22mA:
            DRP_Eingabe.DBE_Grenzwert = DataView_Tab_Berechnung2(0).Row.Item("DBE_Grenzwert")
            DRP_Eingabe.DBE_Grenzwert2 = DataView_Tab_Berechnung2(0).Row.Item("DBE_Grenzwert2")
            DRP_Eingabe.DBE_ModellCode = DataView_Tab_Berechnung2(0).Row.Item("DBE_MScode")

            ' The tooltip shows the two stored limits, for example "range: 4 - 20" when the limits
            ' are 4 and 20.
            Me.ToolTip1.SetToolTip(Me.TB_DBL_20mA, "range: " & DRP_Eingabe.DBE_Grenzwert.ToString & " - " & DRP_Eingabe.DBE_Grenzwert2.ToString)


            'Fehlermeldungen
            Error_Memory_Meldungen = "" + DataView_Tab_Berechnung2(0).Row.Item("Error_Memory_Meldungen")
            Error_Memory_Meldungen = Error_Memory_Meldungen + DataView_Tab_Berechnung2(0).Row.Item("Error_Memory_Meldungen2")
            Error_Memory_Meldungen = Error_Memory_Meldungen + DataView_Tab_Berechnung2(0).Row.Item("Error_Memory_Meldungen3")

            ' The form is filled from DRP_Eingabe only here, after every field has been loaded.
            ' The gas or liquid setup then runs a second time on the complete data, and the
            ' pressure data is written last.
            drp_eingabe_nach_form(DRP_Eingabe.Messstoff_Gas)
            If DRP_Eingabe.Messstoff_Gas Then
                Hand_gas()
            Else
                Hand_fl()
            End If

            Druck_daten_eintragen()
        Catch ex As Exception
            ' The message carries no exception details, and the form may be left partly loaded.
            MsgBox("Error (21) load data all")
        End Try
    End Sub

End Class
