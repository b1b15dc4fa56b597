' Stand-in for Rebex.Net (Rebex FTP, a paid library): only the types and members that
' 002_DRPUPDATE/src/DRP_Update.vb uses. The FTP work is done by the NuGet package FluentFTP.
' Login, ChangeDirectory and SetTransferType run on the caller's thread and raise their
' events there; only BeginGetFile works on a worker thread.
Imports FluentFTP

Public Enum FtpExceptionStatus
    ProtocolError
    ConnectionClosed
    TlsError
End Enum

Public Enum FtpState
    Disconnected
    Ready
    LoggedOff
End Enum

Public Enum FtpTransferState
    None
    Downloading
End Enum

Public Enum FtpTransferType
    Binary
End Enum

Public Class FtpException
    Inherits Exception
    Public ReadOnly Status As FtpExceptionStatus
    Public Sub New(ByVal message As String, ByVal status As FtpExceptionStatus, ByVal inner As Exception)
        MyBase.New(message, inner)
        Me.Status = status
    End Sub
End Class

Public Class FtpResponseReadEventArgs
    Inherits EventArgs
    Public ReadOnly Response As String
    Public Sub New(ByVal response As String)
        Me.Response = response
    End Sub
End Class

Public Class FtpCommandSentEventArgs
    Inherits EventArgs
    Public ReadOnly Command As String
    Public Sub New(ByVal command As String)
        Me.Command = command
    End Sub
End Class

Public Class FtpTransferProgressEventArgs
    Inherits EventArgs
    Public ReadOnly State As FtpTransferState
    Public ReadOnly BytesTransfered As Long
    Public Sub New(ByVal state As FtpTransferState, ByVal bytes As Long)
        Me.State = state
        BytesTransfered = bytes
    End Sub
End Class

Public Class FtpStateChangedEventArgs
    Inherits EventArgs
    Public ReadOnly NewState As FtpState
    Public Sub New(ByVal newState As FtpState)
        Me.NewState = newState
    End Sub
End Class

Public Delegate Sub FtpResponseReadEventHandler(ByVal sender As Object, ByVal e As FtpResponseReadEventArgs)
Public Delegate Sub FtpCommandSentEventHandler(ByVal sender As Object, ByVal e As FtpCommandSentEventArgs)
Public Delegate Sub FtpTransferProgressEventHandler(ByVal sender As Object, ByVal e As FtpTransferProgressEventArgs)
Public Delegate Sub FtpStateChangedEventHandler(ByVal sender As Object, ByVal e As FtpStateChangedEventArgs)

Public Class Ftp
    Implements IDisposable

    Public Event ResponseRead As FtpResponseReadEventHandler
    Public Event CommandSent As FtpCommandSentEventHandler
    Public Event TransferProgress As FtpTransferProgressEventHandler
    Public Event StateChanged As FtpStateChangedEventHandler

    Public Passive As Boolean = True
    Public Timeout As Integer = 60000

    Private _host As String
    Private _port As Integer
    Private _client As FtpClient

    ' FluentFTP connects and logs in in one step, so the connection is made by Login.
    Public Function BeginConnect(ByVal serverName As String, ByVal serverPort As Integer, ByVal callback As AsyncCallback, ByVal state As Object) As IAsyncResult
        _host = serverName
        _port = serverPort
        ' BeginConnect only stores host and port and completes at once, unlike Rebex, where it
        ' opens the connection; no network work happens here until Login.
        Dim done As New Threading.Tasks.TaskCompletionSource(Of Boolean)(state)
        done.SetResult(True)
        If callback IsNot Nothing Then callback(done.Task)
        Return done.Task
    End Function

    Public Sub EndConnect(ByVal asyncResult As IAsyncResult)
    End Sub

    Public Sub Login(ByVal userName As String, ByVal password As String)
        _client = New FtpClient(_host, userName, password, _port)
        _client.Config.DataConnectionType = If(Passive, FtpDataConnectionType.PASV, FtpDataConnectionType.PORT)
        _client.Config.ConnectTimeout = Timeout
        _client.Config.ReadTimeout = Timeout
        _client.Config.DataConnectionConnectTimeout = Timeout
        _client.Config.DataConnectionReadTimeout = Timeout
        _client.Config.LogUserName = True
        _client.Config.LogPassword = True
        _client.Config.LogHost = True
        _client.Config.LogDurations = False
        _client.LegacyLogger = AddressOf Logged
        Run(Sub() _client.Connect())
        RaiseEvent StateChanged(Me, New FtpStateChangedEventArgs(FtpState.Ready))
    End Sub

    Public Sub ChangeDirectory(ByVal remotePath As String)
        Run(Sub() _client.SetWorkingDirectory(remotePath))
    End Sub

    Public Sub SetTransferType(ByVal type As FtpTransferType)
        _client.Config.DownloadDataType = FtpDataType.Binary
    End Sub

    Public Function BeginGetFile(ByVal remotePath As String, ByVal localPath As String, ByVal callback As AsyncCallback, ByVal state As Object) As IAsyncResult
        Dim work As Threading.Tasks.Task = Threading.Tasks.Task.Factory.StartNew(
            Sub(s As Object) Run(Sub() _client.DownloadFile(localPath, remotePath, FtpLocalExists.Overwrite, FtpVerify.None,
                Sub(p As FtpProgress) RaiseEvent TransferProgress(Me, New FtpTransferProgressEventArgs(FtpTransferState.Downloading, p.TransferredBytes)))),
            state)
        If callback IsNot Nothing Then work.ContinueWith(Sub(t As Threading.Tasks.Task) callback(t))
        Return work
    End Function

    Public Function EndGetFile(ByVal asyncResult As IAsyncResult) As Long
        Dim work As Threading.Tasks.Task = CType(asyncResult, Threading.Tasks.Task)
        If work.Exception IsNot Nothing Then Throw work.Exception.InnerException
        ' Always returns 0, unlike Rebex, whose EndGetFile returns the number of bytes
        ' transferred.
        Return 0
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If _client Is Nothing Then Return
        _client.Dispose()
        _client = Nothing
        RaiseEvent StateChanged(Me, New FtpStateChangedEventArgs(FtpState.Disconnected))
    End Sub

    ' FluentFTP's exceptions become FtpException, as the caller's WriteToLog expects.
    Private Sub Run(ByVal work As Action)
        ' Only FluentFTP command errors become FtpException with ProtocolError; connection and
        ' other failures pass through unwrapped, unlike Rebex, which reports them as FtpException
        ' with a matching Status.
        Try
            work()
        Catch x As FluentFTP.Exceptions.FtpCommandException
            Throw New FtpException(x.Message, FtpExceptionStatus.ProtocolError, x)
        End Try
    End Sub

    ' FluentFTP logs each command and reply as "Command:  ..." / "Response: ...".
    Private Sub Logged(ByVal level As FtpTraceLevel, ByVal line As String)
        If line.StartsWith("Command:  ") Then
            RaiseEvent CommandSent(Me, New FtpCommandSentEventArgs(line.Substring(10)))
        ElseIf line.StartsWith("Response: ") Then
            RaiseEvent ResponseRead(Me, New FtpResponseReadEventArgs(line.Substring(10).Replace(Environment.NewLine & "Response: ", Environment.NewLine)))
        End If
    End Sub
End Class
