Imports System.Threading
Imports FenmeRel.TALVITRAWebService

' The first report and each remote command, run through the service's own polling loop
' against the web service stand-in and the site database.
Public Class CommandTests

    Private Shared Sub RunCommand(ByVal site As Site, ByVal sCommand As String)
        site.StartAll()
        site.Queue(sCommand)
        ' Trim lets a commands.txt that was rewritten with no lines, or that holds only blank
        ' lines, count as having no open command.
        Site.WaitFor(Function() site.OpenCommands().Trim() = "", "the command to be closed")
    End Sub

    <Fact>
    Public Sub FirstReportSendsSiteAndNodeSettings()
        Using site As New Site()
            site.StartAll()
            Dim sReceived As String = site.Received()
            ' Each received.txt line is the operation, site, ServerCmd and data joined by single
            ' spaces, so the empty ServerCmd of an unrequested report leaves two spaces after 12.
            ' The data is the two NodeSettings rows from LoadDatabase, each as
            ' "id,name,settings;", and the trailing line break pins it as the whole line.
            Assert.Contains("SetNodeSettings 12  1,Pump,Threshold=5;2,Tank,Level=3;" & vbLf, sReceived)
            ' A pattern is used because the site settings line carries more than the SiteID pair,
            ' and the test does not fix the rest.
            Assert.Matches("SetSiteSettings 12  .*SiteID=12;", sReceived)
        End Using
    End Sub

    <Fact>
    Public Sub FirstReportGoesThroughTheProxy()
        Using site As New Site()
            site.LoadDatabase()
            Dim proxy As New RelayProxy(New Uri(site.StartServer()).Port)
            Site.SetSettings("ProxyString", proxy.Url)
            FenmeRel.My.MySettings.Default("FenmeRel_TALVITRAWebService_Service") = "http://talvitra.test/TALVITRAWebService/Service.asmx"
            site.Service.Start()
            Site.WaitFor(Function() site.Received().Contains("SetSiteSettings"), "the first report")
            Assert.Contains("SetNodeSettings 12  1,Pump", site.Received())
            ' The proxy records each request line as the client sent it, so an absolute URL in
            ' every line shows the service spoke to a proxy rather than to the server directly.
            Assert.All(proxy.RequestLines, Sub(line) Assert.Equal("POST http://talvitra.test/TALVITRAWebService/Service.asmx HTTP/1.1", line))
        End Using
    End Sub

    ''' <summary>
    ''' Commands are "id?code?parameters". The expected line names a Set operation, site 12, the
    ''' whole command as ServerCmd, then the rows from LoadDatabase. NS for node 1 over the first
    ''' day takes only that day's 10:00 row, NS1 over three days takes both node-1 rows, TT from the
    ''' second day takes only the third-day row, and TT1 for node 2 takes its single row. A range
    ''' that holds no row still sends the call, with empty data after a trailing space. TS carries
    ''' no ServerCmd, so only UpdateCommand can have closed it.
    ''' </summary>
    <Theory>
    <InlineData("7?NS?1,2026-01-01 00:00:00,2026-01-02 00:00:00", "SetNodeStatus3 12 7?NS?1,2026-01-01 00:00:00,2026-01-02 00:00:00 1,2026-01-01 10:00:00,NodeStatus-a;")>
    <InlineData("7?NS1?1,2026-01-01 00:00:00,2026-01-04 00:00:00", "SetNodeStatus2 12 7?NS1?1,2026-01-01 00:00:00,2026-01-04 00:00:00 1,2026-01-01 10:00:00,NodeStatus-a;1,2026-01-03 10:00:00,NodeStatus-b;")>
    <InlineData("7?TT?1,2026-01-02 00:00:00,2026-01-04 00:00:00", "SetNodeData3 12 7?TT?1,2026-01-02 00:00:00,2026-01-04 00:00:00 1,2026-01-03 10:00:00,NodeData-b;")>
    <InlineData("7?TT1?2,2026-01-01 00:00:00,2026-01-04 00:00:00", "SetNodeData1 12 7?TT1?2,2026-01-01 00:00:00,2026-01-04 00:00:00 2,2026-01-01 11:00:00,NodeData-c;")>
    <InlineData("7?SD?1,2026-01-01 00:00:00,2026-01-02 00:00:00", "SetDiagnosticData3 12 7?SD?1,2026-01-01 00:00:00,2026-01-02 00:00:00 1,2026-01-01 10:00:00,DiagnosticData-a;")>
    <InlineData("7?SD1?1,2026-01-01 00:00:00,2026-01-04 00:00:00", "SetDiagnosticData1 12 7?SD1?1,2026-01-01 00:00:00,2026-01-04 00:00:00 1,2026-01-01 10:00:00,DiagnosticData-a;1,2026-01-03 10:00:00,DiagnosticData-b;")>
    <InlineData("7?CF?2", "SetNodeSettings3 12 7?CF?2 2,Tank,Level=3;")>
    <InlineData("7?TS?", "SetSMSRecipients1 12  Ann,+4412345;Bob,+4467890;")>
    <InlineData("7?NS?1,2025-01-01 00:00:00,2025-12-31 23:59:59", "SetNodeStatus3 12 7?NS?1,2025-01-01 00:00:00,2025-12-31 23:59:59 ")>
    Public Sub CommandSendsTheRowsAskedFor(ByVal sCommand As String, ByVal sReceived As String)
        Using site As New Site()
            RunCommand(site, sCommand)
            Assert.Contains(sReceived & vbLf, site.Received())
        End Using
    End Sub

    <Fact>
    Public Sub SRSendsTheSiteSettingsAgain()
        Using site As New Site()
            RunCommand(site, "8?SR?")
            ' Splitting gives one piece more than there are matches, so 2 means the first report
            ' plus exactly one more for SR, both with an empty ServerCmd.
            Assert.Equal(2, site.Received().Split(New String() {"SetSiteSettings 12  "}, StringSplitOptions.None).Length - 1)
        End Using
    End Sub

    <Fact>
    Public Sub URChangesThePollTime()
        Using site As New Site()
            RunCommand(site, "9?UR?250")
            ' The registry set the poll time to 100 at start, so 250 can only come from the UR
            ' parameter.
            Assert.Equal(250L, GlobalModule.POLL_TIME)
        End Using
    End Sub

    <Fact>
    Public Sub DLDeletesTheOldLogFilesOfTheFolder()
        Using site As New Site()
            Directory.CreateDirectory(Path.Combine(site.Folder, "logs"))
            File.WriteAllText(Path.Combine(site.Folder, "logs", "old.txt"), "old")
            File.SetLastWriteTime(Path.Combine(site.Folder, "logs", "old.txt"), DateTime.Now.AddDays(-31))
            File.WriteAllText(Path.Combine(site.Folder, "logs", "new.txt"), "new")
            ' The folder is relative: Site made the site folder the current directory, so "logs"
            ' resolves there. With 30 days, the file dated 31 days back goes and the fresh one
            ' stays.
            RunCommand(site, "10?DL?logs,30")
            Assert.False(File.Exists(Path.Combine(site.Folder, "logs", "old.txt")))
            Assert.True(File.Exists(Path.Combine(site.Folder, "logs", "new.txt")))
        End Using
    End Sub

    <Fact>
    Public Sub DFSendsTheFolderToTheServer()
        Using site As New Site()
            Directory.CreateDirectory(Path.Combine(site.Folder, "outbox"))
            File.WriteAllText(Path.Combine(site.Folder, "outbox", "report.csv"), "a,b")
            RunCommand(site, "11?DF?outbox")
            Assert.Equal("a,b", File.ReadAllText(Path.Combine(site.ServerFolder, "downloads", "12", "report.csv")))
        End Using
    End Sub

    <Fact>
    Public Sub USWritesTheServersFilesOnTheSite()
        Using site As New Site()
            Directory.CreateDirectory(Path.Combine(site.ServerFolder, "upgrade"))
            File.WriteAllText(Path.Combine(site.ServerFolder, "upgrade", "app.dll"), "version 2")
            RunCommand(site, "12?US?upgrade")
            Assert.Equal("version 2", File.ReadAllText(Path.Combine(site.Folder, "upgrade", "app.dll")))
        End Using
    End Sub

    ' ssh-agent stands for a site's process: started again with no arguments, it keeps running.
    <Fact>
    Public Sub RPStartsTheProcessAnew()
        Using site As New Site()
            Dim sProgram As String = Path.Combine(site.Folder, "fenmeagent")
            ' Copying under a name of its own lets GetProcessesByName find only processes started
            ' from this copy.
            File.Copy("/usr/bin/ssh-agent", sProgram)
            ' -D keeps the agent in the foreground and -a puts its socket inside the site folder.
            Dim info As New ProcessStartInfo(sProgram, "-D -a " & Path.Combine(site.Folder, "agent.sock"))
            info.UseShellExecute = False
            info.RedirectStandardOutput = True
            Dim first As Process = Process.Start(info)
            Try
                RunCommand(site, "13?RP?fenmeagent")
                ' The first process exiting shows RP stopped it; the wait after it shows a new one
                ' was started.
                Assert.True(first.WaitForExit(5000))
                Site.WaitFor(Function() Process.GetProcessesByName("fenmeagent").Length > 0, "the process to run anew")
            Finally
                ' Kills every copy left running so none outlives the test.
                For Each p As Process In Process.GetProcessesByName("fenmeagent")
                    p.Kill()
                Next
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub RBRestartsTheServer()
        Using site As New Site()
            RunCommand(site, "14?RB?")
            Site.WaitFor(Function() File.Exists(Path.Combine(site.Folder, "shutdown.log")), "shutdown.log")
            ' Expects the last line of shutdown.log in the site folder to end with the arguments
            ' for a restart (/r) that is forced (/f) with no delay (/t 0).
            Assert.EndsWith("/r /f /t 0" & vbLf, File.ReadAllText(Path.Combine(site.Folder, "shutdown.log")))
        End Using
    End Sub

    <Fact>
    Public Sub UnknownCommandIsClosed()
        Using site As New Site()
            ' RunCommand already proves the command was closed; the log shows it was closed
            ' without being handled.
            RunCommand(site, "15?XX?1")
            Assert.Contains("cmd can't be processed by this site just close it", site.Log())
        End Using
    End Sub

    <Fact>
    Public Sub EmptyParameterIsLoggedAndLeftOpen()
        Using site As New Site()
            site.StartAll()
            ' RunCommand can't be used here, since it would wait for a close that never comes. The
            ' log line joins the message and the command with no space between.
            site.Queue("16?NS?")
            Site.WaitFor(Function() site.Log().Contains("OnTimeEvent()-Bad parameter16?NS?"), "the bad parameter in the log")
            ' After the log line the command is still the only open one, so it was not closed.
            Assert.Equal("16?NS?", site.OpenCommands().Trim())
        End Using
    End Sub

    <Fact>
    Public Sub AsyncCallRaisesCompletedWithTheAnswer()
        Using site As New Site()
            site.StartServer()
            site.Queue("17?SR?")
            Dim done As New ManualResetEvent(False)
            Dim sResult As String = Nothing
            Dim talvitraWebService As New Service
            ' The handler runs on another thread; it hands the result back, and done lets the test
            ' thread wait up to 10 seconds.
            AddHandler talvitraWebService.GetCommandCompleted, Sub(sender, e)
                                                                    sResult = e.Result
                                                                    done.Set()
                                                                End Sub
            talvitraWebService.GetCommandAsync(12, "")
            Assert.True(done.WaitOne(10000))
            Assert.Equal("17?SR?;", sResult)
        End Using
    End Sub
End Class
