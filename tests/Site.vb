' Test harness: a site with its own folder, registry settings, database rows and a running
' TALVITRA web service stand-in, and the ClientService started on it as the service host does.
Imports System.Collections.Generic
Imports System.Data.Odbc
Imports System.Net
Imports System.Net.Sockets
Imports Microsoft.Win32

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Exposes ClientService's protected OnStart and OnStop so tests can run the service in-process
''' without a service host; Start passes an empty argument list.
''' </summary>
Public Class TestService
    Inherits ClientService

    Public Sub Start()
        OnStart(New String() {})
    End Sub

    Public Sub StopService()
        OnStop()
    End Sub
End Class

Public Class Site
    Implements IDisposable

    ''' <summary>
    ''' The same string is written to the registry as the service's ConnectionString, so the tests
    ''' and the service use one database.
    ''' </summary>
    Public Const ConnectionString As String = "Driver={MariaDB Unicode};Server=localhost;Database=fenmerel;User=fenmerel;Password=fenmerel;"
    ''' <summary>
    ''' Four parent steps from the test output folder (bin, configuration and framework below the
    ''' tests folder) reach the folder that holds src and stubs.
    ''' </summary>
    Public Shared ReadOnly Root As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
    ''' <summary>
    ''' A new Guid per Site keeps each test's files apart; ServerFolder and LogFile lie inside this
    ''' folder.
    ''' </summary>
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "fenmerel-site-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly ServerFolder As String = Path.Combine(Folder, "server")
    Public ReadOnly LogFile As String = Path.Combine(Folder, "FenmeRelLog.txt")
    Public ReadOnly Service As New TestService
    ''' <summary>
    ''' Captured when the field initializes, before the constructor changes the current directory,
    ''' so Dispose can return to it.
    ''' </summary>
    Private ReadOnly m_sOldFolder As String = Directory.GetCurrentDirectory()
    Private m_oServer As Process

    Shared Sub New()
        ' MONO_REGISTRY_PATH makes Mono keep Registry.LocalMachine in this temp folder, which all
        ' Sites share. stubs/bin goes first on PATH (":" is the Unix separator), so programs the
        ' service starts by name are looked up there first.
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.Combine(Path.GetTempPath(), "fenmerel-tests-registry"))
        Environment.SetEnvironmentVariable("PATH", Path.Combine(Root, "stubs", "bin") & ":" & Environment.GetEnvironmentVariable("PATH"))
    End Sub

    ' values: name, value pairs that are added to (or replace) the site's registry values.
    Public Sub New(ByVal ParamArray values() As String)
        ' Creating ServerFolder creates Folder too, which must exist before it becomes the current
        ' directory.
        Directory.CreateDirectory(ServerFolder)
        Directory.SetCurrentDirectory(Folder)
        ' All values are removed first so no setting from an earlier test survives. The defaults
        ' follow, then the caller's pairs, which override a default of the same name.
        Dim k As RegistryKey = Registry.LocalMachine.CreateSubKey("Software\Cypress")
        For Each sName As String In k.GetValueNames()
            k.DeleteValue(sName)
        Next
        k.Close()
        ' SiteID 12 is the site number in every received.txt line the tests check, and
        ' FenmeRelPollingInterval 100 gives the POLL_TIME the tests expect.
        SetSettings("SiteID", "12", "FenmeRelLogFileName", LogFile, "FenmeRelPollingInterval", "100",
                    "SMSServiceLogFileSize", "0", "ConnectionString", ConnectionString)
        SetSettings(values)
    End Sub

    ' Sets name, value pairs in the site's registry key.
    Public Shared Sub SetSettings(ByVal ParamArray values() As String)
        Dim k As RegistryKey = Registry.LocalMachine.CreateSubKey("Software\Cypress")
        ' Takes name, value pairs: with an odd count the last name has no value, and the call
        ' throws IndexOutOfRangeException.
        For i As Integer = 0 To values.Length - 1 Step 2
            k.SetValue(values(i), values(i + 1))
        Next
        k.Close()
    End Sub

    ' Fills the site database from src/Database/ with a few rows of each table.
    Public Sub LoadDatabase()
        Using conn As New OdbcConnection(ConnectionString)
            conn.Open()
            ' The tables are dropped and recreated so each test starts from the same rows.
            Execute(conn, "DROP TABLE IF EXISTS NodeSettings, NodeStatus, NodeData, DiagnosticData, SMSRecipients")
            ' Schema.sql is split at each ";", and each piece that holds CREATE runs from that
            ' word on, which drops comments or blank text before the statement.
            For Each sStatement As String In File.ReadAllText(Path.Combine(Root, "src", "Database", "Schema.sql")).Split(";"c)
                If sStatement.Contains("CREATE") Then Execute(conn, sStatement.Substring(sStatement.IndexOf("CREATE")))
            Next
            ' Node 1 gets rows at 10:00 on the first and third day and node 2 one at 11:00 on the
            ' first day, so each range in the command tests picks a distinct subset.
            Execute(conn, "INSERT INTO NodeSettings VALUES (?, ?, ?)", 1, "Pump", "Threshold=5")
            Execute(conn, "INSERT INTO NodeSettings VALUES (?, ?, ?)", 2, "Tank", "Level=3")
            For Each sTable As String In {"NodeStatus", "NodeData", "DiagnosticData"}
                Execute(conn, "INSERT INTO " & sTable & " VALUES (?, ?, ?)", 1, "2026-01-01 10:00:00", sTable & "-a")
                Execute(conn, "INSERT INTO " & sTable & " VALUES (?, ?, ?)", 1, "2026-01-03 10:00:00", sTable & "-b")
                Execute(conn, "INSERT INTO " & sTable & " VALUES (?, ?, ?)", 2, "2026-01-01 11:00:00", sTable & "-c")
            Next
            Execute(conn, "INSERT INTO SMSRecipients VALUES (?, ?)", "Ann", "+4412345")
            Execute(conn, "INSERT INTO SMSRecipients VALUES (?, ?)", "Bob", "+4467890")
        End Using
    End Sub

    Private Shared Sub Execute(ByVal conn As OdbcConnection, ByVal sSQL As String, ByVal ParamArray values() As Object)
        Using cmd As New OdbcCommand(sSQL, conn)
            For Each value As Object In values
                ' ODBC binds "?" markers by position, so values must come in the order of the
                ' markers; the name given is not used for matching.
                cmd.Parameters.AddWithValue("?", value)
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ' Starts the web service stand-in on a free port of 127.0.0.1 and points the service at it.
    Public Function StartServer() As String
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim nPort As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Dim sUrl As String = "http://127.0.0.1:" & nPort & "/TALVITRAWebService/Service.asmx"
        Dim sConfiguration As String = Path.GetFileName(Path.GetDirectoryName(AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c)))
        Dim info As New ProcessStartInfo("mono", """" & Path.Combine(Root, "stubs", "TALVITRAWebService", "bin", sConfiguration, "net48", "TALVITRAWebService.exe") & """ " & sUrl)
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        info.WorkingDirectory = ServerFolder
        m_oServer = Process.Start(info)
        m_oServer.BeginOutputReadLine()
        ' A started process may not be listening yet, so the wait ends only at the first accepted
        ' connection.
        WaitFor(Function() CanConnect(nPort), "the web service stand-in to listen")
        FenmeRel.My.MySettings.Default("FenmeRel_TALVITRAWebService_Service") = sUrl
        Return sUrl
    End Function

    Private Shared Function CanConnect(ByVal nPort As Integer) As Boolean
        ' A refused connection raises SocketException and means the port is not listening yet; a
        ' connection that succeeds is closed at once.
        Try
            Using client As New TcpClient("127.0.0.1", nPort)
                Return True
            End Using
        Catch ex As SocketException
            Return False
        End Try
    End Function

    ' The database, the stand-in and the service, started as on a site; waits for the first report.
    Public Sub StartAll()
        LoadDatabase()
        StartServer()
        Service.Start()
        WaitFor(Function() Received().Contains("SetSiteSettings"), "the first report")
    End Sub

    Public Sub Queue(ByVal ParamArray commands() As String)
        File.AppendAllLines(Path.Combine(ServerFolder, "commands.txt"), commands)
    End Sub

    Public Function OpenCommands() As String
        Return ReadIfThere(Path.Combine(ServerFolder, "commands.txt"))
    End Function

    Public Function Received() As String
        Return ReadIfThere(Path.Combine(ServerFolder, "received.txt"))
    End Function

    Public Function Log() As String
        Return ReadIfThere(LogFile)
    End Function

    Private Shared Function ReadIfThere(ByVal sPath As String) As String
        If Not File.Exists(sPath) Then Return ""
        Using stream As New FileStream(sPath, FileMode.Open, FileAccess.Read, FileShare.ReadWrite Or FileShare.Delete)
            Return New StreamReader(stream).ReadToEnd()
        End Using
    End Function

    Public Shared Sub WaitFor(ByVal condition As Func(Of Boolean), ByVal sWhat As String)
        ' Checks every 100 ms; after 30 seconds the TimeoutException names what was awaited.
        Dim deadline As DateTime = DateTime.Now.AddSeconds(30)
        While Not condition()
            If DateTime.Now > deadline Then Throw New TimeoutException("Timed out waiting for " & sWhat)
            Threading.Thread.Sleep(100)
        End While
    End Sub

    ' Under Mono an abort that lands inside a web call can be swallowed by it: stop until the
    ' polling thread has ended, so that no test leaves it running. One that lands while the
    ' registry file is open leaves that file locked until its stream is finalized.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The polling thread is a private field of ClientService, so reflection reads it. A Site
        ' whose service never started leaves the thread unstarted, and no stop is attempted.
        Dim pollingThread As Threading.Thread = CType(GetType(ClientService).GetField("m_oPollingThread",
            Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Service), Threading.Thread)
        If (pollingThread.ThreadState And Threading.ThreadState.Unstarted) = 0 Then
            Do
                ' Repeats the stop each second until the thread has ended.
                Service.StopService()
            Loop Until pollingThread.Join(1000)
        End If
        ' Collecting and running finalizers releases a registry file stream that an abort left
        ' open, before the next Site clears the key.
        GC.Collect()
        GC.WaitForPendingFinalizers()
        If m_oServer IsNot Nothing Then m_oServer.Kill()
        Directory.SetCurrentDirectory(m_sOldFolder)
    End Sub
End Class

' A plain HTTP proxy for the tests on 127.0.0.1: records each request line and passes the
' request on to the web service stand-in, one connection a request.
Public Class RelayProxy
    ''' <summary>
    ''' A concurrent queue, because the relay thread adds to it while the test thread reads it.
    ''' </summary>
    Public ReadOnly RequestLines As New Collections.Concurrent.ConcurrentQueue(Of String)
    Private ReadOnly m_oListener As New TcpListener(IPAddress.Loopback, 0)
    Private ReadOnly m_nTargetPort As Integer

    Public Sub New(ByVal nTargetPort As Integer)
        m_nTargetPort = nTargetPort
        m_oListener.Start()
        ' A background thread, so the endless relay loop doesn't keep the test process alive.
        Dim relayThread As New Threading.Thread(AddressOf Relay)
        relayThread.IsBackground = True
        relayThread.Start()
    End Sub

    Public ReadOnly Property Url As String
        Get
            Return "http://127.0.0.1:" & CType(m_oListener.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    Private Sub Relay()
        Do
            Using client As TcpClient = m_oListener.AcceptTcpClient(), target As New TcpClient("127.0.0.1", m_nTargetPort)
                Dim stream As NetworkStream = client.GetStream()
                Dim head As New Text.StringBuilder()
                ' The head is read byte by byte up to the blank line, so no body byte is taken
                ' with it; each byte becomes one char, which is correct for ASCII headers.
                While Not head.ToString().EndsWith(vbCrLf & vbCrLf)
                    head.Append(ChrW(stream.ReadByte()))
                End While
                Dim lines() As String = head.ToString().Split(New String() {vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
                RequestLines.Enqueue(lines(0))
                Dim forward As New Text.StringBuilder(lines(0).Split(" "c)(0) & " " & New Uri(lines(0).Split(" "c)(1)).PathAndQuery & " HTTP/1.1" & vbCrLf)
                Dim nLength As Integer = 0
                For Each sHeader As String In lines.Skip(1)
                    Dim sName As String = sHeader.Split(":"c)(0).ToLowerInvariant()
                    If sName = "content-length" Then nLength = CInt(sHeader.Split(":"c)(1))
                    ' A client that sent Expect waits for 100 Continue before its body, so the
                    ' proxy answers it itself; the 25 bytes are the 21-byte status line plus the
                    ' two line breaks.
                    If sName = "expect" Then stream.Write(Text.Encoding.ASCII.GetBytes("HTTP/1.1 100 Continue" & vbCrLf & vbCrLf), 0, 25)
                    ' These headers are dropped here and replaced by the Host and Connection lines
                    ' below.
                    If {"host", "connection", "proxy-connection", "expect"}.Contains(sName) Then Continue For
                    forward.Append(sHeader & vbCrLf)
                Next
                forward.Append("Host: 127.0.0.1:" & m_nTargetPort & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                ' With no Content-Length header, nLength stays 0 and the body array is empty.
                Dim body(nLength - 1) As Byte
                Dim nRead As Integer = 0
                ' Read may return fewer bytes than asked for, so it loops until all Content-Length
                ' bytes are in.
                While nRead < nLength
                    nRead += stream.Read(body, nRead, nLength - nRead)
                End While
                Dim targetStream As NetworkStream = target.GetStream()
                Dim headBytes() As Byte = Text.Encoding.ASCII.GetBytes(forward.ToString())
                targetStream.Write(headBytes, 0, headBytes.Length)
                targetStream.Write(body, 0, nLength)
                targetStream.CopyTo(stream)
            End Using
        Loop
    End Sub
End Class
