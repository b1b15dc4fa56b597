' Form1 logic for several jobs. It drives a timer-based background run with a status indicator and
' two message logs. Menu items prompt for connection values and keep them in registry settings.
' Enter-key handlers move focus through the gas and liquid inputs. Other handlers convert gas
' density between operating, normal and relative reference states, show and update a list of open
' orders, and copy header text boxes into DRP_Eingabe. Export handlers write XML and text files.
' Most handlers share the DRP_Eingabe record and the flags Canias_Betrieb, Laden, Start_ok and
' SetupVAR.Kalibrierhaus: medium lost-focus handlers fill DRP_Eingabe first, then push it back to
' the controls through drp_eingabe_nach_form.
Imports System.Windows.Forms.ToolBarButton
Imports System.Web.Mail.MailMessage
Imports Oberfläche.newmediumdb
Imports Oberfläche.standard
Imports Oberfläche.rechenroutinen
Imports Oberfläche.prüfroutinen
Imports System.Data.Odbc
Imports System.IO
Imports System.Data.SqlClient
Imports System.Math
Imports Microsoft.Win32
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility


Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Puts the newest message at the top of the log box. Once the box holds more than 4000
    ''' characters it is emptied before the new line is added, so the log stays bounded. For
    ''' example, at 4010 characters the box afterwards contains only the new message.
    ''' </summary>
    Private Sub canias_send_Info(ByVal info As String)
        If canias_Info.TextLength > 4000 Then
            canias_Info.Text = ""
        End If
        canias_Info.Text = info & vbCrLf & canias_Info.Text

    End Sub
    ''' <summary>
    ''' Same newest-first logging as canias_send_Info, but for the second box and with a
    ''' 2000-character limit before the box is cleared.
    ''' </summary>
    Private Sub canias_send_Info2(ByVal info As String)
        If Canias_info2.TextLength > 2000 Then
            Canias_info2.Text = ""
        End If
        Canias_info2.Text = info & vbCrLf & Canias_info2.Text

    End Sub

    ''' <summary>
    ''' Each tick writes the current time as an "Alive" value into the registry settings, which
    ''' gives a heartbeat. The indicator shows the flag state from before this tick: image 2 when
    ''' already active, image 0 otherwise. A tick that finds the flag False disables the start
    ''' button, sets the flag and starts Canias_RUN, unless Canias_run_aktiv reports a run already
    ''' in progress. Later ticks then only refresh the heartbeat and the indicator.
    ''' </summary>
    Private Sub Timer_Canias_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Canias.Tick
        'soll alle 10 sekunden aufgerufen werden ,ist auch zeitbegrenzung im timer properties
        SaveSetting("WELBETOR", "DUREP_V", "Alive", Format(Now, "hh:mm:ss"))
        If Canias_DB_aktiv = True Then
            ampel_canias(2)

        Else

            ampel_canias(0)

        End If
        If Canias_DB_aktiv = False Then
            Canias_start.Enabled = False

            Canias_DB_aktiv = True
            If Canias_run_aktiv = False Then
                Canias_RUN()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Turning the timer on is the only shown way to start the tick cycle that drives Canias_RUN.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        Timer_Canias.Enabled = True

    End Sub


    Private Sub Work_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Work.Click

    End Sub

    ''' <summary>
    ''' nr is used directly as the image index, so it must be a valid index in the image list
    ''' attached to Anzeige_Canias.
    ''' </summary>
    Private Sub ampel_canias(ByVal nr As Integer)

        Anzeige_Canias.ImageIndex = nr

    End Sub
    ''' <summary>
    ''' The offset of 3 keeps callers counting from 0, so nr 1 selects image 4.
    ''' </summary>
    Private Sub infoampel_canias(ByVal nr As Integer)
        'roter ampelstring gesperrt anythoig = 3 (nich alle freigeben sondern 3 für messstellen nnich funk,4 dateiname stimmt nicht , 5 msg box error ))

        Info_canias.ImageIndex = nr + 3


    End Sub

#Region "Schlussentscheidung"


    ''' <summary>
    ''' The Enter handlers in this region all follow one rule: char 13 moves focus to the next input
    ''' box, but only if that box is enabled. Otherwise focus stays on the unit combo box.
    ''' </summary>
    Private Sub CB_druck_gas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CB_druck_gas.KeyPress
        If e.KeyChar = Chr(13) Then
            If IB_Viskosität_gas.Enabled = True Then
                IB_Viskosität_gas.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' The overpressure unit box leads to the same viscosity field as the plain pressure unit box,
    ''' so both pressure variants share one path forward.
    ''' </summary>
    Private Sub CB_Ueberdruck_gas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CB_Ueberdruck_gas.KeyPress
        If e.KeyChar = Chr(13) Then
            If IB_Viskosität_gas.Enabled = True Then
                IB_Viskosität_gas.Focus()
            End If
        End If
    End Sub
    Private Sub CB_Viskosität_gas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CB_Viskosität_gas.KeyPress
        If e.KeyChar = Chr(13) Then
            If IB_Dichte_gas.Enabled = True Then
                IB_Dichte_gas.Focus()
            End If
        End If
    End Sub
    Private Sub CB_Dichte_gas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CB_Dichte_gas.KeyPress
        If e.KeyChar = Chr(13) Then
            If IB_Qmax_gas.Enabled = True Then
                IB_Qmax_gas.Focus()
            End If
        End If
    End Sub
    Private Sub CB_Temp_fl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CB_Temp_fl.KeyPress
        If e.KeyChar = Chr(13) Then
            If IB_Druck_fl.Enabled = True Then
                IB_Druck_fl.Focus()
            End If
        End If
    End Sub
    Private Sub CB_druck_fl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CB_druck_fl.KeyPress
        If e.KeyChar = Chr(13) Then
            If IB_Viskosität_fl.Enabled = True Then
                IB_Viskosität_fl.Focus()
            End If
        End If
    End Sub
    Private Sub CB_Ueberdruck_fl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CB_Ueberdruck_fl.KeyPress
        If e.KeyChar = Chr(13) Then
            If IB_Viskosität_fl.Enabled = True Then
                IB_Viskosität_fl.Focus()
            End If
        End If
    End Sub
    Private Sub CB_Viskosität_fl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CB_Viskosität_fl.KeyPress
        If e.KeyChar = Chr(13) Then
            If IB_Dichte_fl.Enabled = True Then
                IB_Dichte_fl.Focus()
            End If
        End If
    End Sub
    Private Sub CB_Dichte_fl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CB_Dichte_fl.KeyPress
        If e.KeyChar = Chr(13) Then
            If IB_Qmax_fl.Enabled = True Then
                IB_Qmax_fl.Focus()
            End If
        End If
    End Sub
    Private Sub CB_Temp_gas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CB_Temp_gas.KeyPress
        If e.KeyChar = Chr(13) Then
            If IB_Druck_gas.Enabled = True Then
                IB_Druck_gas.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unlike the other handlers, this one moves focus to the check button without testing whether
    ''' it is enabled.
    ''' </summary>
    Private Sub CB_DF_Einheit_gas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CB_DF_Einheit_gas.KeyPress
        If e.KeyChar = Chr(13) Then

            Prüfbutton_gas.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Liquid counterpart of the gas unit handler: Enter jumps straight to the liquid check button.
    ''' </summary>
    Private Sub CB_DF_Einheit_fl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CB_DF_Einheit_fl.KeyPress


        If e.KeyChar = Chr(13) Then

            prüfbutton_fl.Focus()
        End If
    End Sub
#End Region

    Private Sub L13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L13.Click

    End Sub


    ''' <summary>
    ''' The settings menu items share one pattern: read the stored value (empty if none), offer it
    ''' in an InputBox, and save the result. Pressing Cancel returns an empty string, and that empty
    ''' string is then stored.
    ''' </summary>
    Private Sub MenuItem14_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        Canias_SQL_Table = GetSetting("WELBETOR", "DUREP_V", "SQL_Table", "")
        Canias_SQL_Table = InputBox("SQL_Table ?", "Canias", Canias_SQL_Table)
        SaveSetting("WELBETOR", "DUREP_V", "SQL_Table", Canias_SQL_Table)

    End Sub

    ''' <summary>
    ''' Each click flips the operating-mode flag, shows or hides the matching panel, and builds a
    ''' new ODBC connection object from canias_serverstring. The connection is not opened here.
    ''' </summary>
    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click

        Canias_Betrieb = Not Canias_Betrieb
        Canias.Visible = Canias_Betrieb
        Dataconnector_drp7 = New OdbcConnection(canias_serverstring)

    End Sub

    ''' <summary>
    ''' Same read-prompt-save pattern as the table menu item, for the server name.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        Canias_SQL_server = GetSetting("WELBETOR", "DUREP_V", "SQL_Server", "")
        Canias_SQL_server = InputBox("SQL_Server ?", "Canias", Canias_SQL_server)
        SaveSetting("WELBETOR", "DUREP_V", "SQL_Server", Canias_SQL_server)

    End Sub

    ''' <summary>
    ''' Same read-prompt-save pattern, for the database name.
    ''' </summary>
    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
        Canias_SQL_DB = GetSetting("WELBETOR", "DUREP_V", "SQL_DB", "")
        Canias_SQL_DB = InputBox("SQL_DBname ?", "Canias", Canias_SQL_DB)
        SaveSetting("WELBETOR", "DUREP_V", "SQL_DB", Canias_SQL_DB)

    End Sub

    ''' <summary>
    ''' Same read-prompt-save pattern, for the user name.
    ''' </summary>
    Private Sub MenuItem15_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem15.Click
        Canias_Sql_Username = GetSetting("WELBETOR", "DUREP_V", "SQL_Username", "")
        Canias_Sql_Username = InputBox("SQL_Username ?", "Canias", Canias_Sql_Username)
        SaveSetting("WELBETOR", "DUREP_V", "SQL_Username", Canias_Sql_Username)

    End Sub

    ''' <summary>
    ''' Same read-prompt-save pattern, for the password value.
    ''' </summary>
    Private Sub MenuItem16_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click
        Canias_SQl_UserPW = GetSetting("WELBETOR", "DUREP_V", "SQL_UserPW", "")
        Canias_SQl_UserPW = InputBox("SQL_Passwort ?", "Canias", Canias_SQl_UserPW)
        SaveSetting("WELBETOR", "DUREP_V", "SQL_UserPW", Canias_SQl_UserPW)

    End Sub

    Private Sub AWL_Anzeigeteil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AWL_Anzeigeteil.Click


    End Sub

    Private Sub KH_ItemNr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KH_ItemNr.TextChanged

    End Sub

    Private Sub Label21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L_komNr.Click

    End Sub


    ''' <summary>
    ''' The order list opens only when SetupVAR.Kalibrierhaus is True and the panel is not already
    ''' showing.
    ''' </summary>
    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        '-----------------------------------------------------------------------
        'Anzeige der Bestellliste offener Positionen
        '-----------------------------------------------------------------------
        If SetupVAR.Kalibrierhaus = False Or Bestell_Verwaltung.Visible = True Then
        Else
            ' Anbinden_Uebergabe_von_V_offen returns the number of open rows. If there are none,
            ' nothing is bound and the panel stays hidden.
            If Anbinden_Uebergabe_von_V_offen() > 0 Then
                CB_KundenNr.DisplayMember = ("KundenNr")
                CB_KundenNr.DataSource = Dataview_Uebergabe_von_V
                Bestell_Verwaltung.Visible = True
                Dim ua As Integer
            End If
        End If

    End Sub

    ''' <summary>
    ''' selind keeps the chosen row index for Button15_Click. The Count check skips the row lookup
    ''' when the view is empty.
    ''' </summary>
    Private Sub CB_KundenNr_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_KundenNr.SelectedIndexChanged
        selind = CB_KundenNr.SelectedIndex
        If Dataview_Uebergabe_von_V.Count > 0 Then
            ' The text box gets the trimmed "komnummer" column of the chosen row.
            TextBox1.Text = Trim(" " + Dataview_Uebergabe_von_V.Item(selind).Row("komnummer"))
            Button15.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Any typing in the customer box clears the number and disables Button15. A row therefore has
    ''' to be selected again before Button15 can act.
    ''' </summary>
    Private Sub CB_KundenNr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_KundenNr.TextChanged
        TextBox1.Text = ""
        Button15.Enabled = False
    End Sub

    ''' <summary>
    ''' Sends the row index from the last selection and the current number text, together with the
    ''' shared fields t2 and t3, to Zeile_UE_V_ändern2. It then reloads the open rows: the combo box
    ''' is rebound if rows remain, and a notice text is shown if none do.
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        t1 = TextBox1.Text
        Zeile_UE_V_ändern2(selind, t1, t2, t3)
        If Anbinden_Uebergabe_von_V_offen() > 0 Then
            CB_KundenNr.DisplayMember = ("KundenNr")
            CB_KundenNr.DataSource = Dataview_Uebergabe_von_V
        Else
            CB_KundenNr.Text = "Keine Offene Aufträge"

        End If
        Dim ua As Integer

    End Sub

    Private Sub MenuItem17_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    ''' <summary>
    ''' Editing the relative density removes the error marking that Fehler_Textbox_freigeben manages
    ''' for this box.
    ''' </summary>
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IB_Dichte_rel_gas.TextChanged

        Fehler_Textbox_freigeben(IB_Dichte_rel_gas)
    End Sub

    ''' <summary>
    ''' Both branches call Kontrolle_Focus the same way, with the density format and IB_Qmax_gas as
    ''' the next box. Enter also starts werte_prüfen_neu for the gas side.
    ''' </summary>
    Private Sub IB_Dichte_rel_gas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles IB_Dichte_rel_gas.KeyPress
        If SetupVAR.Kalibrierhaus Then
            Kontrolle_Focus(e, IB_Dichte_rel_gas, Format_Dichte_gas, IB_Qmax_gas)
        Else
            Kontrolle_Focus(e, IB_Dichte_rel_gas, Format_Dichte_gas, IB_Qmax_gas)
        End If
        If e.KeyChar = Chr(13) Then
            werte_prüfen_neu(gas)
        End If
    End Sub

    ''' <summary>
    ''' Runs only for a manually entered medium. Blank boxes are not parsed, so DRP_Eingabe keeps
    ''' its earlier values for them. In the Kalibrierhaus branch an operating density typed by the
    ''' user wins over the derived one. In the other branch the operating and normal densities are
    ''' always recomputed from the relative density.
    ''' </summary>
    Private Sub IB_Dichte_rel_gas_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles IB_Dichte_rel_gas.LostFocus
        If DRP_Eingabe.Medium_Hand = True Then
            KundeIB = False
            If SetupVAR.Kalibrierhaus Then
                If IB_Dichte_rel_gas.Text <> "" Then
                    DRP_Eingabe.Dichte_rel = Double.Parse(IB_Dichte_rel_gas.Text)
                End If
                If IB_Dichte_gas.Text <> "" Then
                    DRP_Eingabe.Dichte = Double.Parse(IB_Dichte_gas.Text)
                End If
                ' OrElse ensures CDbl never runs on an empty box. If Dichte_rel is 0, nothing is
                ' derived and the parsed values stand.
                If (IB_Dichte_gas.Text = "" OrElse CDbl(IB_Dichte_gas.Text) = 0) And (DRP_Eingabe.Dichte_rel <> 0) Then
                    ' The derived density is only filled in when the operating density box reads 0
                    ' or is empty and a relative density exists.
                    ' The divisor comes from Umrechnung_Bezug_Betrieb for the selected Bezug_ID.
                    ' If it returns 2, a Dichte_rel of 1.2 gives Dichte 0.6.
                    DRP_Eingabe.Dichte = (1 / Umrechnung_Bezug_Betrieb(DRP_Eingabe.Temperatur_Bezug, DRP_Eingabe.Druck_Bezug, Temp_rel_C(DRP_Eingabe.Bezug_ID), Druck_rel_bar(DRP_Eingabe.Bezug_ID))) * DRP_Eingabe.Dichte_rel
                    ' The normal density uses 0 °C and 1.013 bar as the operating state in the
                    ' same conversion. If the factor there is 1.25, a Dichte_rel of 1.0 gives
                    ' Dichte_IN 0.8.
                    DRP_Eingabe.Dichte_IN = (1 / Umrechnung_Bezug_Betrieb(0, 1.013, Temp_rel_C(DRP_Eingabe.Bezug_ID), Druck_rel_bar(DRP_Eingabe.Bezug_ID))) * DRP_Eingabe.Dichte_rel
                    Fülle_textbox_sig(IB_Dichte_gas, DRP_Eingabe.Dichte, Format_sig_Dichte)

                    Fülle_textbox_sig(IB_Dichte_IN_gas, DRP_Eingabe.Dichte_IN, Format_sig_Dichte)
                    Fülle_textbox_sig(IB_Dichte_rel_gas, DRP_Eingabe.Dichte_rel, Format_sig_Dichte)

                End If
                ' All three boxes are rewritten whether or not anything was derived, so the shown
                ' values always use the significant-digit format Format_sig_Dichte.
                Fülle_textbox_sig(IB_Dichte_gas, DRP_Eingabe.Dichte, Format_sig_Dichte)
                Fülle_textbox_sig(IB_Dichte_IN_gas, DRP_Eingabe.Dichte_IN, Format_sig_Dichte)
                Fülle_textbox_sig(IB_Dichte_rel_gas, DRP_Eingabe.Dichte_rel, Format_sig_Dichte)

            Else
                ' Outside the calibration house, the normal density box is read first and then
                ' overwritten by the recomputation below.
                If IB_Dichte_IN_gas.Text <> "" Then
                    DRP_Eingabe.Dichte_IN = Double.Parse(IB_Dichte_IN_gas.Text)
                End If

                If IB_Dichte_rel_gas.Text <> "" Then
                    DRP_Eingabe.Dichte_rel = Double.Parse(IB_Dichte_rel_gas.Text)
                End If
                ' Here the operating density is always derived from Dichte_rel, so any value typed
                ' into IB_Dichte_gas is replaced.
                DRP_Eingabe.Dichte = (1 / Umrechnung_Bezug_Betrieb(DRP_Eingabe.Temperatur_Bezug, DRP_Eingabe.Druck_Bezug, Temp_rel_C(DRP_Eingabe.Bezug_ID), Druck_rel_bar(DRP_Eingabe.Bezug_ID))) * DRP_Eingabe.Dichte_rel
                DRP_Eingabe.Dichte_IN = (1 / Umrechnung_Bezug_Betrieb(0, 1.013, Temp_rel_C(DRP_Eingabe.Bezug_ID), Druck_rel_bar(DRP_Eingabe.Bezug_ID))) * DRP_Eingabe.Dichte_rel

                Fülle_textbox_sig(IB_Dichte_gas, DRP_Eingabe.Dichte, Format_sig_Dichte)

                Fülle_textbox_sig(IB_Dichte_IN_gas, DRP_Eingabe.Dichte_IN, Format_sig_Dichte)
                Fülle_textbox_sig(IB_Dichte_rel_gas, DRP_Eingabe.Dichte_rel, Format_sig_Dichte)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Bezug_ID selects the reference temperature and pressure through Temp_rel_C and
    ''' Druck_rel_bar.
    ''' </summary>
    Private Sub CB_Bezug_gas_rel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Bezug_gas_rel.SelectedIndexChanged
        'bezug für Länderspesifisches sonst Bezug von Eingabebox Vorgabe
        Dim a As Integer

        DRP_Eingabe.Bezug_ID = CB_Bezug_gas_rel.SelectedIndex
        ' The label text is the normal-density label, a space, the combo text before the first
        ' "(", and a colon. For "AB (x)", a = 4 and Mid returns "AB ", which gives a label ending
        ' in " AB :". If "(" is missing or is the first character, the whole text is used.
        a = InStr(1, CB_Bezug_gas_rel.Text, "(")
        If a > 1 Then
            DRP_Eingabe.DBL_Dichte_rel = DRP_Eingabe.DBL_Dichte_iN + " " + Mid(CB_Bezug_gas_rel.Text, 1, a - 1) & ":"
        Else
            DRP_Eingabe.DBL_Dichte_rel = DRP_Eingabe.DBL_Dichte_iN + " " + CB_Bezug_gas_rel.Text & ":"
        End If
        ' This multiplies by the factor that the LostFocus handler divides by, so converting there
        ' and back reproduces Dichte_IN.
        DRP_Eingabe.Dichte_rel = (Umrechnung_Bezug_Betrieb(0, 1.013, Temp_rel_C(DRP_Eingabe.Bezug_ID), Druck_rel_bar(DRP_Eingabe.Bezug_ID))) * DRP_Eingabe.Dichte_IN
        Fülle_textbox_sig(IB_Dichte_rel_gas, DRP_Eingabe.Dichte_rel, Format_sig_Dichte)
        IB_Qmax_gas.Focus()
    End Sub

    Private Sub CB1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB1.CheckedChanged

    End Sub


    Private Sub LB_Bezug_gas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LB_Bezug_gas.Click

    End Sub


    Private Sub Button11_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button11.VisibleChanged

    End Sub

    ''' <summary>
    ''' Copies all eleven header boxes into DRP_Eingabe at once. Leaving any box that calls this
    ''' method also refreshes the other ten fields.
    ''' </summary>
    Private Sub KH_aktuell()
        DRP_Eingabe.KH_kom = KH_kom.Text
        DRP_Eingabe.KH_suche = KH_Suchfeld.Text
        DRP_Eingabe.KH_pos = KH_pos.Text
        DRP_Eingabe.KH_upos = KH_uPos.Text
        DRP_Eingabe.KH_TAGNr = KH_TAGNr.Text
        DRP_Eingabe.KH_HartTagNr = KH_HartTagNr.Text
        DRP_Eingabe.KH_ItemNr = KH_ItemNr.Text
        DRP_Eingabe.KH_Serial = KH_Serial.Text
        DRP_Eingabe.KH_MSCODE1 = KH_MSCODE1.Text
        DRP_Eingabe.KH_MSCODE2 = KH_MSCODE2.Text
        DRP_Eingabe.KH_Bemerkung = KH_Bemerkung.Text

    End Sub

    Private Sub KH_pos_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KH_pos.TextChanged

    End Sub

    Private Sub KH_Suchfeld_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KH_Suchfeld.TextChanged


    End Sub

    ''' <summary>
    ''' The header LostFocus handlers below all call KH_aktuell, so DRP_Eingabe is up to date as
    ''' soon as focus leaves one of these boxes.
    ''' </summary>
    Private Sub KH_Suchfeld_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles KH_Suchfeld.LostFocus
        KH_aktuell()

    End Sub

    Private Sub KH_Serial_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles KH_Serial.LostFocus
        KH_aktuell()
    End Sub

    Private Sub KH_MSCODE2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles KH_MSCODE2.LostFocus
        KH_aktuell()
    End Sub

    Private Sub KH_MSCODE1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles KH_MSCODE1.LostFocus
        KH_aktuell()
    End Sub

    Private Sub KH_ItemNr_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles KH_ItemNr.LostFocus
        KH_aktuell()
    End Sub
    Private Sub KH_HartTagNr_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles KH_HartTagNr.LostFocus
        KH_aktuell()
    End Sub


    Private Sub KH_Bemerkung_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles KH_Bemerkung.LostFocus
        KH_aktuell()
    End Sub


    Private Sub Bestell_Verwaltung_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bestell_Verwaltung.SelectedIndexChanged


    End Sub

    ''' <summary>
    ''' Starts the XML export, which asks for a file name itself.
    ''' </summary>
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        XLM_Export_routine()

    End Sub


    ''' <summary>
    ''' Hides the order list panel. PictureBox3_Click can open it again.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Bestell_Verwaltung.Visible = False

    End Sub

    ''' <summary>
    ''' On Error covers creating the directory, filling the dataset in xml_einfügen, and writing the
    ''' file. Any failure there ends in a message that shows XML_Path. xml_name and xml_counter
    ''' persist between calls and suggest the next file name.
    ''' </summary>
    Private Sub XLM_Export_routine()
        On Error GoTo Error_XML
        Dim xml_path_info As System.IO.DirectoryInfo
        ' übertragung aus datenbank in XML_Dataset
        xml_path_info = New System.IO.DirectoryInfo(XML_Path)
        If Not xml_path_info.Exists Then xml_path_info.Create()
        xml_einfügen()
        ' vor aufruf des abfragefensters name xml-datei aus letzten eingaben vorgeben
        If xml_name = "" Then
            xml_name = "standard"
            xml_counter = 1

        End If
        ' Str gives a positive number a leading space, and Trim removes it, so counter 1 is shown
        ' as "standard-1".
        xml_name = InputBox("Filename ?", "Create XML-File to use in SAP ", xml_name + "-" + Str(xml_counter).Trim())
        ' Cancel or an empty name leaves without writing and without raising the counter. Because
        ' xml_name is now empty, the next call starts again at "standard-1".
        If xml_name = "" Then Exit Sub
        xml_counter = xml_counter + 1
        Dataset_IO.WriteXml(XML_Path + "\" + xml_name + ".xml")

        ' After writing, the name is cut back to the text before the first "-", so accepting
        ' "standard-1" makes the next suggestion "standard-2". A name without a hyphen, or one
        ' that starts with one, is kept whole and the counter becomes 2. So "pump" leads to the
        ' suggestion "pump-2".
        If InStr(xml_name, "-") > 1 Then
            xml_name = Mid(xml_name, 1, InStr(xml_name, "-") - 1)
        Else
            xml_counter = 2
        End If

        Exit Sub

Error_XML:

        MsgBox("Error XML path (" + XML_Path.ToString + ")")

        Exit Sub

    End Sub

    Private Sub Laden_nach_drp_eingabe()

    End Sub

    ''' <summary>
    ''' The clipboard copy happens first, so it remains even if the file step is cancelled or fails.
    ''' </summary>
    Private Sub BT_XML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_XML.Click
        '------------------------------------------------------------------------
        '   Übertragung auf Textclip und in Textdatei speichern
        '------------------------------------------------------------------------
        send_to_clipboard()
        ' save as abfrage wie bei XML Routine 
        Dim eingabe1 As String
        Dim xml_path_info As DirectoryInfo
        ' Creating the directory and writing the file share one Catch: any exception in either
        ' ends in the same message and an early exit.
        Try

            '  Speichern unterText

            xml_path_info = New System.IO.DirectoryInfo(path_sap)
            If Not xml_path_info.Exists Then xml_path_info.Create()

            ' The file name is taken from the trimmed input. An empty or blank entry, which
            ' includes Cancel, writes no file.
            eingabe1 = InputBox("write sizing result to textfile ", "filename ?", "SAP", , )
            If eingabe1.Trim = "" Then Exit Sub

            ' StreamWriter creates the file or overwrites an existing file of the same name, and
            ' writes the text of the Textclip box.
            Dim strm1 As StreamWriter = New StreamWriter(path_sap + "\" + eingabe1.Trim + ".txt")
            strm1.Write(Textclip.Text)
            strm1.Close()
        Catch

            MsgBox("Error writing SAP.TXT   sub BT_SAP_CLICK ")
            Exit Sub

        End Try


    End Sub

    Private Sub KH_uPos_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KH_uPos.TextChanged

    End Sub

    Private Sub KomnummerTab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KomnummerTab.Click

    End Sub

    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage1.Click

    End Sub

    Private Sub LI_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LI_0.Click

    End Sub

    ''' <summary>
    ''' Does nothing in Canias_Betrieb mode or while Laden is set, so loading a dataset does not
    ''' trigger medium lookups. Medium handling runs only while Start_ok is False. A medium found by
    ''' Medium_vorhanden outside the calibration house gets its default temperature and pressure.
    ''' Otherwise the medium is treated as manual.
    ''' </summary>
    Private Sub TXT_Medium_GAS_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_Medium_GAS.LostFocus
        If Canias_Betrieb Then

            Exit Sub
        End If
        If Laden Then
            Exit Sub
        End If

        If Start_ok = False Then
            DRP_Eingabe.Messstoff_TXT = TXT_Medium_GAS.Text

            Werte_prüfen_temp(DRP_Eingabe.Messstoff_Gas)                          'prüfen ob messtoff_Fehler_nr schon gesetzt transfer wird temporär deaktiviert
            If Medium_vorhanden(DRP_Eingabe.Messstoff_TXT) And SetupVAR.Kalibrierhaus = False Then
                DRP_Eingabe.Medium_Hand = False

                '-----Temperatur und Druck vorgabe-------------
                IB_Temp_gas.Text = DRP_Eingabe.Messstoff_Vorgabe_Temp.ToString
                ' The defaults are written to the boxes and then parsed back, so DRP_Eingabe holds
                ' values even if the user never edits these fields.
                IB_Druck_gas.Text = DRP_Eingabe.Messstoff_Vorgabe_Druck.ToString
                'wert vorgabe, wenn keine Eingabe erfolgt 2008316
                DRP_Eingabe.Druck = Double.Parse(IB_Druck_gas.Text.Trim)
                DRP_Eingabe.Temperatur = Double.Parse(IB_Temp_gas.Text.Trim)
                '----------------------------------------------

                Werte_prüfen_temp(DRP_Eingabe.Messstoff_Gas)                          'prüfen ob weite eingaben erforderlich

                ' The viscosity and temperature units go back to their first entry, which the
                ' database defaults assume.
                CB_Viskosität_gas.SelectedIndex = 0

                CB_Temp_gas.SelectedIndex = 0 '20081216 bei altem kh und Temp min > 0 fehler bei Berechnung
                ' The normal and relative density unit labels follow the unit currently chosen in
                ' CB_Dichte_gas.
                LB_Dichte_gas_IN_EINH.Text = CB_Dichte_gas.Text
                LB_Dichte_gas_rel_EINH.Text = CB_Dichte_gas.Text
                ' If the medium check reports an error number, the messages are shown with the
                ' medium's temperature limits. The temperature is then reset to the minimum in the
                ' first unit and checked again.
                If DRP_Eingabe.Messstoff_Fehler_nr > 0 Then
                    Meldungen_Löschen()

                    Meldungen_Anzeigen(DRP_Eingabe.Messstoff_Fehler_nr, DRP_Eingabe.Medium_Temp_min, DRP_Eingabe.Medium_Temp_max)
                    IB_Temp_gas.Focus()
                    Meldungen_Fenster_aktiv()
                    IB_Temp_gas.Text = DRP_Eingabe.Medium_Temp_min.ToString
                    CB_Temp_gas.SelectedIndex = 0
                    Werte_prüfen_temp(DRP_Eingabe.Messstoff_Gas)
                End If

                ' Only runs for a medium found in the database: the reference list is filtered for
                ' it, and in normal mode the database sync and vapour-pressure check follow.
                Auswahlliste_anbinden_bezug() 'filterung bzüglich des aktuellen Items
                If SetupVAR.Kalibrierhaus = False Then
                    Medium_db_Abgleich()
                End If
                If SetupVAR.Kalibrierhaus = False Then
                    pruefung_auf_Dampfdruck()
                End If

            Else
                DRP_Eingabe.Medium_Hand = True

            End If

            ' Hand_gas runs for both outcomes, and drp_eingabe_nach_form then copies the settled
            ' values back to the controls.
            Hand_gas()
            drp_eingabe_nach_form(DRP_Eingabe.Messstoff_Gas)
        End If
        ' This sits outside the Start_ok check, so a manual medium always leaves viscosity, all
        ' three density boxes and Dichte_rel at 0. Values from a previous medium therefore do not
        ' carry over.
        If DRP_Eingabe.Medium_Hand Then
            IB_Viskosität_gas.Text = 0
            IB_Dichte_gas.Text = 0
            IB_Dichte_IN_gas.Text = 0
            IB_Dichte_rel_gas.Text = 0
            DRP_Eingabe.Dichte_rel = 0
        End If

    End Sub


    Private Sub TXT_Medium_GAS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_Medium_GAS.TextChanged


    End Sub

    ''' <summary>
    ''' Handled stops the Enter key from reaching the text box. Focus moves on and the temperature
    ''' text is selected, but only when that box is both enabled and visible.
    ''' </summary>
    Private Sub TXT_Medium_GAS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_Medium_GAS.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            If IB_Temp_gas.Enabled = True And IB_Temp_gas.Visible = True Then
                IB_Temp_gas.Focus()
                IB_Temp_gas.SelectAll()
            End If
        End If


    End Sub

    ''' <summary>
    ''' Selecting all on click lets a new medium name replace the old one directly.
    ''' </summary>
    Private Sub TXT_Medium_GAS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_Medium_GAS.Click
        TXT_Medium_GAS.SelectAll()

    End Sub

    Private Sub TXT_MEDIUM_FL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_MEDIUM_FL.TextChanged

    End Sub

    ''' <summary>
    ''' Liquid counterpart of the gas handler, with three differences: the name is trimmed before
    ''' lookup, the pressure unit is also reset, and the density unit labels are not touched.
    ''' </summary>
    Private Sub TXT_MEDIUM_FL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_MEDIUM_FL.LostFocus
        If Canias_Betrieb Then

            Exit Sub
        End If
        If Laden Then
            Exit Sub
        End If

        If Start_ok = False Then
            DRP_Eingabe.Messstoff_TXT = TXT_MEDIUM_FL.Text.Trim
            Werte_prüfen_temp(DRP_Eingabe.Messstoff_Gas)                                      'prüfen ob messtoff_Fehler_nr schon gesetzt transfer wird temporär deaktiviert
            If Medium_vorhanden(DRP_Eingabe.Messstoff_TXT) And SetupVAR.Kalibrierhaus = False Then

                DRP_Eingabe.Medium_Hand = False
                '-----Temperatur und Druck vorgabe-------------
                IB_Temp_fl.Text = DRP_Eingabe.Messstoff_Vorgabe_Temp.ToString
                IB_Druck_fl.Text = DRP_Eingabe.Messstoff_Vorgabe_Druck.ToString
                'wert vorgabe, wenn keine Eingabe erfolgt 2008316
                DRP_Eingabe.Druck = Double.Parse(IB_Druck_fl.Text.Trim)
                DRP_Eingabe.Temperatur = Double.Parse(IB_Temp_fl.Text.Trim)
                '----------------------------------------------
                Werte_prüfen_temp(DRP_Eingabe.Messstoff_Gas)                          'prüfen ob weite eingaben erforderlich

                CB_Viskosität_fl.SelectedIndex = 0
                CB_druck_fl.SelectedIndex = 0
                CB_Temp_fl.SelectedIndex = 0 '20081216 bei altem kh und Temp min > 0 fehler bei Berechnung
                If DRP_Eingabe.Messstoff_Fehler_nr > 0 Then
                    Meldungen_Löschen()
                    Meldungen_Anzeigen(DRP_Eingabe.Messstoff_Fehler_nr, DRP_Eingabe.Medium_Temp_min, DRP_Eingabe.Medium_Temp_max)
                    IB_Temp_fl.Focus()
                    Meldungen_Fenster_aktiv()
                    IB_Temp_fl.Text = DRP_Eingabe.Medium_Temp_min.ToString
                    CB_Temp_fl.SelectedIndex = 0

                    CB_Viskosität_fl.SelectedIndex = 0
                    CB_druck_fl.SelectedIndex = 0
                    Werte_prüfen_temp(DRP_Eingabe.Messstoff_Gas)
                End If
                Auswahlliste_anbinden_bezug() 'filterung bzüglich des aktuellen Items
                If SetupVAR.Kalibrierhaus = False Then
                    Medium_db_Abgleich()
                End If
                If SetupVAR.Kalibrierhaus = False Then
                    pruefung_auf_Dampfdruck()
                End If

            Else
                DRP_Eingabe.Medium_Hand = True


            End If

            Hand_fl()
            drp_eingabe_nach_form(DRP_Eingabe.Messstoff_Gas)
        End If
        ' For a manual liquid only viscosity and density are zeroed. The liquid side has no
        ' relative density.
        If DRP_Eingabe.Medium_Hand Then
            IB_Viskosität_fl.Text = 0
            IB_Dichte_fl.Text = 0


        End If
    End Sub


    ''' <summary>
    ''' Same Enter handling as the gas medium box: the key is consumed, and focus moves to the
    ''' liquid temperature only when that box is enabled and visible.
    ''' </summary>
    Private Sub TXT_MEDIUM_FL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_MEDIUM_FL.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            If IB_Temp_fl.Enabled = True And IB_Temp_fl.Visible = True Then ' geändert 20080118
                IB_Temp_fl.Focus()
                IB_Temp_fl.SelectAll()
            End If


        End If
    End Sub

    Private Sub TXT_MEDIUM_FL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_MEDIUM_FL.Click
    End Sub

End Class 'oberfläche
