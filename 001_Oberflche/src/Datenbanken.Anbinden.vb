' Loads reference data from a local MariaDB server over ODBC into module-level state, chiefly the
' shared Dataset_DRP, with one table going into Dataset_IO. It builds connection strings, creates
' one connection per database, and fills many tables. Most physical table names are not written in
' the SQL but looked up through each database's own TAB_Bez table, and that table is always read
' before the first lookup against its database. The first SETUP row decides whether the Fenberix
' data and a calibration-server connection are set up. Along the way it adds empty in-memory
' tables, raises balkenprozent as a progress value and composes the title text from the latest
' change indices.
Partial Module Datenbanken

#Region "Dataconnector"

    ''' <summary>
    ''' Everything this sub produces is module-level state: connection strings, connection objects,
    ''' data views, version indices, DBN_ names and the tables in Dataset_DRP are written here and
    ''' read by other code. Each step is a blocking query with no Try block around it. An ODBC
    ''' error, a missing table or an empty change list therefore propagates out of the sub, and
    ''' every table after the failing step is left unfilled.
    ''' </summary>
    Public Sub Datenbanken_Anbinden()
        Dim i As Integer
        ' Holds the join statements for Grenzwert_group and the ROHRKOMBI tables. Each assignment
        ' replaces the previous text, so the value at any fill is whatever was assigned last.
        Dim SQL As String
        Dim Verbindung As String

        ' Each former Access file is a MariaDB database of the same name (see db/start-db.sh);
        ' Datenbank_pfad stays the folder of the Excel workbooks.
        Datenbank_pfad = GetSetting("welbetor", "Durep_V", "DATABASE", "")
        ' These values are not paths but database names. Each one is appended after DATABASE= in
        ' Verbindungsstring when its connection is created, so Verbindungsstring & "Einheiten"
        ' selects the Einheiten database on the same server.
        Einheiten_pfad = "Einheiten"
        Messstoffe_Pfad = "Messstoffe"
        Rotameter_Pfad = "rotameter"
        Fenberix_Pfad = "Fenberix"
        User_Pfad = "User"
        ' Unlike the names above, these two are built by plain concatenation with no separator
        ' inserted, so Datenbank_pfad must end in a path separator. A folder setting of C:\daten\
        ' gives C:\daten\rygsaldurep.mdb, while an empty registry value leaves just the file
        ' names.
        Canias_Pfad = Datenbank_pfad & "rygsaldurep.mdb"
        INTERN_Pfad = Datenbank_pfad & "intern.mdb"

        ' balkenprozent rises in fixed steps through the sub: 10, 15, 20, 25, up to 75, then 85
        ' inside the Fenberix branch. Each step is followed by Application.DoEvents, so pending
        ' window messages such as repaints are processed between the long blocking fills.
        balkenprozent = 10
        Application.DoEvents()

        ' Built from the Canias_SQL_ values, which must already be set when this sub runs. Empty
        ' values are concatenated as they are and give empty database, server, UID or PWD entries
        ' in the string.
        canias_serverstring = "Driver={MariaDB Unicode};Persist Security Info=False;Integrated Security=SSPI;database=" & Canias_SQL_DB & ";server=" & Canias_SQL_server & ";UID=" & Canias_Sql_Username & ";PWD=" & Canias_SQl_UserPW & ""
        ' Each former Access connection appends its own database name after DATABASE=. The
        ' MariaDB server runs on 127.0.0.1:3306 (db/start-db.sh).
        Verbindungsstring = "Driver={MariaDB Unicode};Server=127.0.0.1;Port=3306;PWD=DB_PASSWORD;UID=durep;DATABASE="
        ' Replaces the string built above. The text actually used for Dataconnector_drp7 therefore
        ' carries the UID and PWD from the string and has no Integrated Security=SSPI entry.
        canias_serverstring = "Driver={MariaDB Unicode};Persist Security Info=False;database=" & Canias_SQL_DB & ";server=" & Canias_SQL_server & ";UID=" & Canias_Sql_Username & ";PWD=" & Canias_SQl_UserPW & ""
        ' Only created here. None of the fills in this sub go through Dataconnector_drp6.
        Dataconnector_drp6 = New Odbc.OdbcConnection(Verbindungsstring & User_Pfad)
        ' When Canias_Betrieb is False, Dataconnector_drp7 is not assigned and keeps whatever it
        ' held before the call.
        If Canias_Betrieb = True Then Dataconnector_drp7 = New Odbc.OdbcConnection(canias_serverstring)
        ' The rotameter connection is created first because SETUP, the rotameter TAB_Bez and the
        ' rotameter change index are all read through this object. Later in the sub it is replaced
        ' by a new connection to the same database.
        Dataconnector_drp3 = New Odbc.OdbcConnection(Verbindungsstring & Rotameter_Pfad)
        ' When Uebergabe_parameter is True, SETUP is not read. SetupVAR, Dataview_Setup,
        ' Rotameter_incl and Fenberix_incl then keep the values they held before this sub ran.
        If Uebergabe_parameter = False Then
            DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM SETUP", Dataconnector_drp3)

            ' The connection was created closed, so Fill opens it for this query and closes it
            ' afterwards. Without a primary key, Fill appends rows to an existing Setup table of
            ' the same name. A second run against the same Dataset_DRP would therefore add rows,
            ' while Item(0) still refers to the first one.
            DataAdapter_drp.Fill(Dataset_DRP, "Setup")
            ' An empty filter and an empty sort keep the rows in table order. Item(0) is therefore
            ' the first row returned by SELECT * FROM SETUP, which has no ORDER BY.
            Dataview_Setup = New DataView(Dataset_DRP.Tables("Setup"), "", "", DataViewRowState.CurrentRows)

            ' Only the first row of SETUP is used, and a SETUP table without rows makes Item(0)
            ' throw. Unlike Servername and UserPW, the Starttyp, Fenberix_full, kalibrierhaus and
            ' UserName values are not checked for DBNull, so the row must carry values in them.
            SetupVAR.starttyp = Dataview_Setup.Item(0).Row.Item("Starttyp")
            SetupVAR.Fenberix_full = Dataview_Setup.Item(0).Row.Item("Fenberix_full")
            SetupVAR.Kalibrierhaus = Dataview_Setup.Item(0).Row.Item("kalibrierhaus")

            ' IsNull tests the field for DBNull, and a NULL server name becomes an empty string.
            If Dataview_Setup.Item(0).Row.IsNull("Servername") = True Then
                SetupVAR.ServerName = ""
            Else
                SetupVAR.ServerName = Dataview_Setup.Item(0).Row.Item("Servername")
            End If

            SetupVAR.UserName = Dataview_Setup.Item(0).Row.Item("UserName")

            ' Same DBNull guard as for the server name, so a NULL password becomes an empty
            ' string.
            If Dataview_Setup.Item(0).Row.IsNull("UserPW") = True Then
                SetupVAR.UserPW = ""
            Else
                SetupVAR.UserPW = Dataview_Setup.Item(0).Row.Item("UserPW")
            End If

            ' Only "1" and "2" set the two flags. Any other start type leaves Rotameter_incl and
            ' Fenberix_incl as they were, and Fenberix_incl decides whether the Fenberix region
            ' loads at all.
            Select Case SetupVAR.starttyp

                ' Start type 1 keeps the rotameter data and turns Fenberix off, so the Fenberix
                ' region at the end of the sub is skipped.
                Case "1"
                    Rotameter_incl = True
                    Fenberix_incl = False

                ' Start type 2 is the only case shown that turns Fenberix_incl on. That makes the
                ' sub read the Fenberix database and set DB_version5.
                Case "2"
                    Rotameter_incl = False
                    Fenberix_incl = True

            End Select
        End If

        ' This test runs whether or not SETUP was read above. With Uebergabe_parameter True, it
        ' uses the Kalibrierhaus flag and the Dataview_Setup left from an earlier run, and that
        ' view must still hold at least one row.
        If SetupVAR.Kalibrierhaus = True Then
            ' The server name is read again from the first SETUP row instead of being taken from
            ' SetupVAR.ServerName. Both places apply the same DBNull-to-empty rule, so the two
            ' values agree.
            If Dataview_Setup.Item(0).Row.IsNull("Servername") = True Then
                Kalibrierhaus_server = ""
            Else
                Kalibrierhaus_server = Dataview_Setup.Item(0).Row.Item("Servername")
            End If
            ' Active only for a non-empty server name. A NULL or empty Servername gives False, and
            ' "CHEF" gives True. The connection object below is created in either case.
            Kalibrierhaus_SQL_Aktiv = Kalibrierhaus_server <> ""
            Kalibrierhaus_DB = "Kalibrier_db"
            Kalibrierhaus_SQL_Table = "uebergabe_V"
            ' The user name is read without a DBNull check. The password is always empty, so the
            ' connection string below ends in "PWD=" with nothing after it.
            Kalibrierhaus_SQl_Username = Dataview_Setup.Item(0).Row.Item("UserName")
            Kalibrierhaus_SQl_UserPW = ""

            ' Both branches of the If below overwrite this value, and the CHEF branch produces
            ' exactly this text again.
            Kalibrierhaus_Serverstring = "Driver={MariaDB Unicode};Persist Security Info=False;Integrated Security=SSPI;database=" & Kalibrierhaus_DB & ";server=" & Kalibrierhaus_server & ";UID=" & Kalibrierhaus_SQl_Username & ";PWD=" & Kalibrierhaus_SQl_UserPW & ""

            ' Only the server name CHEF gets Integrated Security=SSPI. Any other server is reached
            ' with the UID and PWD placed in the string, where PWD is empty here.
            If Kalibrierhaus_server = "CHEF" Then
                Kalibrierhaus_Serverstring = "Driver={MariaDB Unicode};Persist Security Info=False;Integrated Security=SSPI;database=" & Kalibrierhaus_DB & ";server=" & Kalibrierhaus_server & ";UID=" & Kalibrierhaus_SQl_Username & ";PWD=" & Kalibrierhaus_SQl_UserPW & ""
            Else
                Kalibrierhaus_Serverstring = "Driver={MariaDB Unicode};Persist Security Info=False;database=" & Kalibrierhaus_DB & ";server=" & Kalibrierhaus_server & ";UID=" & Kalibrierhaus_SQl_Username & ";PWD=" & Kalibrierhaus_SQl_UserPW & ""
            End If

            ' This test sits inside the outer Kalibrierhaus branch, so it always passes.
            ' Dataconnector_drp8 is therefore created whenever SetupVAR.Kalibrierhaus is True,
            ' even when the server name is empty.
            If SetupVAR.Kalibrierhaus = True Then
                ' The connection is only created, not opened. Nothing in this sub sends a query
                ' through it.
                Dataconnector_drp8 = New Odbc.OdbcConnection(Kalibrierhaus_Serverstring)
            End If

        End If

#Region "Daten aus Setup"

        ' The rotameter database's TAB_Bez table. The Look_TAB_Bez results that follow FROM in the
        ' queries below come from it, so it has to be filled before any of those queries are
        ' built.
        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM TAB_Bez", Dataconnector_drp3)
        DataAdapter_drp.Fill(Dataset_DRP, "TAB_BEZ")
        ' The view is sorted on TAB_Bez_Prog and covers all current rows. It must exist before the
        ' first Look_TAB_Bez call, which comes right after it.
        Dataview_TAB_BEZ = New DataView(Dataset_DRP.Tables("TAB_BEZ"), "", "TAB_Bez_Prog", DataViewRowState.CurrentRows)

        ' The DBN_ values are resolved once and later passed to SQL_filter_MC, SQL_filter_KD and
        ' SQL_filter_GR together with the ROHRKOMBI statements. They must be set before those
        ' calls.
        DBN_MR_SWK = Look_TAB_Bez("MR_SWK_Komb")
        DBN_messrohre = Look_TAB_Bez("messrohre")
        DBN_Werkstoff = Look_TAB_Bez("Werkstoff")
        DBN_SWK = Look_TAB_Bez("SWK")
        DBN_Modell_MC_TAB1 = Look_TAB_Bez("Modell_MC_Tab_1")
        DBN_Modell_KD_TAB1 = Look_TAB_Bez("Modell_KD_Tab_1")
        DBN_Modell_GR = Look_TAB_Bez("Modell_GR")
        DBN_messr_typ = Look_TAB_Bez("Messr_typ")

#Region "Durchflusseinheiten"
        ' Units database connection. It is the only connection opened explicitly in this sub. The
        ' others stay closed, and Fill opens and closes them around each query.
        Dataconnector_drp = New Odbc.OdbcConnection(Verbindungsstring & Einheiten_pfad)
        Dataconnector_drp.Open()
        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM TAB_Bez", Dataconnector_drp)
        ' Each database's TAB_Bez goes into its own dataset table: TAB_BEZ, TAB_BEZ_einh,
        ' TAB_BEZ_Mess and FENBERIX_TAB_BEZ. Filling them under one shared name would make Fill
        ' append all of them into a single table.
        DataAdapter_drp.Fill(Dataset_DRP, "TAB_BEZ_einh")
        ' Must exist before the first Look_TAB_Bez_einh call, a few lines below.
        Dataview_Tab_Bez_Einh = New DataView(Dataset_DRP.Tables("TAB_BEZ_einh"), "", "TAB_Bez_Prog", DataViewRowState.CurrentRows)

        balkenprozent = 15
        Application.DoEvents()

        ' Sorted by id descending, so row 0 is the change entry with the highest id. For ids 1, 2
        ' and 3, Rows.Item(0) is the row with id 3. An empty Änderung table makes Rows.Item(0)
        ' throw and stops the sub.
        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM Änderung ORDER BY id DESC", Dataconnector_drp)
        DataAdapter_drp.Fill(Dataset_DRP, "ÄnderungenEINH")
        ' The units database's latest change index, which appears second in the title built at the
        ' end.
        DB_Version2 = Dataset_DRP.Tables("ÄnderungenEINH").Rows.Item(0).Item("Änderungsindex")

        ' Same query against the rotameter database, filled into a table of its own name. Its rows
        ' therefore do not mix with the units change list read just before, and Rows.Item(0) is
        ' this database's latest entry.
        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM Änderung ORDER BY id DESC", Dataconnector_drp3)
        DataAdapter_drp.Fill(Dataset_DRP, "ÄnderungenRotameter")
        DB_Version = Dataset_DRP.Tables("ÄnderungenRotameter").Rows.Item(0).Item("Änderungsindex")

        ' The physical table name comes from the units TAB_Bez lookup and is put into the SQL text
        ' unchanged. The dataset table name is fixed, so other code finds the data as EINH_DF
        ' whatever the physical name is.
        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez_einh("EINH_Durchfl"), Dataconnector_drp)
        DataAdapter_drp.Fill(Dataset_DRP, "EINH_DF")

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez_einh("Tab_Vorgabewerte"), Dataconnector_drp)
        DataAdapter_drp.Fill(Dataset_DRP, "Tab_Vorgabewerte")

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez_einh("EINH_Temp"), Dataconnector_drp)
        DataAdapter_drp.Fill(Dataset_DRP, "EINH_Temp")

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez_einh("EINH_Dichte"), Dataconnector_drp)
        DataAdapter_drp.Fill(Dataset_DRP, "EINH_Dichte")

        balkenprozent = 20
        Application.DoEvents()

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez_einh("EINH_Viskos"), Dataconnector_drp)
        DataAdapter_drp.Fill(Dataset_DRP, "EINH_Viskosität")

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez_einh("EINH_Druck"), Dataconnector_drp)
        DataAdapter_drp.Fill(Dataset_DRP, "EINH_Druck")

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez_einh("EINH_UeberDruck"), Dataconnector_drp)
        DataAdapter_drp.Fill(Dataset_DRP, "EINH_UeberDruck")

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez_einh("Bezugsgroessen"), Dataconnector_drp)
        DataAdapter_drp.Fill(Dataset_DRP, "EINH_Bezugsgroessen")

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez_einh("xml_eingabe"), Dataconnector_drp)
        ' This is the only fill in the sub that goes into Dataset_IO instead of Dataset_DRP.
        DataAdapter_drp.Fill(Dataset_IO, "XML_Eingabe")
#End Region

        balkenprozent = 25
        Application.DoEvents()
        ' The units connection is closed here, but the Fenberix region still reads two more unit
        ' tables through it.
        Dataconnector_drp.Close()

#Region "Medien"

        ' Fluids database connection. Its change index and TAB_Bez are read first, and
        ' Look_TAB_Bez_Mess is only used after Dataview_TAB_BEZ_Mess has been built.
        Dataconnector_drp2 = New Odbc.OdbcConnection(Verbindungsstring & Messstoffe_Pfad)

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM Änderung ORDER BY id DESC", Dataconnector_drp2)
        DataAdapter_drp.Fill(Dataset_DRP, "ÄnderungenMess")
        ' The fluids database's latest change index, third in the title. As with the others, an
        ' empty Änderung table throws here.
        DB_Version3 = Dataset_DRP.Tables("ÄnderungenMess").Rows.Item(0).Item("Änderungsindex")

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM TAB_Bez", Dataconnector_drp2)
        DataAdapter_drp.Fill(Dataset_DRP, "TAB_BEZ_Mess")
        Dataview_TAB_BEZ_Mess = New DataView(Dataset_DRP.Tables("TAB_BEZ_Mess"), "", "TAB_Bez_Prog", DataViewRowState.CurrentRows)

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez_Mess("Mess_stoff_temp_kenndaten"), Dataconnector_drp2)
        DataAdapter_drp.Fill(Dataset_DRP, "Messstoff_temp_Kenndaten")

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez_Mess("Mess_stoff"), Dataconnector_drp2)
        DataAdapter_drp.Fill(Dataset_DRP, "Medium")

#End Region

#Region "ROtameter"
        ' Creates a new connection object to the same rotameter database and stores it in
        ' Dataconnector_drp3, replacing the earlier one. The SETUP, TAB_Bez and change-index reads
        ' above went through the old object.
        Dataconnector_drp3 = New Odbc.OdbcConnection(Verbindungsstring & Rotameter_Pfad)

        ' Look_TAB_Bez resolves each key through the rotameter TAB_Bez read earlier. The dataset
        ' table keeps a fixed name such as SCREEN.
        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("SCREEN"), Dataconnector_drp3)
        DataAdapter_drp.Fill(Dataset_DRP, "SCREEN")

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("OPt_Regler"), Dataconnector_drp3)
        DataAdapter_drp.Fill(Dataset_DRP, "OPt_Regler")

        balkenprozent = 30
        Application.DoEvents()

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("Modell_MC_Tab_1"), Dataconnector_drp3)
        ' Unlike the fills around it, this dataset table is named after Look_TAB_ID's result
        ' converted to text. The same applies to the other model tables down to Modell_GR, so code
        ' reading them must look them up by that value, not by the key string.
        DataAdapter_drp.Fill(Dataset_DRP, Look_TAB_ID("Modell_MC_Tab_1").ToString)

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("Modell_MC_GM_Tab_2"), Dataconnector_drp3)
        DataAdapter_drp.Fill(Dataset_DRP, Look_TAB_ID("Modell_MC_GM_Tab_2").ToString)

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("Modell_KD_Tab_1"), Dataconnector_drp3)
        DataAdapter_drp.Fill(Dataset_DRP, Look_TAB_ID("Modell_KD_Tab_1").ToString)

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("Modell_KD_Tab_2"), Dataconnector_drp3)
        DataAdapter_drp.Fill(Dataset_DRP, Look_TAB_ID("Modell_KD_Tab_2").ToString)

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("Modell_GL"), Dataconnector_drp3)
        DataAdapter_drp.Fill(Dataset_DRP, Look_TAB_ID("Modell_GL").ToString)

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("Modell_GK"), Dataconnector_drp3)
        DataAdapter_drp.Fill(Dataset_DRP, Look_TAB_ID("Modell_GK").ToString)

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("Modell_GH"), Dataconnector_drp3)
        DataAdapter_drp.Fill(Dataset_DRP, Look_TAB_ID("Modell_GH").ToString)

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("Modell_GG"), Dataconnector_drp3)
        DataAdapter_drp.Fill(Dataset_DRP, Look_TAB_ID("Modell_GG").ToString)

        balkenprozent = 35
        Application.DoEvents()

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("Modell_QN"), Dataconnector_drp3)
        DataAdapter_drp.Fill(Dataset_DRP, Look_TAB_ID("Modell_QN").ToString)

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("Modell_GR"), Dataconnector_drp3)
        DataAdapter_drp.Fill(Dataset_DRP, Look_TAB_ID("Modell_GR").ToString)

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("Meldungen"), Dataconnector_drp3)
        ' Meldungen, Modelle and Grenzwerte also exist as FENBERIX_ tables filled from the
        ' Fenberix database. The two sets stay apart only through their dataset table names.
        DataAdapter_drp.Fill(Dataset_DRP, "Meldungen")

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("Modelle"), Dataconnector_drp3)
        DataAdapter_drp.Fill(Dataset_DRP, "Modelle")

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("Grenzwerte"), Dataconnector_drp3)
        DataAdapter_drp.Fill(Dataset_DRP, "Grenzwerte")

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("Ausw_gas"), Dataconnector_drp3)
        DataAdapter_drp.Fill(Dataset_DRP, "Ausw_gas")

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("Ausw_fl"), Dataconnector_drp3)
        DataAdapter_drp.Fill(Dataset_DRP, "Ausw_fl")

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("MB_Messstoff"), Dataconnector_drp3)
        DataAdapter_drp.Fill(Dataset_DRP, "MB_Messstoff")
#End Region

        ' Ordered by Anzeige_reihe, as are the next five tables. The row order in these six tables
        ' follows that column.
        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("Nennweite") & " order by Anzeige_reihe", Dataconnector_drp3)
        DataAdapter_drp.Fill(Dataset_DRP, "Nennweite")

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("Prozessanschl") & " order by Anzeige_reihe", Dataconnector_drp3)
        DataAdapter_drp.Fill(Dataset_DRP, "Prozessanschluss")

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("Anzeigeteil") & " order by Anzeige_reihe", Dataconnector_drp3)
        DataAdapter_drp.Fill(Dataset_DRP, "Anzeigeteil")

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("Gehaeuse") & " order by Anzeige_reihe", Dataconnector_drp3)
        DataAdapter_drp.Fill(Dataset_DRP, "Gehäuse")

        balkenprozent = 40
        Application.DoEvents()

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("Geraeteausf") & " order by Anzeige_reihe", Dataconnector_drp3)
        DataAdapter_drp.Fill(Dataset_DRP, "Geräteausf")

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("Hilfsenerg_Ausg") & " order by Anzeige_reihe", Dataconnector_drp3)
        DataAdapter_drp.Fill(Dataset_DRP, "HiAus")

        ' A further connection object to the rotameter database. The KL/KN tables, the lookup
        ' tables after them and all ROHRKOMBI joins below are read through it.
        Dataconnector_drp4 = New Odbc.OdbcConnection(Verbindungsstring & Rotameter_Pfad)
        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("KL01"), Dataconnector_drp4)
        DataAdapter_drp.Fill(Dataset_DRP, "KL01")

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("KN03"), Dataconnector_drp4)
        DataAdapter_drp.Fill(Dataset_DRP, "KN03")

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("KN04"), Dataconnector_drp4)
        DataAdapter_drp.Fill(Dataset_DRP, "KN04")

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("KN05"), Dataconnector_drp4)
        DataAdapter_drp.Fill(Dataset_DRP, "KN05")

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("KN06"), Dataconnector_drp4)
        DataAdapter_drp.Fill(Dataset_DRP, "KN06")

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("KN07"), Dataconnector_drp4)
        DataAdapter_drp.Fill(Dataset_DRP, "KN07")

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("KN08"), Dataconnector_drp4)
        DataAdapter_drp.Fill(Dataset_DRP, "KN08")

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("KN09"), Dataconnector_drp4)
        DataAdapter_drp.Fill(Dataset_DRP, "KN09")

        balkenprozent = 50
        Application.DoEvents()

        ' Resolved through the rotameter TAB_Bez, not through Look_TAB_Bez_einh, so this table
        ' comes from the rotameter database despite its Einh prefix.
        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("Einh_Mess_Umf"), Dataconnector_drp4)
        DataAdapter_drp.Fill(Dataset_DRP, "Einh_Mess_Umf")

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("Messr_typ"), Dataconnector_drp4)
        DataAdapter_drp.Fill(Dataset_DRP, "Messr_typ")

        ' Werkstoff and MR_SWK_Komb are loaded here as whole tables and are also joined into the
        ' ROHRKOMBI queries below. Their keys are the same ones resolved earlier into
        ' DBN_Werkstoff and DBN_MR_SWK.
        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("Werkstoff"), Dataconnector_drp4)
        DataAdapter_drp.Fill(Dataset_DRP, "Werkstoff")

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("MR_SWK_Komb"), Dataconnector_drp4)
        DataAdapter_drp.Fill(Dataset_DRP, "MR_SWK_Komb")

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("Skalenbereich"), Dataconnector_drp4)
        DataAdapter_drp.Fill(Dataset_DRP, "Skalenbereich")

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("Skalenausf"), Dataconnector_drp4)
        DataAdapter_drp.Fill(Dataset_DRP, "skalenausf")

        DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez("Sprache"), Dataconnector_drp4)
        DataAdapter_drp.Fill(Dataset_DRP, "Sprache")

        ' This literal is overwritten on the next line and is never executed. It shows the plain
        ' shape of the statement that the next line assembles.
        SQL = "SELECT MR_SWK_Komb_A.Nr_Messr_Typ, SWK_A.Grenzwertschalter, SWK_A.Nr_SWK_Werkst FROM MR_SWK_Komb_A INNER JOIN SWK_A ON MR_SWK_Komb_A.Nr_SWK = SWK_A.ID GROUP BY MR_SWK_Komb_A.Nr_Messr_Typ, SWK_A.Grenzwertschalter, SWK_A.Nr_SWK_Werkst ORDER BY SWK_A.Nr_SWK_Werkst"
        ' Each fragment is passed through X_MR_SWK_Komb_A or X_SWK_A before concatenation, and
        ' whatever those functions return goes into the statement. GROUP BY over the three
        ' selected columns returns each distinct combination of Nr_Messr_Typ, Grenzwertschalter
        ' and Nr_SWK_Werkst once, ordered by Nr_SWK_Werkst.
        SQL = "SELECT " & X_MR_SWK_Komb_A("Nr_Messr_Typ, ") & X_SWK_A("Grenzwertschalter, ") & X_SWK_A("Nr_SWK_Werkst FROM ") & X_MR_SWK_Komb_A("") & " INNER JOIN " & X_SWK_A("") & " ON " & X_MR_SWK_Komb_A("Nr_SWK = ") & X_SWK_A("ID GROUP BY ") & X_MR_SWK_Komb_A("Nr_Messr_Typ, ") & X_SWK_A("Grenzwertschalter, ") & X_SWK_A("Nr_SWK_Werkst ORDER BY ") & X_SWK_A("Nr_SWK_Werkst")

        balkenprozent = 55
        Application.DoEvents()

        DataAdapter_drp = New Odbc.OdbcDataAdapter(SQL, Dataconnector_drp4)
        DataAdapter_drp.Fill(Dataset_DRP, "Grenzwert_group")

        ' Joins the MC model table to MR_SWK_Komb_A, SWK_A, Messr_Typ_A and Messrohre_A.
        ' Werkstoff_A is joined twice: once through SWK_A.Nr_SWK_Werkst for the SWK_ aliases, and
        ' once as Werkstoff_A_1 through Messrohre_A for the MR_ aliases. GROUP BY lists every
        ' selected column, so a row referenced several times by the model table appears once.
        SQL = "SELECT MR_SWK_Komb_A.ID,MR_SWK_Komb_A.Nr_SWK, MR_SWK_Komb_A.Visko_Grenz, MR_SWK_Komb_A.Standard_FL, MR_SWK_Komb_A.Standard_G, MR_SWK_Komb_A.Nr_MB_Messstoff, MR_SWK_Komb_A.Nr_MR, MR_SWK_Komb_A.Nr_Messr_Typ, MR_SWK_Komb_A.QV_min, MR_SWK_Komb_A.QV_max, MR_SWK_Komb_A.Druckverlust, Messrohre_A.Nr_R_Werkstoff, Messrohre_A.MB_Anfang, Messrohre_A.MB_Ende, Messrohre_A.Maximaldruck, Messrohre_A.MR_Code, SWK_A.Code, SWK_A.Nr_SWK_Werkst, SWK_A.Durchmesser, SWK_A.Masse, SWK_A.Dichte, SWK_A.Kennlinienfeld_bez, SWK_A.Grenzwertschalter, SWK_A.Index as SWK_INDEX, Werkstoff_A.Code AS SWK_Code, Werkstoff_A.U_Temp AS SWK_U, Werkstoff_A.O_Temp AS SWK_O, Werkstoff_A.Ausdehnungskoeffizient AS SWK_XAusD, Werkstoff_A_1.Code AS MRW_Code, Werkstoff_A_1.U_Temp AS MR_U, Werkstoff_A_1.O_Temp AS MR_O, Werkstoff_A_1.Ausdehnungskoeffizient AS MR_AUSD FROM ((((Modell_MC_Tab_1_A INNER JOIN (MR_SWK_Komb_A INNER JOIN SWK_A ON MR_SWK_Komb_A.Nr_SWK = SWK_A.ID) ON Modell_MC_Tab_1_A.Nr_MR_SWK_Komb = MR_SWK_Komb_A.ID) INNER JOIN Werkstoff_A ON SWK_A.Nr_SWK_Werkst = Werkstoff_A.ID) INNER JOIN Messr_Typ_A ON MR_SWK_Komb_A.Nr_Messr_Typ = Messr_Typ_A.ID) INNER JOIN Messrohre_A ON (MR_SWK_Komb_A.Nr_MR = Messrohre_A.ID) AND (MR_SWK_Komb_A.Nr_Messr_Typ = Messrohre_A.Nr_Messr_Typ)) INNER JOIN Werkstoff_A AS Werkstoff_A_1 ON Messrohre_A.Nr_R_Werkstoff = Werkstoff_A_1.ID GROUP BY MR_SWK_Komb_A.ID,MR_SWK_Komb_A.Nr_SWK, MR_SWK_Komb_A.Visko_Grenz, MR_SWK_Komb_A.Standard_FL, MR_SWK_Komb_A.Standard_G, MR_SWK_Komb_A.Nr_MB_Messstoff, MR_SWK_Komb_A.Nr_MR, MR_SWK_Komb_A.Nr_Messr_Typ, MR_SWK_Komb_A.QV_min, MR_SWK_Komb_A.QV_max, MR_SWK_Komb_A.Druckverlust, Messrohre_A.Nr_R_Werkstoff, Messrohre_A.MB_Anfang, Messrohre_A.MB_Ende, Messrohre_A.Maximaldruck, Messrohre_A.MR_Code, SWK_A.Code, SWK_A.Nr_SWK_Werkst, SWK_A.Durchmesser, SWK_A.Masse, SWK_A.Dichte, SWK_A.Kennlinienfeld_bez, SWK_A.Grenzwertschalter, SWK_A.Index, Werkstoff_A.Code, Werkstoff_A.U_Temp, Werkstoff_A.O_Temp, Werkstoff_A.Ausdehnungskoeffizient, Werkstoff_A_1.Code, Werkstoff_A_1.U_Temp, Werkstoff_A_1.O_Temp, Werkstoff_A_1.Ausdehnungskoeffizient"
        ' SQL_filter_MC receives the statement plus the DBN_ names resolved earlier. Its return
        ' value replaces SQL and is the text actually sent.
        SQL = SQL_filter_MC(SQL, DBN_MR_SWK, DBN_SWK, DBN_messrohre, DBN_Werkstoff, DBN_Modell_MC_TAB1, DBN_messr_typ)
        DataAdapter_drp = New Odbc.OdbcDataAdapter(SQL, Dataconnector_drp4)
        DataAdapter_drp.Fill(Dataset_DRP, "ROHRKOMBI_MC")
        ' Fifteen columns are appended after the fill; they are not part of the query. The same
        ' set is added to ROHRKOMBI_KD, ROHRKOMBI_GM, ROHRKOMBI_GR and ROHRKOMBI. The columns from
        ' RUv on hold no value in any row when this sub ends.
        Dataset_DRP.Tables("ROHRKOMBI_MC").Columns.Add("Löschen", GetType(Boolean), False)
        Dataset_DRP.Tables("ROHRKOMBI_MC").Columns.Add("RUv", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_MC").Columns.Add("RUb", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_MC").Columns.Add("QBe_oben", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_MC").Columns.Add("QBe_unten", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_MC").Columns.Add("Qbe_Max", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_MC").Columns.Add("Qbe_Min", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_MC").Columns.Add("SKT_TYP", GetType(Integer))
        Dataset_DRP.Tables("ROHRKOMBI_MC").Columns.Add("AWT", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_MC").Columns.Add("EWT", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_MC").Columns.Add("SKAW", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_MC").Columns.Add("SKTF", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_MC").Columns.Add("Teiler", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_MC").Columns.Add("SKEW", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_MC").Columns.Add("ERR_RU", GetType(Boolean))

        balkenprozent = 60
        Application.DoEvents()

        ' Same column list, joins and grouping as the MC query, with Modell_KD_Tab_1_A as the
        ' model table. ROHRKOMBI_MC, ROHRKOMBI_KD and ROHRKOMBI_GR therefore end up with the same
        ' columns.
        SQL = "SELECT MR_SWK_Komb_A.ID,MR_SWK_Komb_A.Nr_SWK, MR_SWK_Komb_A.Visko_Grenz, MR_SWK_Komb_A.Standard_FL, MR_SWK_Komb_A.Standard_G, MR_SWK_Komb_A.Nr_MB_Messstoff, MR_SWK_Komb_A.Nr_MR, MR_SWK_Komb_A.Nr_Messr_Typ, MR_SWK_Komb_A.QV_min, MR_SWK_Komb_A.QV_max, MR_SWK_Komb_A.Druckverlust, Messrohre_A.Nr_R_Werkstoff, Messrohre_A.MB_Anfang, Messrohre_A.MB_Ende, Messrohre_A.Maximaldruck, Messrohre_A.MR_Code, SWK_A.Code, SWK_A.Nr_SWK_Werkst, SWK_A.Durchmesser, SWK_A.Masse, SWK_A.Dichte, SWK_A.Kennlinienfeld_bez, SWK_A.Grenzwertschalter, SWK_A.Index as SWK_INDEX, Werkstoff_A.Code AS SWK_Code, Werkstoff_A.U_Temp AS SWK_U, Werkstoff_A.O_Temp AS SWK_O, Werkstoff_A.Ausdehnungskoeffizient AS SWK_XAusD, Werkstoff_A_1.Code AS MRW_Code, Werkstoff_A_1.U_Temp AS MR_U, Werkstoff_A_1.O_Temp AS MR_O, Werkstoff_A_1.Ausdehnungskoeffizient AS MR_AUSD FROM ((((Modell_KD_Tab_1_A INNER JOIN (MR_SWK_Komb_A INNER JOIN SWK_A ON MR_SWK_Komb_A.Nr_SWK = SWK_A.ID) ON Modell_KD_Tab_1_A.Nr_MR_SWK_Komb = MR_SWK_Komb_A.ID) INNER JOIN Werkstoff_A ON SWK_A.Nr_SWK_Werkst = Werkstoff_A.ID) INNER JOIN Messr_Typ_A ON MR_SWK_Komb_A.Nr_Messr_Typ = Messr_Typ_A.ID) INNER JOIN Messrohre_A ON (MR_SWK_Komb_A.Nr_MR = Messrohre_A.ID) AND (MR_SWK_Komb_A.Nr_Messr_Typ = Messrohre_A.Nr_Messr_Typ)) INNER JOIN Werkstoff_A AS Werkstoff_A_1 ON Messrohre_A.Nr_R_Werkstoff = Werkstoff_A_1.ID GROUP BY MR_SWK_Komb_A.ID, MR_SWK_Komb_A.Nr_SWK,MR_SWK_Komb_A.Visko_Grenz, MR_SWK_Komb_A.Standard_FL, MR_SWK_Komb_A.Standard_G, MR_SWK_Komb_A.Nr_MB_Messstoff, MR_SWK_Komb_A.Nr_MR, MR_SWK_Komb_A.Nr_Messr_Typ, MR_SWK_Komb_A.QV_min, MR_SWK_Komb_A.QV_max, MR_SWK_Komb_A.Druckverlust, Messrohre_A.Nr_R_Werkstoff, Messrohre_A.MB_Anfang, Messrohre_A.MB_Ende, Messrohre_A.Maximaldruck, Messrohre_A.MR_Code, SWK_A.Code, SWK_A.Nr_SWK_Werkst, SWK_A.Durchmesser, SWK_A.Masse, SWK_A.Dichte, SWK_A.Kennlinienfeld_bez, SWK_A.Grenzwertschalter, SWK_A.Index, Werkstoff_A.Code, Werkstoff_A.U_Temp, Werkstoff_A.O_Temp, Werkstoff_A.Ausdehnungskoeffizient, Werkstoff_A_1.Code, Werkstoff_A_1.U_Temp, Werkstoff_A_1.O_Temp, Werkstoff_A_1.Ausdehnungskoeffizient"
        SQL = SQL_filter_KD(SQL, DBN_MR_SWK, DBN_SWK, DBN_messrohre, DBN_Werkstoff, DBN_Modell_KD_TAB1, DBN_messr_typ)
        DataAdapter_drp = New Odbc.OdbcDataAdapter(SQL, Dataconnector_drp4)
        DataAdapter_drp.Fill(Dataset_DRP, "ROHRKOMBI_KD")
        Dataset_DRP.Tables("ROHRKOMBI_KD").Columns.Add("Löschen", GetType(Boolean), False)
        Dataset_DRP.Tables("ROHRKOMBI_KD").Columns.Add("RUv", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_KD").Columns.Add("RUb", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_KD").Columns.Add("QBe_oben", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_KD").Columns.Add("QBe_unten", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_KD").Columns.Add("Qbe_Max", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_KD").Columns.Add("Qbe_Min", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_KD").Columns.Add("SKT_TYP", GetType(Integer))
        Dataset_DRP.Tables("ROHRKOMBI_KD").Columns.Add("AWT", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_KD").Columns.Add("EWT", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_KD").Columns.Add("SKAW", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_KD").Columns.Add("SKTF", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_KD").Columns.Add("Teiler", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_KD").Columns.Add("SKEW", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_KD").Columns.Add("ERR_RU", GetType(Boolean))

        ' No new statement is built before this fill, so SQL is still the filtered KD query.
        ' ROHRKOMBI_GM gets the same row set as ROHRKOMBI_KD, and changing that query changes both
        ' tables.
        DataAdapter_drp = New Odbc.OdbcDataAdapter(SQL, Dataconnector_drp4)
        DataAdapter_drp.Fill(Dataset_DRP, "ROHRKOMBI_GM")
        Dataset_DRP.Tables("ROHRKOMBI_GM").Columns.Add("Löschen", GetType(Boolean), False)
        Dataset_DRP.Tables("ROHRKOMBI_GM").Columns.Add("RUv", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_GM").Columns.Add("RUb", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_GM").Columns.Add("QBe_oben", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_GM").Columns.Add("QBe_unten", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_GM").Columns.Add("Qbe_Max", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_GM").Columns.Add("Qbe_Min", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_GM").Columns.Add("SKT_TYP", GetType(Integer))
        Dataset_DRP.Tables("ROHRKOMBI_GM").Columns.Add("AWT", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_GM").Columns.Add("EWT", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_GM").Columns.Add("SKAW", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_GM").Columns.Add("SKTF", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_GM").Columns.Add("Teiler", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_GM").Columns.Add("SKEW", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_GM").Columns.Add("ERR_RU", GetType(Boolean))

        SQL = "SELECT MR_SWK_Komb_A.ID, MR_SWK_Komb_A.Nr_SWK,MR_SWK_Komb_A.Visko_Grenz, MR_SWK_Komb_A.Standard_FL, MR_SWK_Komb_A.Standard_G, MR_SWK_Komb_A.Nr_MB_Messstoff, MR_SWK_Komb_A.Nr_MR, MR_SWK_Komb_A.Nr_Messr_Typ, MR_SWK_Komb_A.QV_min, MR_SWK_Komb_A.QV_max, MR_SWK_Komb_A.Druckverlust, Messrohre_A.Nr_R_Werkstoff, Messrohre_A.MB_Anfang, Messrohre_A.MB_Ende, Messrohre_A.Maximaldruck, Messrohre_A.MR_Code, SWK_A.Code, SWK_A.Nr_SWK_Werkst, SWK_A.Durchmesser, SWK_A.Masse, SWK_A.Dichte, SWK_A.Kennlinienfeld_bez, SWK_A.Grenzwertschalter, SWK_A.Index as SWK_INDEX, Werkstoff_A.Code AS SWK_Code, Werkstoff_A.U_Temp AS SWK_U, Werkstoff_A.O_Temp AS SWK_O, Werkstoff_A.Ausdehnungskoeffizient AS SWK_xAusD, Werkstoff_A_1.Code AS MRW_Code, Werkstoff_A_1.U_Temp AS MR_U, Werkstoff_A_1.O_Temp AS MR_O, Werkstoff_A_1.Ausdehnungskoeffizient AS MR_AUSD FROM ((((Modell_GR_A INNER JOIN (MR_SWK_Komb_A INNER JOIN SWK_A ON MR_SWK_Komb_A.Nr_SWK = SWK_A.ID) ON Modell_GR_A.Nr_MR_SWK_Komb = MR_SWK_Komb_A.ID) INNER JOIN Werkstoff_A ON SWK_A.Nr_SWK_Werkst = Werkstoff_A.ID) INNER JOIN Messr_Typ_A ON MR_SWK_Komb_A.Nr_Messr_Typ = Messr_Typ_A.ID) INNER JOIN Messrohre_A ON (MR_SWK_Komb_A.Nr_MR = Messrohre_A.ID) AND (MR_SWK_Komb_A.Nr_Messr_Typ = Messrohre_A.Nr_Messr_Typ)) INNER JOIN Werkstoff_A AS Werkstoff_A_1 ON Messrohre_A.Nr_R_Werkstoff = Werkstoff_A_1.ID GROUP BY MR_SWK_Komb_A.ID,MR_SWK_Komb_A.Nr_SWK, MR_SWK_Komb_A.Visko_Grenz, MR_SWK_Komb_A.Standard_FL, MR_SWK_Komb_A.Standard_G, MR_SWK_Komb_A.Nr_MB_Messstoff, MR_SWK_Komb_A.Nr_MR, MR_SWK_Komb_A.Nr_Messr_Typ, MR_SWK_Komb_A.QV_min, MR_SWK_Komb_A.QV_max, MR_SWK_Komb_A.Druckverlust, Messrohre_A.Nr_R_Werkstoff, Messrohre_A.MB_Anfang, Messrohre_A.MB_Ende, Messrohre_A.Maximaldruck, Messrohre_A.MR_Code, SWK_A.Code, SWK_A.Nr_SWK_Werkst, SWK_A.Durchmesser, SWK_A.Masse, SWK_A.Dichte, SWK_A.Kennlinienfeld_bez, SWK_A.Grenzwertschalter, SWK_A.Index, Werkstoff_A.Code, Werkstoff_A.U_Temp, Werkstoff_A.O_Temp, Werkstoff_A.Ausdehnungskoeffizient, Werkstoff_A_1.Code, Werkstoff_A_1.U_Temp, Werkstoff_A_1.O_Temp, Werkstoff_A_1.Ausdehnungskoeffizient"
        ' SQL_filter_GR is given DBN_Modell_GR as the model table name, which matches the
        ' Modell_GR_A join in the statement.
        SQL = SQL_filter_GR(SQL, DBN_MR_SWK, DBN_SWK, DBN_messrohre, DBN_Werkstoff, DBN_Modell_GR, DBN_messr_typ)
        DataAdapter_drp = New Odbc.OdbcDataAdapter(SQL, Dataconnector_drp4)
        DataAdapter_drp.Fill(Dataset_DRP, "ROHRKOMBI_GR")
        Dataset_DRP.Tables("ROHRKOMBI_GR").Columns.Add("Löschen", GetType(Boolean), False)
        Dataset_DRP.Tables("ROHRKOMBI_GR").Columns.Add("RUv", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_GR").Columns.Add("RUb", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_GR").Columns.Add("QBe_oben", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_GR").Columns.Add("QBe_unten", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_GR").Columns.Add("Qbe_Max", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_GR").Columns.Add("Qbe_Min", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_GR").Columns.Add("SKT_TYP", GetType(Integer))
        Dataset_DRP.Tables("ROHRKOMBI_GR").Columns.Add("AWT", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_GR").Columns.Add("EWT", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_GR").Columns.Add("SKAW", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_GR").Columns.Add("SKTF", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_GR").Columns.Add("Teiler", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_GR").Columns.Add("SKEW", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI_GR").Columns.Add("ERR_RU", GetType(Boolean))

        ' No model table is joined, so this query covers every MR_SWK_Komb_A row whose joins to
        ' SWK_A, Messrohre_A and both Werkstoff_A copies match. Its aliases differ from the three
        ' queries above: SWK_Code is SWK_A.Code, MRW_Code and MR_ come from Werkstoff_A, and
        ' SWKW_Code and SWK_ come from Werkstoff_A_1. There is no SWK_INDEX column, and rows are
        ' sorted by Nr_Messr_Typ instead of grouped.
        SQL = "SELECT MR_SWK_Komb_A.ID,MR_SWK_Komb_A.Visko_Grenz,MR_SWK_Komb_A.Standard_G, MR_SWK_Komb_A.Standard_FL, MR_SWK_Komb_A.Nr_MB_Messstoff,  Messrohre_A.Nr_R_Werkstoff, MR_SWK_Komb_A.Nr_MR, MR_SWK_Komb_A.Nr_SWK, MR_SWK_Komb_A.QV_min, MR_SWK_Komb_A.QV_max, MR_SWK_Komb_A.Druckverlust, Messrohre_A.MB_Anfang, Messrohre_A.MB_Ende, Messrohre_A.Maximaldruck, Messrohre_A.MR_Code, Werkstoff_A.Code AS MRW_Code, SWK_A.Code AS SWK_Code, Werkstoff_A_1.Code AS SWKW_Code, MR_SWK_Komb_A.Nr_Messr_Typ, SWK_A.Nr_SWK_Werkst, SWK_A.Durchmesser, SWK_A.Masse, SWK_A.Dichte, SWK_A.Kennlinienfeld_bez, SWK_A.Grenzwertschalter, Werkstoff_A.U_Temp AS MR_U, Werkstoff_A.O_Temp AS MR_O, Werkstoff_A.Ausdehnungskoeffizient AS MR_AUSD, Werkstoff_A_1.U_Temp AS SWK_U, Werkstoff_A_1.O_Temp AS SWK_O, Werkstoff_A_1.Ausdehnungskoeffizient AS SWK_xAUSD FROM ((MR_SWK_Komb_A INNER JOIN SWK_A ON MR_SWK_Komb_A.Nr_SWK = SWK_A.ID) INNER JOIN Werkstoff_A AS Werkstoff_A_1 ON SWK_A.Nr_SWK_Werkst = Werkstoff_A_1.ID) INNER JOIN (Messrohre_A INNER JOIN Werkstoff_A ON Messrohre_A.Nr_R_Werkstoff = Werkstoff_A.ID) ON MR_SWK_Komb_A.Nr_MR = Messrohre_A.ID ORDER BY MR_SWK_Komb_A.Nr_Messr_Typ"
        ' The model table argument is an empty string because the statement joins no model table.
        SQL = SQL_filter_GR(SQL, DBN_MR_SWK, DBN_SWK, DBN_messrohre, DBN_Werkstoff, "", DBN_messr_typ)
        DataAdapter_drp = New Odbc.OdbcDataAdapter(SQL, Dataconnector_drp4)
        DataAdapter_drp.Fill(Dataset_DRP, "ROHRKOMBI")
        Dataset_DRP.Tables("ROHRKOMBI").Columns.Add("Löschen", GetType(Boolean), False)
        Dataset_DRP.Tables("ROHRKOMBI").Columns.Add("RUv", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI").Columns.Add("RUb", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI").Columns.Add("QBe_oben", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI").Columns.Add("QBe_unten", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI").Columns.Add("Qbe_Max", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI").Columns.Add("Qbe_Min", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI").Columns.Add("SKT_TYP", GetType(Integer))
        Dataset_DRP.Tables("ROHRKOMBI").Columns.Add("AWT", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI").Columns.Add("EWT", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI").Columns.Add("SKAW", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI").Columns.Add("SKTF", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI").Columns.Add("Teiler", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI").Columns.Add("SKEW", GetType(Double))
        Dataset_DRP.Tables("ROHRKOMBI").Columns.Add("ERR_RU", GetType(Boolean))

        ' From here to the Fenberix region, tables are created in memory with columns only, and
        ' nothing in this sub adds rows to them. Each one is also kept in its own DataTable
        ' variable. Tables.Add throws on a name Dataset_DRP already holds, so the dataset must not
        ' contain these tables yet.
        Dataset_DRP.Tables.Add("Anzeige")

        balkenprozent = 65
        Application.DoEvents()
        Dataset_DRP.Tables("Anzeige").Columns.Add("ID", GetType(Integer))
        Dataset_DRP.Tables("Anzeige").Columns.Add("SKT_Typ", GetType(Integer))
        Dataset_DRP.Tables("Anzeige").Columns.Add("Standard", GetType(Boolean))
        Dataset_DRP.Tables("Anzeige").Columns.Add("Reihe", GetType(Integer))
        Dataset_DRP.Tables("Anzeige").Columns.Add("Nr_Messrohr_Typ", GetType(Integer))
        Dataset_DRP.Tables("Anzeige").Columns.Add("CODE", GetType(String))
        Dataset_DRP.Tables("Anzeige").Columns.Add("SWK_CODE", GetType(String))
        Dataset_DRP.Tables("Anzeige").Columns.Add("SWK_INDEX", GetType(String))
        Dataset_DRP.Tables("Anzeige").Columns.Add("Kennlinie", GetType(String))
        Dataset_DRP.Tables("Anzeige").Columns.Add("NR_SWK_Werkst", GetType(String))
        Dataset_DRP.Tables("Anzeige").Columns.Add("MR_CODE", GetType(String))
        Dataset_DRP.Tables("Anzeige").Columns.Add("Maximaldruck", GetType(Double))
        Dataset_DRP.Tables("Anzeige").Columns.Add("Visko_Grenz", GetType(Double))
        Dataset_DRP.Tables("Anzeige").Columns.Add("Druckverlust", GetType(Double))
        Dataset_DRP.Tables("Anzeige").Columns.Add("SKTF", GetType(Double))
        Dataset_DRP.Tables("Anzeige").Columns.Add("SKAW", GetType(Double))
        Dataset_DRP.Tables("Anzeige").Columns.Add("AWT", GetType(Double))
        Dataset_DRP.Tables("Anzeige").Columns.Add("Teiler", GetType(Double))
        Dataset_DRP.Tables("Anzeige").Columns.Add("EWT", GetType(Double))
        Dataset_DRP.Tables("Anzeige").Columns.Add("SKEW", GetType(Double))
        Dataset_DRP.Tables("Anzeige").Columns.Add("ABW", GetType(Double))
        Dataset_DRP.Tables("Anzeige").Columns.Add("Beschreibung", GetType(String))
        Dataset_DRP.Tables("Anzeige").Columns.Add("Grenzwertschalter", GetType(Boolean))
        DataTable_Anzeige = Dataset_DRP.Tables("Anzeige")

        Dataset_DRP.Tables.Add("TAB_Nennweite")
        Dataset_DRP.Tables("TAB_Nennweite").Columns.Add("SWK_ID", GetType(Integer))
        Dataset_DRP.Tables("TAB_Nennweite").Columns.Add("ID", GetType(Integer))
        Dataset_DRP.Tables("TAB_Nennweite").Columns.Add("Standard", GetType(Boolean))
        Dataset_DRP.Tables("TAB_Nennweite").Columns.Add("CODE", GetType(String))
        Dataset_DRP.Tables("TAB_Nennweite").Columns.Add("Bezeichnung", GetType(String))
        Dataset_DRP.Tables("TAB_Nennweite").Columns.Add("Meld_Dämpf", GetType(Double))
        Dataset_DRP.Tables("TAB_Nennweite").Columns.Add("Dämpfung", GetType(Double))
        Dataset_DRP.Tables("TAB_Nennweite").Columns.Add("Meld_Regler", GetType(Double))
        Dataset_DRP.Tables("TAB_Nennweite").Columns.Add("Anzeige_Reihe", GetType(Integer))
        DataTable_TAB_Nennweite = Dataset_DRP.Tables("TAB_Nennweite")

        Dataset_DRP.Tables.Add("TAB_Prozessanschluss")
        Dataset_DRP.Tables("TAB_Prozessanschluss").Columns.Add("SWK_ID", GetType(Integer))
        Dataset_DRP.Tables("TAB_Prozessanschluss").Columns.Add("ID", GetType(Integer))
        Dataset_DRP.Tables("TAB_Prozessanschluss").Columns.Add("Standard", GetType(Boolean))
        Dataset_DRP.Tables("TAB_Prozessanschluss").Columns.Add("CODE", GetType(String))
        Dataset_DRP.Tables("TAB_Prozessanschluss").Columns.Add("Bezeichnung", GetType(String))
        Dataset_DRP.Tables("TAB_Prozessanschluss").Columns.Add("Meld_Dämpf", GetType(Double))
        Dataset_DRP.Tables("TAB_Prozessanschluss").Columns.Add("Dämpfung", GetType(Double))
        Dataset_DRP.Tables("TAB_Prozessanschluss").Columns.Add("Druck", GetType(String))
        Dataset_DRP.Tables("TAB_Prozessanschluss").Columns.Add("Anzeige_reihe", GetType(Integer))
        DataTable_TAB_Prozessanschluss = Dataset_DRP.Tables("TAB_Prozessanschluss")

        Dataset_DRP.Tables.Add("TAB_Anzeigeteil")
        Dataset_DRP.Tables("TAB_Anzeigeteil").Columns.Add("ID", GetType(Integer))
        Dataset_DRP.Tables("TAB_Anzeigeteil").Columns.Add("Bezeichnung", GetType(String))
        Dataset_DRP.Tables("TAB_Anzeigeteil").Columns.Add("Standard", GetType(Boolean))
        Dataset_DRP.Tables("TAB_Anzeigeteil").Columns.Add("CODE", GetType(String))
        Dataset_DRP.Tables("TAB_Anzeigeteil").Columns.Add("U1", GetType(Integer))
        Dataset_DRP.Tables("TAB_Anzeigeteil").Columns.Add("U2", GetType(Integer))
        Dataset_DRP.Tables("TAB_Anzeigeteil").Columns.Add("U3", GetType(Integer))
        Dataset_DRP.Tables("TAB_Anzeigeteil").Columns.Add("T1", GetType(Integer))
        Dataset_DRP.Tables("TAB_Anzeigeteil").Columns.Add("T2", GetType(Integer))
        Dataset_DRP.Tables("TAB_Anzeigeteil").Columns.Add("T3", GetType(Integer))
        Dataset_DRP.Tables("TAB_Anzeigeteil").Columns.Add("Anzeige_Reihe", GetType(Integer))
        DataTable_TAB_Anzeigeteil = Dataset_DRP.Tables("TAB_Anzeigeteil")

        Dataset_DRP.Tables.Add("TAB_Gehäuse")
        Dataset_DRP.Tables("TAB_Gehäuse").Columns.Add("ID", GetType(Integer))
        Dataset_DRP.Tables("TAB_Gehäuse").Columns.Add("Bezeichnung", GetType(String))
        Dataset_DRP.Tables("TAB_Gehäuse").Columns.Add("Standard", GetType(Boolean))
        Dataset_DRP.Tables("TAB_Gehäuse").Columns.Add("CODE", GetType(String))
        Dataset_DRP.Tables("TAB_Gehäuse").Columns.Add("Max_Temp", GetType(Integer))
        Dataset_DRP.Tables("TAB_Gehäuse").Columns.Add("Anzeige_reihe", GetType(Integer))
        DataTable_TAB_Gehäuse = Dataset_DRP.Tables("TAB_Gehäuse")

        balkenprozent = 70
        Application.DoEvents()
        Dataset_DRP.Tables.Add("TAB_Geräteausf")
        Dataset_DRP.Tables("TAB_Geräteausf").Columns.Add("ID", GetType(Integer))
        Dataset_DRP.Tables("TAB_Geräteausf").Columns.Add("Bezeichnung", GetType(String))
        Dataset_DRP.Tables("TAB_Geräteausf").Columns.Add("Standard", GetType(Boolean))
        Dataset_DRP.Tables("TAB_Geräteausf").Columns.Add("CODE", GetType(String))
        Dataset_DRP.Tables("TAB_Geräteausf").Columns.Add("Anzeige_Reihe", GetType(Integer))
        Datatable_Tab_Geräteausf = Dataset_DRP.Tables("TAB_Geräteausf")

        Dataset_DRP.Tables.Add("TAB_HiAus")
        Dataset_DRP.Tables("TAB_HiAus").Columns.Add("ID", GetType(Integer))
        Dataset_DRP.Tables("TAB_HiAus").Columns.Add("Bezeichnung", GetType(String))
        Dataset_DRP.Tables("TAB_HiAus").Columns.Add("Standard", GetType(Boolean))
        Dataset_DRP.Tables("TAB_HiAus").Columns.Add("CODE", GetType(String))
        Dataset_DRP.Tables("TAB_HiAus").Columns.Add("Anzeige_reihe", GetType(Integer))
        DataTable_TAB_HiAus = Dataset_DRP.Tables("TAB_HiAus")

        Dataset_DRP.Tables.Add("TAB_Anschluss")
        Dataset_DRP.Tables("TAB_Anschluss").Columns.Add("ID", GetType(Integer))
        Dataset_DRP.Tables("TAB_Anschluss").Columns.Add("Bezeichnung", GetType(String))
        Dataset_DRP.Tables("TAB_Anschluss").Columns.Add("Anzeige_reihe", GetType(Integer))
        ' TAB_Anschluss and TAB_Armatur are created with identical columns, both carrying
        ' Ausdehnungskoeffizient and O_temp as Double.
        Dataset_DRP.Tables("TAB_Anschluss").Columns.Add("Ausdehnungskoeffizient", GetType(Double))
        Dataset_DRP.Tables("TAB_Anschluss").Columns.Add("CODE", GetType(String))
        Dataset_DRP.Tables("TAB_Anschluss").Columns.Add("O_temp", GetType(Double))
        Datatable_Tab_Anschluss = Dataset_DRP.Tables("TAB_Anschluss")

        Dataset_DRP.Tables.Add("TAB_Armatur")
        Dataset_DRP.Tables("TAB_Armatur").Columns.Add("ID", GetType(Integer))
        Dataset_DRP.Tables("TAB_Armatur").Columns.Add("Bezeichnung", GetType(String))
        Dataset_DRP.Tables("TAB_Armatur").Columns.Add("Anzeige_reihe", GetType(Integer))
        Dataset_DRP.Tables("TAB_Armatur").Columns.Add("Ausdehnungskoeffizient", GetType(Double))
        Dataset_DRP.Tables("TAB_Armatur").Columns.Add("CODE", GetType(String))
        Dataset_DRP.Tables("TAB_Armatur").Columns.Add("O_temp", GetType(Double))
        Datatable_Tab_Armatur = Dataset_DRP.Tables("TAB_Armatur")


        Dataset_DRP.Tables.Add("TAB_Rohr")
        Dataset_DRP.Tables("TAB_Rohr").Columns.Add("ID", GetType(Integer))
        Dataset_DRP.Tables("TAB_Rohr").Columns.Add("Bezeichnung", GetType(String))
        ' Anzeige_reihe is a String here, unlike the Integer used in the other TAB_ tables. A sort
        ' on this column compares text, so "10" comes before "2".
        Dataset_DRP.Tables("TAB_Rohr").Columns.Add("Anzeige_reihe", GetType(String))
        DataTable_TAB_Rohr = Dataset_DRP.Tables("TAB_Rohr")
#End Region

#Region "Fenberix"

        balkenprozent = 75
        Application.DoEvents()

        ' The whole Fenberix region, including DB_version5 and the progress steps above 75, runs
        ' only when Fenberix_incl is True. Otherwise balkenprozent ends at 75 when this sub
        ' returns.
        If Fenberix_incl = True Then

            ' Fenberix database connection. Its table names are resolved through
            ' Look_TAB_Fenberix_Bez, never through Look_TAB_Bez.
            Dataconnector_drp5 = New Odbc.OdbcConnection(Verbindungsstring & Fenberix_Pfad)

            DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM TAB_Bez", Dataconnector_drp5)
            DataAdapter_drp.Fill(Dataset_DRP, "FENBERIX_TAB_BEZ")
            ' Fenberix.mdb has its own TAB_Bez. Look_TAB_Fenberix_Bez is first called only after
            ' this view is built.
            Dataview_FENBERIX_TAB_Bez = New DataView(Dataset_DRP.Tables("FENBERIX_TAB_BEZ"), "", "TAB_Bez_Prog", DataViewRowState.CurrentRows)

            DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Fenberix_Bez("Modelle"), Dataconnector_drp5)
            DataAdapter_drp.Fill(Dataset_DRP, "FENBERIX_Modelle")
            ' Ten Double columns are appended to the model rows after the fill, in two groups of
            ' five with the suffixes _10 and _100. None of them receives a value in this sub.
            Dataset_DRP.Tables("FENBERIX_Modelle").Columns.Add("V2_10", GetType(Double))
            Dataset_DRP.Tables("FENBERIX_Modelle").Columns.Add("Rey_10", GetType(Double))
            Dataset_DRP.Tables("FENBERIX_Modelle").Columns.Add("dp2_10", GetType(Double))
            Dataset_DRP.Tables("FENBERIX_Modelle").Columns.Add("V_10", GetType(Double))
            Dataset_DRP.Tables("FENBERIX_Modelle").Columns.Add("dp_10", GetType(Double))
            Dataset_DRP.Tables("FENBERIX_Modelle").Columns.Add("V2_100", GetType(Double))
            Dataset_DRP.Tables("FENBERIX_Modelle").Columns.Add("Rey_100", GetType(Double))
            Dataset_DRP.Tables("FENBERIX_Modelle").Columns.Add("dp2_100", GetType(Double))
            Dataset_DRP.Tables("FENBERIX_Modelle").Columns.Add("V_100", GetType(Double))
            Dataset_DRP.Tables("FENBERIX_Modelle").Columns.Add("dp_100", GetType(Double))
            ' The last progress step, so balkenprozent stays at 85 when the Fenberix branch
            ' finishes.
            balkenprozent = 85
            Application.DoEvents()

            DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM Änderung ORDER BY id DESC", Dataconnector_drp5)
            DataAdapter_drp.Fill(Dataset_DRP, "ÄnderungenRMASS")
            ' The Fenberix change index, read like the others: highest id first, and an empty
            ' Änderung table throws at Rows.Item(0).
            DB_version5 = Dataset_DRP.Tables("ÄnderungenRMASS").Rows.Item(0).Item("Änderungsindex")

            DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Fenberix_Bez("Modell_Werkst"), Dataconnector_drp5)
            DataAdapter_drp.Fill(Dataset_DRP, "FENBERIX_Modelle_Werkstoff")

            DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Fenberix_Bez("Meldungen"), Dataconnector_drp5)
            DataAdapter_drp.Fill(Dataset_DRP, "FENBERIX_Meldungen")

            DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Fenberix_Bez("Grenzwerte"), Dataconnector_drp5)
            DataAdapter_drp.Fill(Dataset_DRP, "FENBERIX_Grenzwerte")

            ' These two unit tables go through Dataconnector_drp, which was closed after the units
            ' region. Fill opens a closed connection for the query and closes it again.
            ' Look_TAB_Bez_einh still resolves the names through the units TAB_Bez view built
            ' earlier.
            DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez_einh("Einh_Strömunsgeschw"), Dataconnector_drp)
            DataAdapter_drp.Fill(Dataset_DRP, "FENBERIX_Strömunsgeschw")

            DataAdapter_drp = New Odbc.OdbcDataAdapter("SELECT * FROM " & Look_TAB_Bez_einh("TAB_Genauigkeit"), Dataconnector_drp)
            DataAdapter_drp.Fill(Dataset_DRP, "FENBERIX_Genauigkeit")

            ' Unlike the other lookups in this region, the result is not put into a SELECT. It is
            ' only stored in excel_tabelle.
            excel_tabelle = Look_TAB_Fenberix_Bez("9930055")
        End If
#End Region

        ' The four change indices are joined in this fixed order: rotameter, units, fluids,
        ' Fenberix. For example, indices 12, 7, 5 and 3 give "DurepV Vers. 3.7/12/7/5/3". When
        ' Fenberix is not included, DB_version5 keeps whatever value it held before this sub ran.
        Titelleiste = "DurepV Vers. 3.7/" & DB_Version & "/" & DB_Version2 & "/" & DB_Version3 & "/" & DB_version5

    End Sub

#End Region

End Module
