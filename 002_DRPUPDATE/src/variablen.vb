''' <summary>
''' Shared global state and setup for an FTP-based update tool: connection settings, local paths,
''' and a DataSet whose "Impressum" table describes update entries. INIT_Konstanten must run before
''' create_xml_vorlage, because it creates the table schema that create_xml_vorlage fills with two
''' sample rows and saves as XML. INIT_Konstanten also depends on setting(1) being filled
''' beforehand.
''' </summary>
Module variablen

    ' FTPd-Zugang
    Public Host_Name, Host_Name_intern, Host_Name_EXTERN As String

    Public Host_Login_Name, Host_Login_PW As String

    Public Host_Port As Integer

    Public Host_path As String
    Public Client_Path As String

    Public Client_Temp_path As String
    Public Temp_verzeichnis As String


    Public Client_Inst_path As String

    Public File_Import_path, File_Import_datei As String

    Public Datarow_IO As DataRow
    Public Dataview_IO As DataView
    Public Dataset_IO As New DataSet

    Public nresult As Long

    Public Programmversion As String = "DRP_Update  Vers. 1.0b (20.12.06)"

    ''' <summary>
    ''' Eleven slots (indices 0 to 10); only setting(1) is read here.
    ''' </summary>
    Public setting(10) As String

    Public Abbruch, log, file_update As Boolean
    Public Programm_status As String

    Sub INIT_Konstanten()

        Host_Name_EXTERN = "updates.example"
        Host_Name_intern = "10.100.66.102"
        Host_Login_Name = "<FTP_USER_1>"
        Host_Login_PW = "<FTP_PASSWORD_1>"

        Host_Login_Name = "<FTP_USER_2>"
        Host_Login_PW = "<FTP_PASSWORD_2>"


        Host_Port = 21

        Host_path = "UPDATE"

        Client_Temp_path = "TEMP"

        ' Without setting(1) the program cannot work out the install path, so End stops the whole
        ' process at once.
        If setting(1) = "" Then
            MsgBox("durep_v not installed")
            End
        End If
        ' Drops the last four characters, e.g. "C:\prog\durep.exe" gives "C:\prog\durep"; a value
        ' of one to three characters makes Mid fail on the negative length.
        Client_Inst_path = Mid(setting(1), 1, Len(setting(1)) - 4)

        ' Adding a table whose name already exists throws, so this Sub must run only once per
        ' process.
        Dataset_IO.Tables.Add("Impressum")
        Dataset_IO.Tables("Impressum").Columns.Add("aktiv", GetType(System.String), "")
        Dataset_IO.Tables("Impressum").Columns.Add("Bezeichnung", GetType(System.String), "")
        Dataset_IO.Tables("Impressum").Columns.Add("Version", GetType(System.String), "")
        Dataset_IO.Tables("Impressum").Columns.Add("Hostname", GetType(System.String), "")
        Dataset_IO.Tables("Impressum").Columns.Add("Clientname", GetType(System.String), "")
        Dataset_IO.Tables("Impressum").Columns.Add("Verzeichnis", GetType(System.String), "")
        Dataset_IO.Tables("Impressum").Columns.Add("Datum", GetType(DateTime))

    End Sub

    Sub create_xml_vorlage()

        ' NewRow only takes the schema; the row joins the table only through Rows.Add, after which
        ' Datarow_IO is reused for the next row.
        Datarow_IO = Dataset_IO.Tables("Impressum").NewRow()
        Datarow_IO("aktiv") = "#2"
        Datarow_IO("Bezeichnung") = "Bezeichnungstext"
        Datarow_IO("Version") = "aktuelle Version"
        Datarow_IO("Hostname") = "file1.zip"
        Datarow_IO("Clientname") = "file1.exe"
        Datarow_IO("Verzeichnis") = "DB"
        Datarow_IO("Datum") = System.DateTime.Today()
        Dataset_IO.Tables("Impressum").Rows.Add(Datarow_IO)

        Datarow_IO = Dataset_IO.Tables("Impressum").NewRow()
        Datarow_IO("aktiv") = "#8"
        Datarow_IO("Bezeichnung") = "Bezeichnungstext2"
        Datarow_IO("Version") = "aktuelle Version"
        Datarow_IO("Hostname") = "file1.zip"
        Datarow_IO("Clientname") = "file1.exe"
        Datarow_IO("Verzeichnis") = "DB"
        Datarow_IO("Datum") = System.DateTime.Today()
        Dataset_IO.Tables("Impressum").Rows.Add(Datarow_IO)

        ' Writes the rows without their schema to a fixed path.
        Dataset_IO.WriteXml("c:\vorlage.xml")


    End Sub


End Module
