' Prepares the main window at start-up and holds a few helpers that the input pages use.
' Form1_Load reads command-line arguments and registry values, finds the database folder, and
' writes paths and database indexes back to the registry. It then binds the databases and views,
' picks a screen layout, and fills the input page with gas defaults. The order matters: databases
' must be bound before views, lists and language texts, and the product is switched only after the
' gas page is set. The timer enabled last continues start-up once Load has returned.
#Region "Imports"

Imports System.IO
Imports Oberfläche.standard
Imports Oberfläche.Datenbanken
Imports Oberfläche.IO_Interface
Imports Oberfläche.PDF_ausgabe
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports System.Threading
Imports System.Drawing.Printing

#End Region

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every position and size comes from the first row of DataView_Screen, so that view must hold
    ''' at least one row. TabAusgabe and Bestell_Verwaltung get the same coordinates and therefore
    ''' lie on top of each other.
    ''' </summary>
    Private Sub Screen_Anpassen()
        TabControl1.Top = DataView_Screen.Item(0).Row("TAB_EIN_y")
        TabControl1.Left = DataView_Screen.Item(0).Row("TAB_EIN_x")
        TabAusgabe.Top = DataView_Screen.Item(0).Row("TAB_AUS_y")
        TabAusgabe.Left = DataView_Screen.Item(0).Row("TAB_AUS_x")
        Bestell_Verwaltung.Top = DataView_Screen.Item(0).Row("TAB_AUS_y")
        Bestell_Verwaltung.Left = DataView_Screen.Item(0).Row("TAB_AUS_x")
        Tab_Ausgabe_RM.Top = DataView_Screen.Item(0).Row("FENBERIX_Y")
        Tab_Ausgabe_RM.Left = DataView_Screen.Item(0).Row("FENBERIX_x")
        Info_box.Top = DataView_Screen.Item(0).Row("MASSINFO_y")
        Info_box.Left = DataView_Screen.Item(0).Row("MASSINFO_x")
        PictureBox1.Top = DataView_Screen.Item(0).Row("BILD_y")
        PictureBox1.Left = DataView_Screen.Item(0).Row("BILD_x")
        PictureBox3.Top = DataView_Screen.Item(0).Row("ROTA_y")
        PictureBox3.Left = DataView_Screen.Item(0).Row("ROTA_x")
        PictureBox4.Height = DataView_Screen.Item(0).Row("Button_h")
        Me.Width = DataView_Screen.Item(0).Row("max_x")
        Me.Height = DataView_Screen.Item(0).Row("max_y")
    End Sub


    ''' <summary>
    ''' Returns True only when a warning was shown. For a liquid, the warning shows when the
    ''' reference pressure is at or below the saturation vapour pressure (message 37). For a gas, it
    ''' shows only when the temperature is below the critical temperature and the pressure is above
    ''' the saturation pressure (message 38). Example: a gas below its critical temperature at
    ''' pressure 5 with saturation pressure 3 gives True. Messstoff_Gas lets at most one branch run,
    ''' and each branch focuses the matching check button.
    ''' </summary>
    Private Function pruefung_auf_Dampfdruck() As Boolean
        Dim test As Boolean = False
        If DRP_Eingabe.Messstoff_Gas = False Then
            If DRP_Eingabe.Druck_Bezug <= DRP_Eingabe.Medium_Sat_Dampfdruck Then
                Meldungen_Löschen()
                Meldungen_Anzeigen(37, 0, 0)
                prüfbutton_fl.Focus()
                test = True
                Meldungen_Fenster_aktiv()
            End If
        End If
        If DRP_Eingabe.Messstoff_Gas = True Then
            If DRP_Eingabe.Temperatur_Bezug < DRP_Eingabe.Medium_Krit_Temp Then
                If DRP_Eingabe.Druck_Bezug > DRP_Eingabe.Medium_Sat_Dampfdruck Then
                    Meldungen_Löschen()
                    Meldungen_Anzeigen(38, 0, 0)
                    Prüfbutton_gas.Focus()
                    test = True
                    Meldungen_Fenster_aktiv()
                End If
            End If

        End If
        pruefung_auf_Dampfdruck = test
    End Function


    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Banner.Click
    End Sub

    'Logik & Programmablauf

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Cleared before the databases are bound, so the value stored under DB_INDEX_Fenberix
        ' further down is whatever Datenbanken_Anbinden leaves in it.
        DB_version5 = ""

        ' Runs before the POS_Tab_* tables are read below at index akt_dpi.
        Positionen_festlegen()

        'Pictureboxen ausrichten
        Canias.Top = 160
        Canias.Left = 10


        'cursor verändern
        Me.Cursor = Cursors.WaitCursor

        Rotameter_Startup_gas = 1
        Rotameter_Startup_FL = 2

        TabControl1.Top = POS_Tab_eingabe(akt_dpi).y
        TabControl1.Left = POS_Tab_eingabe(akt_dpi).x
        TabAusgabe.Top = POS_Tab_Ausgabe(akt_dpi).y
        TabAusgabe.Left = POS_Tab_Ausgabe(akt_dpi).x
        Bestell_Verwaltung.Top = POS_Tab_Ausgabe(akt_dpi).y
        Bestell_Verwaltung.Left = POS_Tab_Ausgabe(akt_dpi).x

        Tab_Ausgabe_RM.Top = POS_Tab_RMASS(akt_dpi).y
        Tab_Ausgabe_RM.Left = POS_Tab_RMASS(akt_dpi).x
        Info_box.Top = POS_Tab_RMAS_info(akt_dpi).y
        Info_box.Left = POS_Tab_RMAS_info(akt_dpi).x

        PictureBox1.Top = POS_Tab_Bild(akt_dpi).y
        PictureBox1.Left = POS_Tab_Bild(akt_dpi).x

        Info3.Top = 156
        Info3.Left = 12
        Info4.Top = 156
        Info4.Left = 12

        'surrogat variable fenberix wählen
        Rotameter_incl = True
        Fenberix_incl = True

        Canias_Betrieb = False

        ' GetCommandLineArgs also returns the program path as its first element, and that element
        ' matches no case. Matching is exact and case-sensitive, which is why both spellings are
        ' listed. If both "1" and "2" are passed, the later argument wins.
        Dim cmdline() As String
        cmdline = System.Environment.GetCommandLineArgs()
        For Each cmdpara As String In cmdline
            Select Case cmdpara

                Case "sap"
                    Canias_Betrieb = True

                Case "SAP"
                    Canias_Betrieb = True

                Case "C"
                    Canias_Betrieb = True
                Case "c"
                    Canias_Betrieb = True

                Case "1"
                    Rotameter_incl = True
                    Fenberix_incl = False

                Case "2"
                    Rotameter_incl = False
                    Fenberix_incl = True

            End Select
        Next

        ' From here on, the registry value SAPAUTO decides Canias_Betrieb; only "1" turns it on,
        ' and a missing value gives False. The notify icon, Button13 and the Canias picture follow
        ' it.
        Canias_Betrieb = GetSetting("welbetor", "Durep_V", "SAPAUTO", "") = "1"
        NotifyIcon1.Visible = Canias_Betrieb

        start_aktiv = True

        Button13.Visible = Canias_Betrieb
        Canias.Visible = Canias_Betrieb



        'zu prüfendes Papiermodelle:

        Dim Margins As Printing.Margins

        ' Margins are in hundredths of an inch, so 39 is about 1 cm at the left and right, and 59
        ' is about 1.5 cm at the top and bottom.
        Margins = PrintDocument1.DefaultPageSettings.Margins

        With Margins

            ' Change the margins
            .Left = 39
            .Right = 39
            .Top = 59
            .Bottom = 59
        End With

        ' All three dialogs share PrintDocument1, so page setup choices carry over to preview and
        ' printing.
        PageSetupDialog1.Document = PrintDocument1
        PrintDialog1.Document = PrintDocument1
        PrintPreviewDialog1.Document = PrintDocument1

        path_sap = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\SAP"
        ' Prefers a db folder in the current directory; if that folder does not exist, the db
        ' folder under a DUREP subfolder of the same directory is used.
        pfad_DB = System.IO.Directory.GetCurrentDirectory.ToString.Trim + "\db\"
        Dim fordner2 As DirectoryInfo
        fordner2 = New DirectoryInfo(pfad_DB)
        Try

            If fordner2.Exists Then

                Exit Try
            Else
                pfad_DB = System.IO.Directory.GetCurrentDirectory.ToString.Trim + "\DUREP\db\"

            End If


        Catch
            MsgBox("ERROR find Databases")
            Exit Try
        End Try

        ' Registry key names are case-insensitive, so these writes to "WELBETOR"/"DUREP_V" land in
        ' the same keys that the "welbetor"/"Durep_V" reads use.
        SaveSetting("WELBETOR", "DUREP_V", "DATABASE", pfad_DB)
        SaveSetting("WELBETOR", "DUREP_V", "Programm", System.IO.Directory.GetCurrentDirectory.ToString.Trim + "\")
        SaveSetting("WELBETOR", "DUREP_V", "SAP", path_sap + "\")

        Status_Zeile.Text = "connect database"

        ' While it is shown, balkenprozent is raised and Application.DoEvents is called, which
        ' lets pending window messages run so the display can repaint during loading on the UI
        ' thread.
        anzeige.Show()

        ' The SQL connection settings come from the registry and are empty strings when they have
        ' never been stored.
        Canias_SQL_server = GetSetting("welbetor", "Durep_V", "SQL_Server", "")
        Canias_SQL_DB = GetSetting("welbetor", "Durep_V", "SQL_DB", "")
        Canias_SQL_Table = GetSetting("welbetor", "Durep_V", "SQL_Table", "")
        Canias_Sql_Username = GetSetting("welbetor", "Durep_V", "SQL_Username", "")
        Canias_SQl_UserPW = GetSetting("welbetor", "Durep_V", "SQL_UserPW", "")
        XML_Path = GetSetting("welbetor", "Durep_V", "XMLPath", "")

        ' On first use, XMLPath defaults to the SAP folder. It is stored without a trailing
        ' backslash, unlike the SAP value written above, and is read again so that XML_Path holds
        ' the stored value.
        If XML_Path = "" Then
            SaveSetting("WELBETOR", "DUREP_V", "XMLPath", path_sap)
        End If

        XML_Path = GetSetting("welbetor", "Durep_V", "XMLPath", "")
        ' The language chosen last (Sprache_wechseln stores it) is taken before the texts are bound.
        Sprache = Val(GetSetting("welbetor", "Durep_V", "Sprache", "0"))

        Datenbanken_Anbinden()

        ' These writes must follow Datenbanken_Anbinden because they store the database indexes
        ' that it sets.
        SaveSetting("WELBETOR", "DUREP_V", "DB_INDEX_Rotameter", DB_Version)
        SaveSetting("WELBETOR", "DUREP_V", "DB_INDEX_Fenberix", DB_version5)
        SaveSetting("WELBETOR", "DUREP_V", "DB_INDEX_Einheiten", DB_Version2)
        SaveSetting("WELBETOR", "DUREP_V", "DB_INDEX_Messstoffe", DB_Version3)
        SaveSetting("WELBETOR", "DUREP_V", "Programm_Version", "Vers. 3.7")
        SaveSetting("WELBETOR", "DUREP_V", "USER", "Z")


        Dim ph = System.IO.Directory.GetCurrentDirectory.ToString.Trim

        balkenprozent = 95
        Application.DoEvents()

        views_erstellen()

        Dim DisplayResolution As Size = System.Windows.Forms.SystemInformation.PrimaryMonitorSize
        Dim i As Integer = DisplayResolution.Height
        Dim i2 As Integer = DisplayResolution.Width

        ' A primary screen exactly 800 pixels wide always gets the DPI=800 layout. Otherwise the
        ' SCREEN setting "2" selects DPI=120, and any other value selects DPI=96. Example: 1280
        ' wide with SCREEN unset gives DPI=96.
        If i2 = 800 Then
            screen_Einstellen("DPI=800")
        Else
            If GetSetting("welbetor", "Durep_V", "SCREEN", "") = "2" Then
                screen_Einstellen("DPI=120")
            Else
                screen_Einstellen("DPI=96")
            End If

        End If

        balkenprozent = 100
        Application.DoEvents()

        anzeige.Close()

        Me.Cursor = Cursors.Arrow

        Startwerte_eintragen()
        Start_ok = False
        ' Start-up always begins on the gas page with no model selected.
        DRP_Eingabe.Messstoff_Gas = True
        Intern = True
        Intern = SetupVAR.Kalibrierhaus
        DRP_Eingabe.Modell = "?"


        PictureBox1.Visible = False
        Auswahllisten_anbinden()
        drp_eingabe_nach_form(DRP_Eingabe.Messstoff_Gas)

        Sprache_anbinden()
        ' The captions that are not bound (result pages, data sheet texts) are set here once.
        Sprache_aktualisieren()


        Modelle_Auswählen()

        Dim x As String = System.IO.Directory.GetCurrentDirectory.ToString.Trim
        TabControl1.Visible = True

        ' The medium name is read from TXT_Medium_GAS after the first entry of the gas list is
        ' selected.
        CB_Medium_gas.SelectedIndex = 0
        DRP_Eingabe.Messstoff_TXT = TXT_Medium_GAS.Text.Trim()
        DRP_Eingabe.Messstoff_Gas = True

        Grundeinstellung_Einheiten(True)

        ' Only a medium found in the database supplies its default temperature and pressure to the
        ' input boxes; Hand_gas and the checks below run in both cases.
        If Medium_vorhanden(DRP_Eingabe.Messstoff_TXT) = True Then
            DRP_Eingabe.Medium_Hand = False
            IB_Temp_gas.Text = DRP_Eingabe.Messstoff_Vorgabe_Temp.ToString
            IB_Druck_gas.Text = DRP_Eingabe.Messstoff_Vorgabe_Druck.ToString
            Werte_prüfen_temp(DRP_Eingabe.Messstoff_Gas)
            Medium_db_Abgleich()
            Auswahlliste_anbinden_bezug()
        End If
        Hand_gas()
        drp_eingabe_nach_form(True)
        werte_prüfen(True)
        ' Only when the arguments leave Fenberix as the sole product does start-up switch to
        ' Fenberix and hide Info_box.
        If Rotameter_incl = False And Fenberix_incl = True Then
            PictureBox4.Visible = True
            Fenberix_aktivieren()
            Info_box.Visible = False
        End If

        ' Enabled last; its tick can run only after Load has returned and the message loop is
        ' running.
        SAP_startverzögerung.Enabled = True
    End Sub
    ''' <summary>
    ''' The code is cleared first, so a model not listed below, such as the "?" set at start-up,
    ''' leaves an empty model code. Each model family joins its selected option codes in a fixed
    ''' order. RAKD adds the controller option, and the RAGG group inserts a "-" after the
    ''' connection code. The QK group builds the drawing number from T_Zeichnung1 and T_Zeichnung2
    ''' and stores it as a side effect. Example: "QK" with material text "X" and the boxes "12" and
    ''' "34" gives "QK-X-1234". The result is shown in ANZ_Modellcode and passed on to
    ''' erzeuge_LB_Anzeige.
    ''' </summary>
    Public Sub erzeuge_Modellcode()
        DRP_Eingabe.Modell_code = ""
        Select Case DRP_Eingabe.Modell

            Case "RAGM", "RAMC"
                DRP_Eingabe.Modell_code = DRP_Eingabe.Modell + DRP_Eingabe.Auswahl_Nennweite_Code + DRP_Eingabe.Auswahl_Prozessanschluss_Code + DRP_Eingabe.Auswahl_MR_SWK_CODE + DRP_Eingabe.Auswahl_Anzeigeteil_Code + DRP_Eingabe.Auswahl_Gehäuse_code + DRP_Eingabe.Auswahl_HIAUS_Code + DRP_Eingabe.Auswahl_STYLE_Code
            Case "RAKD"
                DRP_Eingabe.Modell_code = DRP_Eingabe.Modell + DRP_Eingabe.Auswahl_Nennweite_Code + DRP_Eingabe.Auswahl_Prozessanschluss_Code + DRP_Eingabe.Auswahl_MR_SWK_CODE +
                    DRP_Eingabe.Auswahl_Geräteausf_Code + DRP_Eingabe.Auswahl_Anzeigeteil_Code + DRP_Eingabe.Auswahl_Gehäuse_code + DRP_Eingabe.Auswahl_HIAUS_Code + DRP_Eingabe.Auswahl_STYLE_Code + DRP_Eingabe.Auswahl_Opt_Regler_Code

            Case "RAGG", "RAGH", "RAQN", "RAGL", "RAGK"

                DRP_Eingabe.Modell_code = DRP_Eingabe.Modell + DRP_Eingabe.Auswahl_Nennweite_Code + DRP_Eingabe.Auswahl_Prozessanschluss_Code + DRP_Eingabe.Auswahl_Anschluss_Code + "-" + DRP_Eingabe.Auswahl_Armatur_Code + DRP_Eingabe.Auswahl_Geräteausf_Code + DRP_Eingabe.Auswahl_MR_Code + DRP_Eingabe.Auswahl_Skalenausf_Code + DRP_Eingabe.Auswahl_SWK_Code

            Case "RAGR"

                DRP_Eingabe.Modell_code = DRP_Eingabe.Modell + DRP_Eingabe.Auswahl_Nennweite_Code + DRP_Eingabe.Auswahl_Prozessanschluss_Code + "" +
                     DRP_Eingabe.Auswahl_MR_Code + "" + DRP_Eingabe.Auswahl_Skalenausf_Code + DRP_Eingabe.Auswahl_SWK_Code

            Case "QK", "QKE", "QI/QIV"

                DRP_Eingabe.Auswahl_Zeichnungsnummer = T_Zeichnung1.Text + T_Zeichnung2.Text

                DRP_Eingabe.Modell_code = DRP_Eingabe.Modell + "-" + DRP_Eingabe.Auswahl_SWK_Werkstoff_Text + "-" + DRP_Eingabe.Auswahl_Zeichnungsnummer

        End Select
        ANZ_Modellcode.Text = DRP_Eingabe.Modell_code
        erzeuge_LB_Anzeige()

    End Sub

    ''' <summary>
    ''' The index of the gas reference unit list comes from column E_Bezug in the first row of
    ''' Dataview_Tab_Vorgabewerte, whichever product is selected.
    ''' </summary>
    Public Sub Grundeinstellung_Bezug_Gas()
        If Fenberix_Auswahl Then
            CB_Bezug_gas.SelectedIndex = Dataview_Tab_Vorgabewerte(0).Row("E_Bezug")

        Else
            CB_Bezug_gas.SelectedIndex = Dataview_Tab_Vorgabewerte(0).Row("E_Bezug")
        End If
    End Sub

End Class
