Imports System.Diagnostics
Imports System.IO.Compression

' The updater (002_DRPUPDATE) run as a child process by Robot.vb, against Debian's pyftpdlib
' on 127.0.0.1:21 (run.sh maps updates.example to 127.0.0.1 in its own namespace).
Public Class UpdaterTests
    Implements IDisposable

    ''' <summary>
    ''' Title prefix as the robot reports it. The tests append the mode text, either the FTP host or
    ''' File Version.
    ''' </summary>
    Private Const Title As String = "DRP_Update  Vers. 1.0b (20.12.06)"
    ''' <summary>
    ''' xUnit builds one instance per fact, so each test gets its own folder. That folder serves as
    ''' the install folder, the working directory and HOME, so stored settings and files stay apart
    ''' between tests.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "upd" & Guid.NewGuid().ToString("N"))
    Private server As Process

    ''' <summary>
    ''' db must exist because Installed points DATABASE at it and the tests read the installed
    ''' databases from there.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(Path.Combine(dir, "db"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Kills the FTP server only if one was started and is still running. It then deletes the
        ' whole folder, including the server root and the zips.
        If server IsNot Nothing AndAlso Not server.HasExited Then server.Kill()
        Directory.Delete(dir, True)
    End Sub

    ' Starts the program in dir (also its HOME) with the install folder dir; returns what the robot saw.
    Private Function Start(ByVal ParamArray args() As String) As String
        ' Runs Tests.exe under mono. Each argument is quoted and its backslashes doubled, so
        ' Windows-style paths such as dir\db\ survive the command-line parsing.
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Tests.exe") & """ " &
            String.Join(" ", Array.ConvertAll(args, Function(a) """" & a.Replace("\", "\\") & """")))
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        psi.WorkingDirectory = dir
        psi.EnvironmentVariables("HOME") = dir
        Using p As Process = Process.Start(psi)
            ' Output is read asynchronously before waiting, so a full pipe cannot stall the child.
            ' After 90 s the child is killed and whatever was read is returned.
            Dim output = p.StandardOutput.ReadToEndAsync()
            If Not p.WaitForExit(90000) Then p.Kill()
            Return output.Result
        End Using
    End Function

    Private Function Installed() As String
        ' The DATABASE value uses backslash separators and ends in one; Start doubles them when
        ' quoting.
        Return "set:DUREP_V:DATABASE=" & dir & "\db\"
    End Function

    ' Serves root (with the code's own login unless another password is given) on 127.0.0.1:21.
    Private Sub Serve(ByVal root As String, Optional ByVal password As String = "<FTP_PASSWORD_2>")
        ' The script adds one user with pyftpdlib permission elr (change folder, list, retrieve),
        ' rooted at the given folder. User, password and root arrive as sys.argv 1 to 3.
        Dim script As String = "import sys" & vbLf & "from pyftpdlib.authorizers import DummyAuthorizer" & vbLf &
            "from pyftpdlib.handlers import FTPHandler" & vbLf & "from pyftpdlib.servers import FTPServer" & vbLf &
            "import logging; logging.basicConfig(level=logging.ERROR)" & vbLf & "a = DummyAuthorizer(); a.add_user(sys.argv[1], sys.argv[2], sys.argv[3], perm='elr')" & vbLf &
            "FTPHandler.authorizer = a" & vbLf & "FTPServer(('127.0.0.1', 21), FTPHandler).serve_forever()"
        server = Process.Start(New ProcessStartInfo("/usr/bin/python3", "-c """ & script & """ ""<FTP_USER_2>"" """ & password & """ """ & root & """") With {.UseShellExecute = False})
        ' Waits up to 50 × 100 ms = 5 s for port 21 to accept a connection. If it never does, the
        ' loop simply ends and the test goes on.
        For i As Integer = 1 To 50
            Try
                Using c As New Net.Sockets.TcpClient("127.0.0.1", 21)
                End Using
                Return
            Catch
                Threading.Thread.Sleep(100)
            End Try
        Next
    End Sub

    ' A package folder: impressum.zip offering the program (#1), a newer rotameter database (#4,
    ' into db) and an older Fenberix database (#5), and the package zips.
    Private Function Packages(ByVal folder As String) As String
        Directory.CreateDirectory(folder)
        ' Row template: {0} is aktiv, {1} the name (also the zip named in Hostname), {2} Version,
        ' {3} the file in Clientname and {4} the Verzeichnis subfolder.
        Dim row As String = "<Impressum><aktiv>{0}</aktiv><Bezeichnung>{1}</Bezeichnung><Version>{2}</Version><Hostname>{1}.zip</Hostname>" &
            "<Clientname>{3}</Clientname><Verzeichnis>{4}</Verzeichnis><Datum>2006-12-20T00:00:00</Datum></Impressum>"
        ' Against Versions(): rot 0005 is newer than the stored 0004, and fen 0001 is older than
        ' the stored 0002. The tests therefore expect only the program and the rotameter database
        ' to change.
        Zip(folder, "impressum", "impressum.xml", "<NewDataSet>" & String.Format(row, "#1", "prog", "Vers. 3.2", "prog.exe", "") &
            String.Format(row, "#4", "rot", "0005", "rotameter.mdb", "db") & String.Format(row, "#5", "fen", "0001", "fenberix.mdb", "db") & "</NewDataSet>")
        Zip(folder, "prog", "prog.exe", "new program")
        Zip(folder, "rot", "rotameter.mdb", "rotameter 0005")
        Zip(folder, "fen", "fenberix.mdb", "fenberix 0001")
        Return folder
    End Function

    Private Sub Zip(ByVal folder As String, ByVal name As String, ByVal entry As String, ByVal text As String)
        ' Each package zip holds a single entry containing the given text.
        Using z As ZipArchive = ZipFile.Open(Path.Combine(folder, name & ".zip"), ZipArchiveMode.Create)
            Using w As New StreamWriter(z.CreateEntry(entry).Open())
                w.Write(text)
            End Using
        End Using
    End Sub

    Private Function Versions() As String()
        ' The stored versions the offered packages are compared against: rotameter 0004 and
        ' Fenberix 0002.
        Return New String() {"set:DUREP_V:DB_INDEX_Rotameter=0004", "set:DUREP_V:DB_INDEX_Fenberix=0002"}
    End Function

    <Fact>
    Public Sub StartShowsFtpOrFileTitle()
        Assert.Contains("TITLE " & Title & " FTP Version  Host :[updates.example]", Start(Installed(), "do:exit"))
        ' The extra argument f gives the File Version title instead of the FTP one.
        Assert.Contains("TITLE " & Title & " File Version", Start(Installed(), "f", "do:exit"))
    End Sub

    <Fact>
    Public Sub FtpUpdateInstallsNewerPackages()
        ' Packages builds srv/UPDATE, and the server root is its parent srv, so the updater itself
        ' must change into UPDATE.
        Serve(Path.GetDirectoryName(Packages(Path.Combine(dir, "srv", "UPDATE"))))
        File.WriteAllText(Path.Combine(dir, "db", "rotameter.mdb"), "rotameter 0004")
        File.WriteAllText(Path.Combine(dir, "db", "fenberix.mdb"), "fenberix 0002")
        Dim seen As String = Start(Installed(), Versions()(0), Versions()(1), "do:click", "do:yes", "do:exit")
        Assert.Contains("update successful", seen)
        Assert.Equal("new program", File.ReadAllText(Path.Combine(dir, "prog.exe")))
        Assert.Equal("rotameter 0005", File.ReadAllText(Path.Combine(dir, "db", "rotameter.mdb")))
        ' Fenberix keeps its 0002 file because the offered 0001 is older.
        Assert.Equal("fenberix 0002", File.ReadAllText(Path.Combine(dir, "db", "fenberix.mdb")))
        ' The login appears with the PASS argument masked as *** before the 230 reply, and the
        ' password text itself must not appear in the output.
        Assert.Contains("PASS *** | 230", seen)
        Assert.DoesNotContain("<FTP_PASSWORD_2>", seen)
    End Sub

    <Fact>
    Public Sub FileUpdateInstallsEachPackageOnce()
        Dim folder As String = Packages(Path.Combine(dir, "cd"))
        File.WriteAllText(Path.Combine(dir, "db", "fenberix.mdb"), "fenberix 0002")
        Dim seen As String = Start(Installed(), Versions()(0), Versions()(1), "set:UPDATE:FILE=1", "do:click", "do:file:" & Path.Combine(folder, "impressum.zip"), "do:yes", "do:exit")
        Assert.Contains("update successful", seen)
        Assert.Equal("new program", File.ReadAllText(Path.Combine(dir, "prog.exe")))
        Assert.Equal("rotameter 0005", File.ReadAllText(Path.Combine(dir, "db", "rotameter.mdb")))
        Assert.Equal("fenberix 0002", File.ReadAllText(Path.Combine(dir, "db", "fenberix.mdb")))
        ' Splitting on "install prog.zip" gives one piece more than there are occurrences.
        ' Skipping the first piece must leave exactly one, so the program package is installed
        ' once.
        Assert.Single(seen.Split(New String() {"install prog.zip"}, StringSplitOptions.None).Skip(1))
    End Sub

    <Fact>
    Public Sub MissingPackageIsNotReportedAsSuccess()
        Dim folder As String = Packages(Path.Combine(dir, "cd"))
        ' Without prog.zip the run must report the stop. Rotameter 0005 is still installed, so the
        ' other packages are handled despite the missing one.
        File.Delete(Path.Combine(folder, "prog.zip"))
        Dim seen As String = Start(Installed(), Versions()(0), Versions()(1), "set:UPDATE:FILE=1", "do:click", "do:file:" & Path.Combine(folder, "impressum.zip"), "do:yes", "do:exit")
        Assert.Contains("not install prog.zip", seen)
        Assert.Contains("update stoped", seen)
        Assert.DoesNotContain("update successful", seen)
        Assert.Equal("rotameter 0005", File.ReadAllText(Path.Combine(dir, "db", "rotameter.mdb")))
    End Sub

    <Fact>
    Public Sub MenuChoiceIsSavedAndShown()
        ' menu:4 stores File mode. The next run, which has no DATABASE preset, first shows File
        ' and then FTP after menu:2. A third run starts in FTP, so the last choice persists under
        ' HOME.
        Assert.Contains("TITLE " & Title & " File Version", Start(Installed(), "do:menu:4", "do:exit"))
        Dim seen As String = Start("do:menu:2", "do:exit")
        Assert.StartsWith("TITLE " & Title & " File Version", seen)
        Assert.Contains("TITLE " & Title & " FTP Version  Host :[updates.example]", seen)
        Assert.StartsWith("TITLE " & Title & " FTP Version", Start("do:exit"))
    End Sub

    <Fact>
    Public Sub WrongLoginStops()
        ' The server expects the password "other", so the login fails and no program file is
        ' written.
        Serve(Path.GetDirectoryName(Packages(Path.Combine(dir, "srv", "UPDATE"))), "other")
        Dim seen As String = Start(Installed(), "do:click", "do:exit")
        Assert.Contains("BOX error to login ftp", seen)
        Assert.False(File.Exists(Path.Combine(dir, "prog.exe")))
    End Sub

    <Fact>
    Public Sub NoUpdateFolderStops()
        ' The root srv has no UPDATE folder.
        Serve(Directory.CreateDirectory(Path.Combine(dir, "srv")).FullName)
        Dim seen As String = Start(Installed(), "do:click", "do:exit")
        Assert.Contains("BOX ERROR change to /Update reading on FTP-server", seen)
        Assert.Contains("update stoped", seen)
    End Sub

    <Fact>
    Public Sub NoImpressumMeansNoUpdates()
        ' The root is srv, with an empty UPDATE folder that holds no impressum.zip.
        Serve(Directory.CreateDirectory(Path.Combine(dir, "srv", "UPDATE")).Parent.FullName)
        Dim seen As String = Start(Installed(), "do:click", "do:exit")
        Assert.Contains("BOX no updates available", seen)
        Assert.Contains("update stoped", seen)
    End Sub

    <Fact>
    Public Sub NotInstalledEndsAtStart()
        ' Without the DATABASE preset the run ends with the not-installed box, and no TITLE line
        ' is reported.
        Dim seen As String = Start("do:exit")
        Assert.Contains("BOX durep_v not installed", seen)
        Assert.DoesNotContain("TITLE", seen)
    End Sub
End Class
