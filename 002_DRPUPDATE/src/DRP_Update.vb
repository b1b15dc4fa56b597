Imports Rebex.Net

Public Class DRP_Update

    ''' <summary>
    ''' Created anew on each Button1 click with the UI-marshalling proxies attached, and disposed
    ''' either when connecting fails or when the form closes.
    ''' </summary>
    Private _ftp As Ftp
    Private listActive As ListView = Nothing
    Private _serverDirs As Integer = 0
    Private _localDirs As Integer = 0
    Private _selectedDrive As Integer = -1
    Private _localPath As String = Nothing
    ''' <summary>
    ''' Busy flag and expected size in one value. -1 means idle, 0 means connecting or a download of
    ''' unknown size, and a positive value is a known byte count. IsFtpReady, the progress label and
    ''' ShowTransferStatus all read it.
    ''' </summary>
    Private _fileSize As Long = -1
    ''' <summary>
    ''' Start time of the current download; ShowTransferStatus subtracts it from the current time.
    ''' </summary>
    Private _transferTime As DateTime
    Private _cccMode As Boolean = False

    ''' <summary>
    ''' Colors passed to the log writers: black for plain server replies, dark green for commands
    ''' and steps, red for errors.
    ''' </summary>
    Private ReadOnly COLORDEFAULT As Color = Color.Black
    Private ReadOnly COLORCOMMAND As Color = Color.DarkGreen
    Private ReadOnly COLORERROR As Color = Color.Red
    Private ReadOnly COLORINFO As Color = Color.Blue
    Private ReadOnly COLORTLS As Color = Color.BlueViolet

    ''' <summary>
    ''' Declarations for the native zip DLL's entry points. In this file only InitZip, SetLanguage
    ''' and UnZipEx are called. A negative UnZipEx result is treated as a failed install.
    ''' </summary>
    Public Declare Function sevZIP_Init Lib "sevZip32.dll" Alias "InitZip" (ByVal sInit As String) As Boolean
    Public Declare Sub sevZIP_SetLanguage Lib "sevZip32.dll" Alias "SetLanguage" (ByVal nLanguage As Long)
    Public Declare Sub sevZIP_SetCompressionRate Lib "sevZip32.dll" _
      Alias "SetCompressionRate" (ByVal nRate As Long)
    Public Declare Sub sevZIP_SetRootDir Lib "sevZip32.dll" Alias "SaveFolderLocation" (ByVal sRootPath As String)
    Public Declare Function sevZIP_ZipFile Lib "sevZip32.dll" Alias "ZipFile" (ByVal sZipFile As String, ByVal sSourceFile As String, ByVal sPassword As String, ByVal nOverwrite As Long, ByVal hStatus As Long) As Long
    Public Declare Function sevZIP_ZipAddFile Lib "sevZip32.dll" Alias "ZipAddFile" (ByVal sZipFile As String, ByVal sFilesToAdd As String, ByVal nOverwrite As Long, ByVal hStatus As Long) As Long
    Public Declare Function sevZIP_ZipDeleteFile Lib "sevZip32.dll" Alias "ZipDeleteFile" (ByVal sZipFile As String, ByVal sFilesToDelete As String, ByVal hStatus As Long) As Long
    Public Declare Function sevZIP_ZipFolderEx Lib "sevZip32.dll" Alias "ZipFolderEx" _
       (ByVal sZipFile As String, ByVal sSourcePath As String, ByVal sFileSpec As String, ByVal nSubFolder As Long, ByVal sPassword As String, ByVal nOverwrite As Long, ByVal hStatus As Long) As Long
    Public Declare Function sevZIP_ZipFileCount Lib "sevZip32.dll" Alias "ZipFileCount" (ByVal sZipFile As String) As Long
    Public Declare Function sevZIP_ZipFileInfo Lib "sevZip32.dll" Alias "ZipFileInfo" (ByVal sZipFile As String, ByVal nIndex As Long, ByVal hWnd As Long) As Long
    Public Declare Function sevZIP_UnzipEx Lib "sevZip32.dll" _
      Alias "UnZipEx" (ByVal sZipFile As String, ByVal sDestPath As String, ByVal sFileSpec As String, ByVal nSubFolder As Long, ByVal sPassword As String, ByVal nOverwriteState As Long, ByVal hStatus As Long) _
      As Long

    Public Declare Sub sevZIP_CancelZip Lib "sevZip32.dll" Alias "CancelZip" ()
    Public Declare Function sevZIP_ZipProgress Lib "sevZip32.dll" Alias "ZipProgress" () As Long

    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        'Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub

#Region "Command processing"

    Public Sub WriteToLog(ByVal message As String)
        WriteToLog(message, COLORDEFAULT)
    End Sub

    ''' <summary>
    ''' Rebex reports a dropped connection as ConnectionClosed wrapping the real cause, so that
    ''' wrapper is peeled off first. Protocol and TLS errors then log only their message, because
    ''' the server text is what matters. Every other exception logs its full ToString, stack trace
    ''' included.
    ''' </summary>
    Public Sub WriteToLog(ByVal x As Exception)
        Dim ftpX As FtpException = Nothing
        If TypeOf x Is FtpException Then ftpX = CType(x, FtpException)
        If Not ftpX Is Nothing AndAlso ftpX.Status = FtpExceptionStatus.ConnectionClosed Then
            x = ftpX.InnerException
            If TypeOf x Is FtpException Then ftpX = CType(x, FtpException)
        End If

        If Not ftpX Is Nothing Then
            If ftpX.Status = FtpExceptionStatus.ProtocolError OrElse ftpX.Status = FtpExceptionStatus.TlsError Then
                WriteToLog("* " + x.Message, COLORERROR)
                Return
            End If
        End If

        WriteToLog("* " + x.ToString, COLORERROR)
    End Sub


    Public Sub WriteToLog(ByVal message As String, ByVal color As Color)
        ' The lock serializes appends to the log box. The selection color is set right before
        ' AppendText so that the appended line takes that color.
        SyncLock tbLog
            tbLog.Focus()
            tbLog.SelectionColor = color
            tbLog.AppendText(message + ControlChars.Cr + ControlChars.Lf)

        End SyncLock
    End Sub

    ''' <summary>
    ''' Writes the short progress steps the user sees. tbLog carries the raw FTP dialogue and is
    ''' made visible by the "l" command-line argument.
    ''' </summary>
    Public Sub writetoinfo(ByVal message As String, ByVal color As Color)
        info.Focus()
        info.SelectionColor = color
        info.AppendText(message + ControlChars.Cr + ControlChars.Lf)

    End Sub

#End Region

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub DRP_Update_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reads the installed component values into setting(1..9). Entries 4 to 9 are what the
        ' impressum's Version column is compared against, indexed by the row's "aktiv" number.
        setting(1) = GetSetting("WELBETOR", "DUREP_V", "DATABASE", "")
        setting(2) = GetSetting("WELBETOR", "DUREP_V", "Programm", "")
        ' When no program value is stored, it is derived by dropping the last three characters of
        ' the database value; for example "ABCDEF" becomes "ABC".
        If setting(2) = "" And setting(1) <> "" Then
            setting(2) = Mid(setting(1), 1, Len(setting(1)) - 3)
        End If
        setting(3) = GetSetting("WELBETOR", "DUREP_V", "SAP", "")
        setting(4) = GetSetting("WELBETOR", "DUREP_V", "DB_INDEX_Rotameter", "")
        setting(5) = GetSetting("WELBETOR", "DUREP_V", "DB_INDEX_Fenberix", "")
        setting(6) = GetSetting("WELBETOR", "DUREP_V", "DB_INDEX_Einheiten", "")
        setting(7) = GetSetting("WELBETOR", "DUREP_V", "DB_INDEX_Messstoffe", "")
        setting(8) = GetSetting("WELBETOR", "DUREP_V", "Programm_Version", "")
        setting(9) = GetSetting("WELBETOR", "DUREP_V", "USER", "")
        INIT_Konstanten()
        ' Source precedence. The default is the external host; a stored WEB flag keeps it, a
        ' stored OBREFEN flag overrides it with the internal host, and a FILE flag switches to a
        ' local zip file. The menu items store only one of these flags at a time.
        Host_Name = Host_Name_EXTERN
        file_update = False
        If GetSetting("WELBETOR", "UPDATE", "WEB", "") = "1" Then Host_Name = Host_Name_EXTERN
        If GetSetting("WELBETOR", "UPDATE", "OBREFEN", "") = "1" Then Host_Name = Host_Name_intern
        If GetSetting("WELBETOR", "UPDATE", "FILE", "") = "1" Then file_update = True
        Dim msg As String
        ' Command-line letters are applied after the stored flags, so they win. The first element
        ' is the executable path and matches no case.
        For Each msg In Environment.GetCommandLineArgs()

            Select Case msg
                Case "l", "L"
                    tbLog.Visible = True
                Case "i", "I"
                    Host_Name = Host_Name_intern
                    file_update = False
                Case "e", "E"
                    Host_Name = Host_Name_EXTERN
                    file_update = False
                Case "f", "F"
                    Host_Name = ""
                    file_update = True
            End Select
        Next
        ' Uses the process's current directory rather than the executable's folder. The temp
        ' download folder is built under it.
        Client_Path = System.IO.Directory.GetCurrentDirectory.ToString.Trim
        Temp_verzeichnis = Client_Path & "\" & Client_Temp_path
        System.IO.Directory.CreateDirectory(Temp_verzeichnis)
        ' \temps silfe löschen
        Try
            Kill(Temp_verzeichnis & "\*.*")
        Catch
        End Try
        Header()


    End Sub
    ''' <summary>
    ''' Rebex raises these events on its own threads, and the handlers touch controls. Each proxy
    ''' therefore marshals the call onto the UI thread with Invoke.
    ''' </summary>
    Private Sub StateChangedProxy(ByVal sender As Object, ByVal e As FtpStateChangedEventArgs)
        Invoke(New FtpStateChangedEventHandler(AddressOf StateChanged), New Object() {sender, e})
    End Sub 'StateChangedProxy
    Public Sub TransferProgressProxy(ByVal sender As Object, ByVal e As FtpTransferProgressEventArgs)
        Invoke(New FtpTransferProgressEventHandler(AddressOf TransferProgress), New Object() {sender, e})
    End Sub 'TransferProgressProxy
    Public Sub ResponseReadProxy(ByVal sender As Object, ByVal e As FtpResponseReadEventArgs)
        Invoke(New FtpResponseReadEventHandler(AddressOf ResponseRead), New Object() {sender, e})
    End Sub 'ResponseReadProxy
    Public Sub CommandSentProxy(ByVal sender As Object, ByVal e As FtpCommandSentEventArgs)
        Invoke(New FtpCommandSentEventHandler(AddressOf CommandSent), New Object() {sender, e})
    End Sub 'CommandSentProxy

    ''' <summary>
    ''' Runs the whole update in order: connect (FTP only), fetch and evaluate the impressum with
    ''' user confirmation, then install the packages. Each stage runs only while Abbruch is still
    ''' False. Handlers are attached before connecting so that the login dialogue is logged too.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        info.Visible = True
        Abbruch = False
        _ftp = New Ftp()
        Button1.Visible = False
        AddHandler _ftp.ResponseRead, AddressOf ResponseReadProxy
        AddHandler _ftp.CommandSent, AddressOf CommandSentProxy
        AddHandler _ftp.TransferProgress, AddressOf TransferProgressProxy
        AddHandler _ftp.StateChanged, AddressOf StateChangedProxy
        ' licens initieren
        sevZIP_Init("SEVZIP-LICENSE-KEY")
        ' deutsche Sprache einstellen
        sevZIP_SetLanguage(0)

        ' In file mode no connection is made; _ftp exists only to hold the handlers.
        If Not file_update Then ftp_connect()

        If Not Abbruch Then
            If file_update Then
                File_download_impressum()
            Else
                FTP_download_Impressum()
            End If
            If Not Abbruch Then
                If file_update Then
                    Daten_kopieren_file()
                Else
                    Daten_kopieren()
                End If

                ' A package that failed to install sets Abbruch.
                If Not Abbruch Then writetoinfo("update successful", COLORCOMMAND) Else writetoinfo("update stoped", COLORERROR)
            Else
                writetoinfo("update stoped", COLORERROR)
            End If
        End If
        ' After one run the start button stays disabled. Button2 becomes the only way forward, and
        ' it ends the process.
        Button1.Enabled = False
        Button2.Visible = True
    End Sub



#Region "Status processing"

    Public Sub StateChanged(ByVal sender As Object, ByVal e As FtpStateChangedEventArgs)
        Select Case e.NewState
            Case FtpState.Disconnected, FtpState.LoggedOff
                lblProgress.Text = "Disconnected"
            Case FtpState.Ready
                lblProgress.Text = "Ready"
        End Select
    End Sub

#End Region

#Region "Progress processing"

    Public Sub TransferProgress(ByVal sender As Object, ByVal e As FtpTransferProgressEventArgs)
        ' Only shows bytes while an operation is marked busy (_fileSize >= 0). Progress from any
        ' other moment is ignored.
        If e.State <> FtpTransferState.None AndAlso _fileSize >= 0 Then
            lblProgress.Text = e.BytesTransfered.ToString + " bytes"
        End If
    End Sub

#End Region

#Region "Response/Command processing"

    Public Sub ResponseRead(ByVal sender As Object, ByVal e As FtpResponseReadEventArgs)
        WriteToLog(e.Response)
    End Sub

    Public Sub CommandSent(ByVal sender As Object, ByVal e As FtpCommandSentEventArgs)
        Dim text As String = e.Command.ToString
        ' Any command that begins with "PASS" and is longer than the word itself is logged as
        ' "PASS ***", so the login password never reaches the log.
        If Not text Is Nothing AndAlso text.Length > "PASS".Length AndAlso text.IndexOf("PASS") = 0 Then
            text = "PASS ***"
        End If
        WriteToLog(text, COLORCOMMAND)
    End Sub

#End Region

#Region "Actions "

    ''' <summary>
    ''' Connects in active mode with a 90-second timeout, then logs in. Any failure shows a message,
    ''' disposes _ftp, sets it to Nothing and sets Abbruch, which stops Button1_Click from
    ''' downloading.
    ''' </summary>
    Public Sub ftp_connect()
        Dim ex As Exception
        Try
            ' connect
            WriteToLog("> connecting to " + Host_Name + ":" + Host_Port.ToString(), COLORCOMMAND)
            writetoinfo("> connecting to " + Host_Name + ":" + Host_Port.ToString(), COLORCOMMAND)

            _ftp.Passive = False
            _ftp.Timeout = 90000

            Try
                ' Marking the client busy during the connect lets TransferProgress and IsFtpReady
                ' see an operation in progress. Both Finally blocks put the flag back to idle.
                _fileSize = 0

                Dim result As IAsyncResult = _ftp.BeginConnect(Host_Name, Host_Port, Nothing, Nothing)
                ' Polls the asynchronous connect, pumping messages so that the window and the
                ' Invoke-based proxies stay responsive. A plain blocking connect would deadlock
                ' the proxies' Invoke calls.
                While Not result.IsCompleted
                    Application.DoEvents()
                    Threading.Thread.Sleep(1)
                End While

                _ftp.EndConnect(result)
            Finally
                _fileSize = -1
            End Try
            ' login
            _ftp.Login(Host_Login_Name, Host_Login_PW)

        Catch ex
            ' disconnect, if connected
            WriteToLog(ex)
            MsgBox("error to login ftp")
            _ftp.Dispose()
            _ftp = Nothing
            Abbruch = True
        Finally
            _fileSize = -1
        End Try
    End Sub


    ''' <summary>
    ''' Returns without logging when idle (-1) or when the size is unknown (0). In this file every
    ''' DownloadFile call passes 0, so for those downloads it stops at the zero check.
    ''' </summary>
    Private Sub ShowTransferStatus()
        If _fileSize = -1 Then
            Return
        End If
        If _fileSize = 0 Then
            ' no transfer has been made
            Return
        End If

        ' Worked example: 2048000 bytes over 125 seconds gives "2048000 bytes transferred in 2
        ' mins 5 secs at 16 KB/s". The speed is 2048000 / 125 = 16384, then / 1024 = 16.
        Dim text As String = _fileSize.ToString + " byte" + IIf(_fileSize > 1, "s", Nothing) + " transferred"

        Dim timeSpan As TimeSpan = DateTime.Now.Subtract(_transferTime)
        If timeSpan.TotalSeconds > 1 Then
            text += " in" + IIf(timeSpan.Days > 0, " " + timeSpan.Days.ToString + " day" + IIf(timeSpan.Days > 1, "s", Nothing), Nothing)
            text += IIf(timeSpan.Hours > 0, " " + timeSpan.Hours.ToString + " hour" + IIf(timeSpan.Hours > 1, "s", Nothing), Nothing)
            text += IIf(timeSpan.Minutes > 0, " " + timeSpan.Minutes.ToString + " min" + IIf(timeSpan.Minutes > 1, "s", Nothing), Nothing)
            text += IIf(timeSpan.Seconds > 0, " " + timeSpan.Seconds.ToString + " sec" + IIf(timeSpan.Seconds > 1, "s", Nothing), Nothing)
            text += " at " + ((Fix(_fileSize) / Fix(timeSpan.TotalSeconds)) / 1024).ToString + " KB/s"
        Else
            text += " in " + timeSpan.TotalSeconds.ToString + " sec"
        End If

        WriteToLog("> " + text, COLORCOMMAND)
    End Sub

    ''' <summary>
    ''' Completion handler, always run on the UI thread. Resetting _fileSize to -1 is what ends the
    ''' DoEvents wait loops that follow each DownloadFile call.
    ''' </summary>
    Private Sub TransferFinished(ByVal err As Exception, ByVal refreshFtp As Boolean)
        If Not err Is Nothing Then
            WriteToLog(err)
        End If

        ShowTransferStatus()
        _fileSize = -1
        pbTransfer.Value = 0
    End Sub

    Delegate Sub TransferFinishedDelegate(ByVal err As Exception, ByVal refreshFtp As Boolean)
    ''' <summary>
    ''' Runs when BeginGetFile finishes. EndGetFile rethrows any transfer error, and both paths hand
    ''' over to TransferFinished. The busy flag is therefore cleared on success and on failure
    ''' alike.
    ''' </summary>
    Public Sub DownloadCallback(ByVal asyncResult As IAsyncResult)
        Try
            _ftp.EndGetFile(asyncResult)

            Invoke(New TransferFinishedDelegate(AddressOf TransferFinished), New Object() {Nothing, False})
        Catch ex As Exception
            Invoke(New TransferFinishedDelegate(AddressOf TransferFinished), New Object() {ex, False})
        End Try
    End Sub

    ''' <summary>
    ''' Idle means _fileSize is -1. Callers spin on this after starting a download.
    ''' </summary>
    Private Function IsFtpReady() As Boolean
        If _fileSize <> -1 Then
            ' an operation is running
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Starts a binary download of fileName from the current server directory into
    ''' localPath\fileName and returns at once. If another operation is running, it returns silently
    ''' without downloading.
    ''' </summary>
    Private Sub DownloadFile(ByVal fileName As String, ByVal localPath As String, ByVal size As Long)
        ' get local file path
        localPath = IO.Path.Combine(localPath, fileName)

        If Not IsFtpReady() Then
            Return
        End If

        ' set transfer type
        _ftp.SetTransferType(FtpTransferType.Binary)

        ' download the file
        Try
            ' The flag is set before BeginGetFile so that the caller's wait loop sees the busy
            ' state. If the call throws, the flag is reset here, because no callback will come.
            _fileSize = size
            _transferTime = DateTime.Now
            _ftp.BeginGetFile(fileName, localPath, AddressOf DownloadCallback, Nothing)

        Catch ex As Exception
            _fileSize = -1
            WriteToLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' File-mode counterpart of FTP_download_Impressum. The user picks the impressum zip, it is
    ''' unpacked into the temp folder and evaluated, and the user confirms. Cancelling the dialog,
    ''' finding no rows or answering No sets Abbruch.
    ''' </summary>
    Public Sub File_download_impressum()
        Dim name As String

        Dim i As Int64
        Dim activ_db_number As Integer
        Dim parms As String
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            File_Import_datei = OpenFileDialog1.FileName
            ' Strips the last 13 characters, the length of "impressum.zip". For
            ' "D:\pkg\impressum.zip" this leaves "D:\pkg\" with its trailing backslash. That is
            ' why package paths later append hostname without a separator.
            File_Import_path = Mid(File_Import_datei, 1, Len(File_Import_datei) - 13)
            Try
                ' zielest io_temp impressum löschen
                Kill(Client_Path & "\" & Client_Temp_path & "\impressum.xml")
                writetoinfo("delete old impressum", COLORCOMMAND)
            Catch
            End Try
            Try
                ' upack imressum
                nresult = sevZIP_UnzipEx(File_Import_datei, Client_Path & "\" & Client_Temp_path, "*.*", 0, "", 2, 0)
                writetoinfo("unzip impressum.zip", COLORCOMMAND)
            Catch
                writetoinfo("unzip impressum failed", COLORERROR)
                Abbruch = True
                Exit Sub
            End Try

            If auswerten_impressum() Then

                For i = 1 To Dataview_IO.Count
                    parms = Dataview_IO(i - 1).Row("aktiv")
                    ' Len of an Integer variable gives its storage size, so this test always
                    ' passes. "aktiv" is always cut to its 2nd and 3rd characters; for example
                    ' "A07" becomes "07", which gives 7.
                    If Len(activ_db_number) > 0 Then parms = Mid(parms, 2, 2)
                    activ_db_number = Int(Val(parms))

                    ' Rows numbered below 4 are always listed. From 4 upward, a row is listed when
                    ' its Version, trimmed and upper-cased, is greater than or equal to the stored
                    ' setting of the same index. The comparison is between strings, not numbers.
                    If activ_db_number < 4 Then
                        name = name + Dataview_IO.Item(i - 1).Row("clientname") + " Version " + Dataview_IO.Item(i - 1).Row("Version") + vbCrLf
                    Else
                        If Trim(Dataview_IO.Item(i - 1).Row("Version")).ToUpper >= setting(activ_db_number).ToUpper Then
                            name = name + Dataview_IO.Item(i - 1).Row("clientname") + " Version " + setting(activ_db_number).ToUpper + " > " + Dataview_IO.Item(i - 1).Row("Version") + vbCrLf
                        End If
                    End If
                Next
            End If

            If Dataview_IO Is Nothing OrElse Dataview_IO.Count = 0 Then
                name = "no updates available "
                MsgBox(name)
                Abbruch = True
                Exit Sub

            Else
                name = name & vbCrLf
                name = name & "!!! please close all running applications !!!" & vbCrLf
                name = name & vbCrLf
                name = name & "continue ?" & vbCrLf

                If MsgBox(name, MsgBoxStyle.YesNo, "available updates") = MsgBoxResult.No Then
                    Abbruch = True
                    Exit Sub
                Else
                    Abbruch = False
                End If
            End If
        Else
            Abbruch = True
        End If
    End Sub

    ''' <summary>
    ''' FTP-mode flow. It changes to /UPDATE, downloads and unpacks impressum.zip into the temp
    ''' folder, lists the offered versions for confirmation, then downloads each selected package
    ''' file into the temp folder for Daten_kopieren.
    ''' </summary>
    Public Sub FTP_download_Impressum()
        Dim name As String
        Dim Verzeichnis As String
        Dim i As Int64
        Dim activ_db_number As Integer
        Dim parms As String

        Client_Path = System.IO.Directory.GetCurrentDirectory.ToString.Trim
        Try
            _ftp.ChangeDirectory("/UPDATE")

        Catch
            MsgBox("ERROR change to /Update reading on FTP-server")
            Abbruch = True
            Exit Sub
        End Try
        Try
            writetoinfo("before load impressum", COLORCOMMAND)
            writetoinfo("after load impressum", COLORCOMMAND)
        Catch
            MsgBox("ERROR get Filezize impressum.zip on FTP-server")
            Abbruch = True
            Exit Sub
        End Try

        writetoinfo("download impressum", COLORCOMMAND)
        Try
            ' zielest io_temp impressum löschen
            Kill(Client_Path & "\" & Client_Temp_path & "\impressum.xml")
            writetoinfo("delete old impressum", COLORCOMMAND)
        Catch
        End Try
        ' Each download is followed by a DoEvents loop, because DownloadFile is asynchronous and
        ' the next step needs the file on disk.
        DownloadFile("impressum.zip", Client_Path & "\" & Client_Temp_path, 0)

        Do
            Application.DoEvents()
        Loop While Not IsFtpReady()
        Try
            ' upack imressum
            nresult = sevZIP_UnzipEx(Client_Path & "\" & Client_Temp_path & "\impressum.zip", Client_Path & "\" & Client_Temp_path, "*.*", 0, "", 2, 0)
            writetoinfo("unzip impressum.zip", COLORCOMMAND)
        Catch
            writetoinfo("unzip impressum failed", COLORERROR)
            Exit Sub
        End Try


        ' name is reused: first it holds the confirmation text, and later each row's package file
        ' name.
        name = ""
        If auswerten_impressum() Then

            For i = 1 To Dataview_IO.Count
                parms = Dataview_IO(i - 1).Row("aktiv")
                If Len(activ_db_number) > 0 Then parms = Mid(parms, 2, 2)
                activ_db_number = Int(Val(parms))

                If activ_db_number < 4 Then
                    name = name + Dataview_IO.Item(i - 1).Row("clientname") + " Version " + Dataview_IO.Item(i - 1).Row("Version") + vbCrLf
                Else
                    If Trim(Dataview_IO.Item(i - 1).Row("Version")).ToUpper >= setting(activ_db_number).ToUpper Then
                        name = name + Dataview_IO.Item(i - 1).Row("clientname") + " Version " + setting(activ_db_number).ToUpper + " > " + Dataview_IO.Item(i - 1).Row("Version") + vbCrLf
                    End If
                End If
            Next
        End If

        If Dataview_IO Is Nothing OrElse Dataview_IO.Count = 0 Then
            ' no updates found.
            name = "no updates available "
            MsgBox(name)
            Abbruch = True
        Else
            name = name & vbCrLf
            name = name & "!!! please close all running applications !!!" & vbCrLf
            name = name & vbCrLf
            name = name & "continue ?" & vbCrLf

            If MsgBox(name, MsgBoxStyle.YesNo, "available updates") = MsgBoxResult.No Then
                Abbruch = True
                Exit Sub
            End If

            ' Downloads the package named in each row's Hostname column. Rows from index 4 upward
            ' are skipped when their Version is lower than the stored setting. Rows below 4 are
            ' always fetched.
            For i = 1 To Dataview_IO.Count
                name = "" + Dataview_IO.Item(i - 1).Row("Hostname")
                Verzeichnis = "" + Dataview_IO.Item(i - 1).Row("Verzeichnis")
                parms = Dataview_IO(i - 1).Row("aktiv")
                If Len(activ_db_number) > 0 Then parms = Mid(parms, 2, 2)
                activ_db_number = Int(Val(parms))

                If activ_db_number >= 4 Then
                    If Trim(Dataview_IO.Item(i - 1).Row("Version")).ToUpper >= setting(activ_db_number).ToUpper Then
                    Else
                        GoTo weiter
                    End If
                End If


                ' The package name is also used as the local file name. Rows with an empty name,
                ' or a name that would resolve outside the temp folder, are skipped.
                If name = "" OrElse Not Im_Ordner(Client_Path & "\" & Client_Temp_path, Client_Path & "\" & Client_Temp_path & "\" & name) Then GoTo weiter
                Try
                Catch
                    MsgBox(name & " NICHT VORHANDEN")
                    GoTo weiter
                End Try
                writetoinfo("download " & name, COLORCOMMAND)
                DownloadFile(name, Client_Path & "\" & Client_Temp_path, 0)

                Do
                    Application.DoEvents()
                Loop While Not IsFtpReady()

weiter:
            Next
        End If
    End Sub

    ''' <summary>
    ''' Installs the packages downloaded by FTP_download_Impressum from the temp folder, one
    ''' impressum row at a time. The old file named in clientname is deleted, then the package is
    ''' unzipped into the install path or its Verzeichnis subfolder. A failing row sets Abbruch, but
    ''' the remaining rows are still processed.
    ''' </summary>
    Public Sub Daten_kopieren()
        writetoinfo("install files", COLORCOMMAND)
        Dim hostname As String
        Dim Verzeichnis As String
        Dim i As Int64
        Dim activ_db_number As Integer
        Dim parms As String
        Dim clientname As String
        For i = 1 To Dataview_IO.Count
            hostname = "" + Dataview_IO.Item(i - 1).Row("Hostname")
            Verzeichnis = "" + Dataview_IO.Item(i - 1).Row("Verzeichnis")
            clientname = "" + Dataview_IO.Item(i - 1).Row("clientname")

            If hostname = "" Then GoTo weiter


            parms = Dataview_IO(i - 1).Row("aktiv")
            If Len(activ_db_number) > 0 Then parms = Mid(parms, 2, 2)
            activ_db_number = Int(Val(parms))

            ' Version gating here covers only indexes 4 to 8. Rows outside that range, including
            ' numbers 9 and up, install without a version check.
            If activ_db_number = 8 Then
                If Trim(Dataview_IO.Item(i - 1).Row("Version")).ToUpper >= setting(activ_db_number).ToUpper Then
                Else
                    GoTo weiter
                End If
            End If

            If activ_db_number >= 4 And activ_db_number < 8 Then
                If Trim(Dataview_IO.Item(i - 1).Row("Version")).ToUpper >= setting(activ_db_number).ToUpper Then
                Else
                    GoTo weiter
                End If
            End If
            ' Names from the impressum may not lead out of the install or package folder.
            If Not (Im_Ordner(Client_Inst_path, Client_Inst_path & "\" & Verzeichnis) And Im_Ordner(Client_Inst_path & "\" & Verzeichnis, Client_Inst_path & "\" & Verzeichnis & "\" & clientname.Trim) _
                    And Im_Ordner(Client_Path & "\" & Client_Temp_path, Client_Path & "\" & Client_Temp_path & "\" & hostname)) Then
                writetoinfo("not install " & hostname, COLORERROR)
                Abbruch = True
                GoTo weiter
            End If
            '  delete old versions
            If clientname <> "" Then
                ' Kill throws when the old file does not exist; that case is ignored so that a
                ' first install still proceeds.
                Try
                    If Verzeichnis = "" Then
                        Kill(Client_Inst_path & "\" & clientname.Trim)
                    Else
                        Kill(Client_Inst_path & "\" & Verzeichnis & "\" & clientname.Trim)
                    End If
                Catch e As Exception
                End Try
            End If
            ' With no Verzeichnis, the package is unpacked straight into Client_Inst_path. A
            ' negative result from the zip DLL counts as failure.
            If Verzeichnis = "" Then
                nresult = sevZIP_UnzipEx(Client_Path & "\" & Client_Temp_path & "\" & hostname, Client_Inst_path, "*.*", 0, "", 2, 0)
                If nresult < 0 Then
                    writetoinfo("not install " & hostname, COLORERROR)
                    Abbruch = True
                    GoTo weiter
                End If
                writetoinfo("install " & hostname, COLORCOMMAND)
            Else
                Try
                    nresult = sevZIP_UnzipEx(Client_Path & "\" & Client_Temp_path & "\" & hostname, Client_Inst_path & "\" & Verzeichnis, "*.*", 0, "", 2, 0)
                    If nresult < 0 Then Throw New IO.IOException(hostname)
                    writetoinfo("install " & hostname, COLORCOMMAND)
                Catch
                    writetoinfo("not install " & hostname, COLORCOMMAND)
                    Abbruch = True
                    GoTo weiter
                End Try
            End If

weiter:
        Next
    End Sub

    ''' <summary>
    ''' Same install loop as Daten_kopieren, but the packages are read from the folder of the chosen
    ''' impressum zip (File_Import_path) rather than from the temp download folder.
    ''' </summary>
    Public Sub Daten_kopieren_file()
        writetoinfo("install files", COLORCOMMAND)
        Dim hostname As String
        Dim Verzeichnis As String
        Dim i As Int64
        Dim activ_db_number As Integer
        Dim parms As String
        Dim clientname As String
        For i = 1 To Dataview_IO.Count
            hostname = "" + Dataview_IO.Item(i - 1).Row("Hostname")
            Verzeichnis = "" + Dataview_IO.Item(i - 1).Row("Verzeichnis")
            clientname = "" + Dataview_IO.Item(i - 1).Row("clientname")

            If hostname = "" Then GoTo weiter


            parms = Dataview_IO(i - 1).Row("aktiv")
            If Len(activ_db_number) > 0 Then parms = Mid(parms, 2, 2)
            activ_db_number = Int(Val(parms))

            If activ_db_number = 8 Then
                If Trim(Dataview_IO.Item(i - 1).Row("Version")).ToUpper >= setting(activ_db_number).ToUpper Then
                Else
                    GoTo weiter
                End If
            End If

            If activ_db_number >= 4 And activ_db_number < 8 Then
                If Trim(Dataview_IO.Item(i - 1).Row("Version")).ToUpper >= setting(activ_db_number).ToUpper Then
                Else
                    GoTo weiter
                End If
            End If
            ' Names from the impressum may not lead out of the install or package folder.
            If Not (Im_Ordner(Client_Inst_path, Client_Inst_path & "\" & Verzeichnis) And Im_Ordner(Client_Inst_path & "\" & Verzeichnis, Client_Inst_path & "\" & Verzeichnis & "\" & clientname.Trim) _
                    And Im_Ordner(File_Import_path, File_Import_path & hostname)) Then
                writetoinfo("not install " & hostname, COLORERROR)
                Abbruch = True
                GoTo weiter
            End If
            '  delete old versions
            If clientname <> "" Then
                Try
                    If Verzeichnis = "" Then
                        Kill(Client_Inst_path & "\" & clientname.Trim)
                    Else
                        Kill(Client_Inst_path & "\" & Verzeichnis & "\" & clientname.Trim)
                    End If
                Catch e As Exception
                End Try
            End If
            If Verzeichnis = "" Then
                nresult = sevZIP_UnzipEx(File_Import_path & hostname, Client_Inst_path, "*.*", 0, "", 2, 0)
                If nresult < 0 Then
                    writetoinfo("not install " & hostname, COLORERROR)
                    Abbruch = True
                    GoTo weiter
                End If
                writetoinfo("install " & hostname, COLORCOMMAND)
            Else
                Try
                    nresult = sevZIP_UnzipEx(File_Import_path & hostname, Client_Inst_path & "\" & Verzeichnis, "*.*", 0, "", 2, 0)
                    If nresult < 0 Then Throw New IO.IOException(hostname)
                    writetoinfo("install " & hostname, COLORCOMMAND)
                Catch
                    writetoinfo("not install " & hostname, COLORCOMMAND)
                    Abbruch = True
                    GoTo weiter
                End Try
            End If

weiter:
        Next
    End Sub


    ''' <summary>
    ''' True when Pfad, with its ".." resolved, is the folder Ordner or lies inside it.
    ''' </summary>
    Private Function Im_Ordner(ByVal Ordner As String, ByVal Pfad As String) As Boolean
        ' A separator is appended to both resolved paths so that prefix matching respects folder
        ' boundaries. "C:\App\" is not a prefix of "C:\AppX\", while "C:\App\Sub\" is. An empty
        ' subpath resolves to the folder itself and passes. Backslashes are converted to the
        ' platform separator first.
        Dim s As Char = IO.Path.DirectorySeparatorChar
        Ordner = IO.Path.GetFullPath(Ordner.Replace("\"c, s)).TrimEnd(s) & s
        Return (IO.Path.GetFullPath(Pfad.Replace("\"c, s)).TrimEnd(s) & s).StartsWith(Ordner, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Loads impressum.xml from the temp folder into Dataset_IO and builds Dataview_IO over its
    ''' "impressum" table. Returns True only when that view has rows. A failed XML load is logged,
    ''' and the view is still built from whatever Dataset_IO holds.
    ''' </summary>
    Public Function auswerten_impressum() As Boolean
        auswerten_impressum = False
        If System.IO.File.Exists(Client_Path & "\" & Client_Temp_path & "\impressum.xml") = False Then
            WriteToLog("Impressum not found", COLORERROR)
            Exit Function
        End If
        Try
            Dataset_IO.ReadXml(Client_Path & "\" & Client_Temp_path & "\impressum.xml")
        Catch

            WriteToLog("load error : " & Client_Path & "\" & Client_Temp_path & "\impressum.xml", COLORERROR)
        End Try

        Try
            ' If this fails, the error is logged and the result stays False. Callers then decide
            ' from Dataview_IO's state.
            Dataview_IO = New DataView(Dataset_IO.Tables("impressum"), "", "", DataViewRowState.CurrentRows)
            auswerten_impressum = Dataview_IO.Count > 0
        Catch
            WriteToLog("dataview error : impressum", COLORERROR)
        End Try
    End Function


#End Region

    Private Sub DRP_Update_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        If Not _ftp Is Nothing Then
            _ftp.Dispose()
        End If
    End Sub


    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

    End Sub

    ''' <summary>
    ''' Deleting the whole UPDATE section first leaves only the flag chosen here for the next start.
    ''' On Error skips the error raised when the section does not exist yet.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        On Error GoTo weiter
        DeleteSetting("WELBETOR", "UPDATE")
weiter:
        SaveSetting("WELBETOR", "UPDATE", "WEB", "1")
        Host_Name = Host_Name_EXTERN
        file_update = False
        Header()
    End Sub

    ''' <summary>
    ''' Same reset-then-store pattern, selecting the internal host for this session and later
    ''' starts.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        On Error GoTo weiter
        DeleteSetting("WELBETOR", "UPDATE")
weiter:
        SaveSetting("WELBETOR", "UPDATE", "OBREFEN", "1")

        Host_Name = Host_Name_intern
        file_update = False
        Header()

    End Sub

    ''' <summary>
    ''' Switches to file mode only; Host_Name keeps its current value, which the file flow does not
    ''' use.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        On Error GoTo weiter
        DeleteSetting("WELBETOR", "UPDATE")
weiter:
        SaveSetting("WELBETOR", "UPDATE", "FILE", "1")
        file_update = True
        Header()
    End Sub

    ''' <summary>
    ''' Shows the active source in the window title after start-up and after each menu switch.
    ''' </summary>
    Private Sub Header()
        If file_update Then
            Programm_status = " File Version"
        Else
            Programm_status = " FTP Version  Host :[" & Host_Name & "]"
        End If
        Me.Text = Programmversion & Programm_status
    End Sub

    ''' <summary>
    ''' End terminates the process at once, without the usual form close sequence.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        End
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
