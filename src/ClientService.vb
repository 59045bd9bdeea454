Option Explicit On 
Imports System.Text
Imports System.ServiceProcess
Imports TextLogger.clsLog
Imports System.Threading
Imports Microsoft.Win32
Imports System.Net.IPAddress
Imports System.Net
Imports System.Net.Sockets
Imports System.IO


''' <summary>
''' Windows service that reads its settings from the registry, sets up logging, deletes old log
''' files and then runs a single polling thread. That thread, PollProcess, loops until its first
''' report to the web service succeeds. After that it loops forever, running the watchdog, sleeping
''' and then running OnTimedEvent. The proxy, counter and status fields below are set in OnStart or
''' PollProcess and read by the methods the polling thread calls.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class ClientService
    Inherits System.ServiceProcess.ServiceBase

    ' The main entry point for the process
    <System.Diagnostics.DebuggerNonUserCode()> _
    <MTAThread()> _
    Shared Sub Main()
        ' Builds the array of services hosted by this process and passes it to ServiceBase.Run,
        ' which blocks until the hosted services have stopped.
        Dim ClientServiceToRun() As System.ServiceProcess.ServiceBase

        ' More than one NT Service may run within the same process. To add
        ' another service to this process, change the following line to
        ' create a second service object.
        ClientServiceToRun = New System.ServiceProcess.ServiceBase() {New ClientService}

        System.ServiceProcess.ServiceBase.Run(ClientServiceToRun)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        ' 
        'ClientService
        ' 
        Me.ServiceName = "CYMasterClientSVC"

    End Sub

    'Overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base class dispose even if disposing the container throws. The
        ' container is released only on an explicit dispose (disposing = True), not during
        ' finalization.
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Tags every log entry this class writes, except those in GetServiceStatus, which use a fixed
    ''' "GlobalModule" label.
    ''' </summary>
    Private Const MODULE_NAME As String = "FenmeRel"
    ''' <summary>
    ''' Created in the constructor and started in OnStart. A Thread object can be started only once,
    ''' so this instance has exactly one polling run.
    ''' </summary>
    Private m_oPollingThread As Thread
    ''' <summary>
    ''' When True, each web-service client built in PollProcess and OnTimedEvent gets a new WebProxy
    ''' made from ProxyString, with local addresses bypassed.
    ''' </summary>
    Private Proxy As Boolean
    Private ProxyString As String
    Private ProxyObject As System.Net.IWebProxy

    ''' <summary>
    ''' Created at the top of PollProcess and left as Nothing if creation fails. BBWatchDog checks
    ''' the RAM counter for Nothing before reading it.
    ''' </summary>
    Private m_ProcessorCounter As PerformanceCounter
    Private m_ramCounter As PerformanceCounter
    ''' <summary>
    ''' Counts OnTimedEvent passes that finished the command fetch and loop without an exception. It
    ''' starts at 0, so the first status push happens on pass 21, when the value is 20. The value is
    ''' then reset to 0 and incremented to 1, so later pushes come every 20 passes (41, 61, ...).
    ''' </summary>
    Private m_StatusCounter As Integer

    ''' <summary>
    ''' Defaults to True, and only a non-empty registry value changes it. When it is False, the
    ''' first loop in PollProcess never reaches Exit Do, so the thread keeps binding, watchdogging
    ''' and sleeping and never enters the command loop.
    ''' </summary>
    Private InternetEnabled As Boolean

    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()


        ' PollProcess is bound as the thread body here. The thread does not run until OnStart
        ' starts it.
        m_oPollingThread = New Thread(AddressOf PollProcess)
        Proxy = False
        ' OnStart overwrites this value in both branches of its proxy check, so it holds only
        ' before the service starts.
        ProxyString = "http://203.0.113.17:8080"
        m_StatusCounter = 0

        InternetEnabled = True


    End Sub

    ''' <summary>
    ''' Logging is initialised from registry values before any other Log call, CleanDisk runs
    ''' synchronously, and the polling thread starts last. Any exception is written to the event log
    ''' and rethrown, so the service fails to start and the polling thread is never launched.
    ''' </summary>
    Protected Overrides Sub OnStart(ByVal args() As String)
        Dim sFilePath As String
        Dim nLogFileSize As Long
        Try

            ' Opened read-only. If the key is missing, OpenSubKey returns Nothing and the first
            ' GetValue throws into the Catch.
            Dim k As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\Cypress", False)
            ' Read the LogPath value.
            sFilePath = CStr(k.GetValue("FenmeRelLogFileName"))
            ' A missing value becomes an empty string through CStr(Nothing), so it falls back to
            ' the default log path.
            If sFilePath = "" Then
                sFilePath = "C:\Inetpub\wwwroot\log\FenmeRelLog.txt"
            End If

            ' Used by Thread.Sleep, so the value is in milliseconds. A missing value converts to
            ' 0, which makes every Sleep(POLL_TIME) return immediately.
            POLL_TIME = CLng(k.GetValue("FenmeRelPollingInterval"))
            nLogFileSize = CLng(k.GetValue("SMSServiceLogFileSize"))

            ' Kept as a string and converted with CInt at each web-service call, so a non-numeric
            ' SiteID makes those calls throw.
            SiteID = CStr(k.GetValue("SiteID"))

            Dim fenmeRelVersion As String = "4.1.0"

            ' Must run before the Log calls below, because they write to the file and size limit
            ' set here.
            _logData.Init(MODULE_NAME, sFilePath, nLogFileSize)

            _logData.Log("FenmeRel Ver" + fenmeRelVersion, MODULE_NAME, LOG_DETAIL)
            _logData.Log("log filePath=" & sFilePath, MODULE_NAME, LOG_DETAIL)
            _logData.Log("POLL_TIME=" & CStr(POLL_TIME), MODULE_NAME, LOG_DETAIL)
            _logData.Log("SiteID = " & SiteID, MODULE_NAME, LOG_DETAIL)


            _logData.Log("OnStart()", MODULE_NAME, LOG_DETAIL)

            ' The late-bound comparison treats a missing value (Nothing) as equal to "", so the
            ' default stays. CBool accepts "True", "False" or numeric text such as "1"; other text
            ' throws and aborts the start.
            If k.GetValue("InternetEnabled") <> "" Then
                InternetEnabled = CBool(k.GetValue("InternetEnabled"))
            End If


            ' A non-empty registry value turns the proxy on. Otherwise the proxy is turned off and
            ' the constructor's default string is cleared.
            If k.GetValue("ProxyString") <> "" Then
                Proxy = True
                ProxyString = CStr(k.GetValue("ProxyString"))
                _logData.Log("OnStart()-Proxy is enabled; ProxyString=" + ProxyString, MODULE_NAME, LOG_DETAIL)
            Else
                Proxy = False
                ProxyString = ""
            End If


            ' Closed before the thread starts. PollProcess and S_UDPListener each reopen the key
            ' on their own threads.
            k.Close()

            ' Clean Disk
            CleanDisk()

            ' Because this is the last step in the Try, a failure earlier in OnStart leaves the
            ' polling thread unstarted.
            m_oPollingThread.Start()


        Catch ex As Exception

            _logData.WriteToEventLog(ex.Message, Diagnostics.EventLogEntryType.Error)
            Throw

        End Try
    End Sub

    Protected Overrides Sub OnStop()

        ' Logs the stop and aborts the polling thread. Only a ThreadAbortException caught here is
        ' logged, as message, inner exception and stack trace joined by ";", after which the
        ' thread reference is cleared.
        _logData.Log("OnStop()", MODULE_NAME, LOG_DETAIL)
        Try
            m_oPollingThread.Abort()
        Catch threadEx As ThreadAbortException
            Dim sb As New StringBuilder()
            If threadEx.Message <> "" Then
                sb.Append(threadEx.Message & ";")
            End If
            If threadEx.InnerException IsNot Nothing Then
                sb.Append(threadEx.InnerException.ToString & ";")
            End If
            If threadEx.StackTrace IsNot Nothing Then
                sb.Append(threadEx.StackTrace)
            End If
            _logData.Log(sb.ToString, MODULE_NAME, LOG_DETAIL)
            _logData.WriteToEventLog(threadEx.Message, Diagnostics.EventLogEntryType.Error)
            m_oPollingThread = Nothing
        End Try

    End Sub

    Private Sub BBWatchDog()
        Try
            ' Opened writable because the restart flag is reset below once it has been acted on.
            Dim RegObj As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\Cypress", True)
            ' Read the DCServiceRestart value.
            Dim DCServiceRestart As Boolean = False
            ' Same missing-value handling as in OnStart: Nothing compares equal to "", so the flag
            ' stays False.
            If RegObj.GetValue("DCServiceRestart") <> "" Then
                DCServiceRestart = CBool(RegObj.GetValue("DCServiceRestart"))
            End If

            ' Called once per pass of both loops in PollProcess. It restarts the named service
            ' when the registry flag requests it, then checks free memory. Every error is logged
            ' and swallowed so polling carries on.
            If DCServiceRestart Then
                _logData.Log("Restart DataCollectorService", MODULE_NAME, LOG_DETAIL)
                Dim DCService As New ServiceController
                DCService.ServiceName = "DataCollectorService"
                ' A service in any state other than Stopped, pending states included, is stopped,
                ' given a fixed 10 seconds and started again. A stopped service is simply started.
                If DCService.Status <> ServiceControllerStatus.Stopped Then
                    DCService.Stop()
                    System.Threading.Thread.Sleep(10000)
                    DCService.Start()
                ElseIf DCService.Status = ServiceControllerStatus.Stopped Then
                    DCService.Start()
                End If

                ' Written as the string "0", which CBool reads as False on the next pass. If Stop
                ' or Start throws, this line is skipped and the flag stays set, so the restart is
                ' tried again on the next pass.
                RegObj.SetValue("DCServiceRestart", "0", RegistryValueKind.String)
                _logData.Log("Set DCServiceRestart=0", MODULE_NAME, LOG_DETAIL)
            End If

            RegObj.Close()

            ' If counter creation failed in PollProcess, the memory checks are skipped. The
            ' registry key is already closed at this point.
            If m_ramCounter Is Nothing Then
                Exit Sub
            End If

            ' The counter reports megabytes. For example, a reading of 150 is below 200, so the
            ' reset command is issued and the thread waits 100,000 ms before checking again.
            Dim m As Integer = CInt(m_ramCounter.NextValue())
            If (m < 200) Then
                _logData.Log("Memory available is too low. MemAvailable= " & m & "MB. Call IISReset.", MODULE_NAME, LOG_DETAIL)
                Dim sCommand As String = "cmd /c ""IISRESET /RESTART /REBOOTONERROR /TIMEOUT:100"
                ' Shell with Wait = False returns at once, so the following 100-second sleep is
                ' what gives the reset time to run.
                Shell(sCommand, AppWinStyle.MinimizedFocus, False, -1)
                System.Threading.Thread.Sleep(100000)
            End If
            ' Read again whether or not a reset ran. A value still under 200 MB leads to
            ' RestartServer.
            m = CInt(m_ramCounter.NextValue())
            If (m < 200) Then
                _logData.Log("Memory available is too low. MemAvailable= " & m & "MB. Reboot windows.", MODULE_NAME, LOG_DETAIL)
                RestartServer()
            End If

        Catch eX As Exception
            _logData.Log("error-" & eX.Message, MODULE_NAME, LOG_DETAIL)
        End Try
    End Sub

    ''' <summary>
    ''' Phase one repeats a bind test, the watchdog and a sleep. When InternetEnabled is set, it
    ''' then sends site settings and service status to the web service, leaving the loop only after
    ''' SetSiteSettings succeeds. Phase two never exits and runs the watchdog, a sleep and
    ''' OnTimedEvent on each pass. In both phases an exception is logged and followed by an extra
    ''' sleep, so repeated failures do not spin.
    ''' </summary>
    Private Sub PollProcess()

        _logData.Log("PollProcess()", MODULE_NAME, LOG_DETAIL)
        Dim sIPAddress As String
        Try
            ' On failure the error is only logged and both counters remain Nothing.
            m_ProcessorCounter = New PerformanceCounter("Processor", "% Processor Time", "_Total")
            m_ramCounter = New PerformanceCounter("Memory", "Available MBytes")
        Catch ex As Exception
            _logData.Log("Error - " & ex.Message, MODULE_NAME, LOG_DETAIL)
        End Try

        ' Reads the same key as OnStart, but outside any Try block.
        Dim k As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\Cypress", False)
        ' Read the IPAddress value.
        sIPAddress = CStr(k.GetValue("IPAddress"))

        k.Close()

        Try
            ' The listener thread starts only when an address is configured. IsBackground stops it
            ' from keeping the process alive at shutdown.
            If sIPAddress <> "" Then
                UDPListenerThread.IsBackground = True
                UDPListenerThread.Start()
            End If
        Catch ex As Exception
            _logData.Log("Bind Error - " & ex.Message, MODULE_NAME, LOG_DETAIL)
        End Try

        Do
            Try
                If sIPAddress <> "" Then
                    ' Binds a raw UDP socket to the configured address on port 9001, logs success
                    ' and releases the socket at the end of Using. A bind failure jumps to the
                    ' Catch and skips the report for this pass.
                    Using s As Socket = New Socket(System.Net.Sockets.AddressFamily.InterNetwork, _
                    SocketType.Raw, ProtocolType.Udp)
                        Dim portno As Integer = 9001
                        Dim ip As IPAddress = Parse(sIPAddress)
                        Dim ipep As New IPEndPoint(ip, portno)
                        s.Bind(ipep)
                        _logData.Log("Bind to IPAddress=" & sIPAddress & ";Port=" & CStr(portno) & "; Successul.", MODULE_NAME, LOG_DETAIL)
                    End Using
                End If

                BBWatchDog()
                System.Threading.Thread.Sleep(POLL_TIME)

                If InternetEnabled Then
                    ' Settings are gathered before the client is built. GetNodeSetting gets empty
                    ' command and parameter strings here, while OnTimedEvent's CF case passes the
                    ' command entry and its parameter.
                    Dim sSiteSetting As String = GetSiteSetting()
                    Dim sNodeSetting As String = GetNodeSetting(CInt(SiteID), "", "")

                    ' A new client is built on every pass. A proxy is attached only if OnStart
                    ' enabled one.
                    Dim talvitraWebService As New FenmeRel.TALVITRAWebService.Service
                    If Proxy Then
                        ProxyObject = New System.Net.WebProxy(ProxyString, True)
                        talvitraWebService.Proxy = ProxyObject
                    End If

                    _logData.Log("TALVITRAWebService.Service() created", MODULE_NAME, LOG_DETAIL)

                    _logData.Log("Connecting to TALVITRAWebService at " & talvitraWebService.Url, MODULE_NAME, LOG_DETAIL)

                    ' If this call throws, Exit Do is never reached, so the whole phase-one pass
                    ' runs again after the extra sleep.
                    talvitraWebService.SetSiteSettings(CInt(SiteID), sSiteSetting)

                    _logData.Log("SetSiteSettings() successful.", MODULE_NAME, LOG_DETAIL)


                    ' An empty status means GetServiceStatus failed. Nothing is sent then, but the
                    ' loop still exits.
                    Dim sStatus As String = GetServiceStatus()
                    If sStatus <> "" Then
                        talvitraWebService.SetServiceStatus(CInt(SiteID), sStatus)
                    End If

                    Exit Do

                End If
            Catch ex As Exception
                Dim sb As New StringBuilder()
                If ex.Message <> "" Then
                    sb.Append(ex.Message & ";")
                End If
                If ex.InnerException IsNot Nothing Then
                    sb.Append(ex.InnerException.ToString & ";")
                End If
                If ex.StackTrace IsNot Nothing Then
                    sb.Append(ex.StackTrace)
                End If
                _logData.Log(sb.ToString, MODULE_NAME, LOG_DETAIL)
                System.Threading.Thread.Sleep(POLL_TIME)
            End Try
        Loop

        ' Each pass of phase two runs the watchdog, sleeps POLL_TIME and handles commands. A UR
        ' command changes POLL_TIME for later passes. Exceptions are also written to the event
        ' log.
        Do
            Try
                BBWatchDog()
                System.Threading.Thread.Sleep(POLL_TIME)
                OnTimedEvent()
            Catch ex As Exception
                Dim sb As New StringBuilder()
                If ex.Message <> "" Then
                    sb.Append(ex.Message & ";")
                End If
                If ex.InnerException IsNot Nothing Then
                    sb.Append(ex.InnerException.ToString & ";")
                End If
                If ex.StackTrace IsNot Nothing Then
                    sb.Append(ex.StackTrace)
                End If
                _logData.Log(sb.ToString, MODULE_NAME, LOG_DETAIL)
                _logData.WriteToEventLog(ex.Message, Diagnostics.EventLogEntryType.Error)
                System.Threading.Thread.Sleep(POLL_TIME)
            End Try
        Loop

    End Sub


    ''' <summary>
    ''' Fetches the command list from the web service, runs each command in order, then pushes
    ''' service status on every twentieth qualifying pass. An unavailable network returns early and
    ''' leaves m_StatusCounter unchanged.
    ''' </summary>
    Private Sub OnTimedEvent()
        _logData.Log("Start OnTimedEvent()", MODULE_NAME, LOG_DETAIL)

        Dim talvitraWebService As New FenmeRel.TALVITRAWebService.Service

        If Proxy Then
            ProxyObject = New System.Net.WebProxy(ProxyString, True)
            talvitraWebService.Proxy = ProxyObject
        End If

        ' IsAvailable reports only whether a network connection is up. It does not check that the
        ' web service can be reached.
        If My.Computer.Network.IsAvailable Then
            _logData.Log("Network connection is OK", MODULE_NAME, LOG_DETAIL)
        Else
            _logData.Log("Network connection is BAD. Try to Reconnect.", MODULE_NAME, LOG_DETAIL)
            Exit Sub
        End If


        Try

            ' Entries are separated by ";". Each entry is split on "?", with the command code in
            ' element 1 and its parameter in element 2. For example, "x?DL?C:\Logs,30" runs DL
            ' with folder C:\Logs and 30 days.
            Dim CommandList As String = talvitraWebService.GetCommand(CInt(SiteID), "")

            _logData.Log("GetCommand() = " & CommandList, MODULE_NAME, LOG_DETAIL)

            ' A trailing ";" produces a final empty entry that has no "?" part, which stops the
            ' loop. For example, "a?RB?;" runs RB and then exits on the empty second entry.
            If CommandList <> "" Then
                Dim arrCommands() As String = CommandList.Split(";")
                Dim j As Integer = 0
                For j = 0 To arrCommands.Length() - 1
                    Dim arrCMDandParam() As String = arrCommands(j).Split("?")
                    Dim strCMD As String
                    Dim strParam() As String
                    Dim strSiteSetting As String
                    Dim strFolderAndDays() As String
                    Dim strDiagnosticParam() As String

                    ' An entry with no code, or an empty code, ends the loop, so later entries are
                    ' not run on this pass. Cases that read element 2 need the entry to have at
                    ' least three "?" parts.
                    If arrCMDandParam.Length > 1 Then
                        If arrCMDandParam(1) = "" Then
                            Exit For
                        Else
                            strCMD = arrCMDandParam(1)
                            Select Case strCMD
                                ' NS and NS1 need a non-empty parameter made of three
                                ' comma-separated values. The whole entry goes to GetNodeStatus,
                                ' and this case does not call UpdateCommand.
                                Case "NS"
                                    _logData.Log("NS CMDandParam(2)=" & arrCMDandParam(2), MODULE_NAME, LOG_DETAIL)
                                    If arrCMDandParam(2) = "" Then
                                        _logData.Log("OnTimeEvent()-Bad parameter" & arrCommands(j), MODULE_NAME, LOG_DETAIL)
                                        Exit For
                                    End If

                                    strParam = arrCMDandParam(2).Split(",")

                                    GetNodeStatus(CInt(SiteID), arrCommands(j), strParam(0), strParam(1), strParam(2))

                                Case "NS1"
                                    _logData.Log("NS CMDandParam(2)=" & arrCMDandParam(2), MODULE_NAME, LOG_DETAIL)
                                    If arrCMDandParam(2) = "" Then
                                        _logData.Log("OnTimeEvent()-Bad parameter" & arrCommands(j), MODULE_NAME, LOG_DETAIL)
                                        Exit For
                                    End If

                                    strParam = arrCMDandParam(2).Split(",")

                                    GetNodeStatus(CInt(SiteID), arrCommands(j), strParam(0), strParam(1), strParam(2))

                                Case "UR"
                                    _logData.Log("UR CMDandParam(2)=" & arrCMDandParam(2), MODULE_NAME, LOG_DETAIL)
                                    ' The parameter becomes the new POLL_TIME in milliseconds for
                                    ' every Sleep in PollProcess. Non-numeric text throws, which
                                    ' ends this pass through the Catch before UpdateCommand runs.
                                    POLL_TIME = CLng(arrCMDandParam(2))
                                    talvitraWebService.UpdateCommand(CInt(SiteID), arrCommands(j))

                                Case "CF"
                                    _logData.Log("CF CMDandParam(2)=" & arrCMDandParam(2), MODULE_NAME, LOG_DETAIL)
                                    ' CF passes the raw parameter text to GetNodeSetting without
                                    ' splitting it and does not call UpdateCommand here.
                                    GetNodeSetting(CInt(SiteID), arrCommands(j), arrCMDandParam(2))

                                Case "SR"
                                    _logData.Log("SR CMDandParam(2)=" & arrCMDandParam(2), MODULE_NAME, LOG_DETAIL)
                                    ' SR re-sends the current site settings and then acknowledges
                                    ' the entry.
                                    strSiteSetting = GetSiteSetting()
                                    talvitraWebService.SetSiteSettings(CInt(SiteID), strSiteSetting)
                                    talvitraWebService.UpdateCommand(CInt(SiteID), arrCommands(j))

                                Case "RB"
                                    _logData.Log("RB", MODULE_NAME, LOG_DETAIL)
                                    ' The command is acknowledged before RestartServer runs.
                                    talvitraWebService.UpdateCommand(CInt(SiteID), arrCommands(j))
                                    RestartServer()

                                Case "DL"
                                    _logData.Log("DL CMDandParam(2)=" & arrCMDandParam(2), MODULE_NAME, LOG_DETAIL)
                                    ' The parameter is "folder,days", so both comma-separated
                                    ' parts must be present.
                                    strFolderAndDays = arrCMDandParam(2).Split(",")
                                    DeleteLogFiles(strFolderAndDays(0), strFolderAndDays(1))
                                    talvitraWebService.UpdateCommand(CInt(SiteID), arrCommands(j))

                                Case "RP"
                                    _logData.Log("RP CMDandParam(2)=" & arrCMDandParam(2), MODULE_NAME, LOG_DETAIL)
                                    ' The parameter text is passed to RestartProcess unsplit.
                                    RestartProcess(arrCMDandParam(2))
                                    talvitraWebService.UpdateCommand(CInt(SiteID), arrCommands(j))

                                Case "TT"
                                    _logData.Log("TT CMDandParam(2)=" & arrCMDandParam(2), MODULE_NAME, LOG_DETAIL)
                                    If arrCMDandParam(2) = "" Then
                                        _logData.Log("OnTimeEvent()-Bad parameter" & arrCommands(j), MODULE_NAME, LOG_DETAIL)
                                        Exit For
                                    End If

                                    strParam = arrCMDandParam(2).Split(",")

                                    ' TT and TT1 need three comma-separated values, and the first
                                    ' must convert with CInt.
                                    GetNodeData(CInt(SiteID), arrCommands(j), CInt(strParam(0)), strParam(1), strParam(2))

                                Case "TT1"
                                    _logData.Log("TT CMDandParam(2)=" & arrCMDandParam(2), MODULE_NAME, LOG_DETAIL)
                                    If arrCMDandParam(2) = "" Then
                                        _logData.Log("OnTimeEvent()-Bad parameter" & arrCommands(j), MODULE_NAME, LOG_DETAIL)
                                        Exit For
                                    End If

                                    strParam = arrCMDandParam(2).Split(",")

                                    GetNodeData(CInt(SiteID), arrCommands(j), CInt(strParam(0)), strParam(1), strParam(2))

                                Case "TS"
                                    _logData.Log("TS", MODULE_NAME, LOG_DETAIL)
                                    Dim strSMSRecipients As String = GetSMSRecipients()
                                    talvitraWebService.SetSMSRecipients1(CInt(SiteID), strSMSRecipients)
                                    talvitraWebService.UpdateCommand(CInt(SiteID), arrCommands(j))

                                Case "US"
                                    _logData.Log("US", MODULE_NAME, LOG_DETAIL)
                                    UpgradeServer(CInt(SiteID), arrCommands(j))
                                    talvitraWebService.UpdateCommand(CInt(SiteID), arrCommands(j))

                                Case "DF"
                                    _logData.Log("DF", MODULE_NAME, LOG_DETAIL)
                                    ' Element 2 is the folder passed to Browse, with
                                    ' FileExtensions.all and the site ID.
                                    Browse(arrCMDandParam(2), FileExtensions.all, SiteID)
                                    talvitraWebService.UpdateCommand(CInt(SiteID), arrCommands(j))

                                Case "SD"
                                    _logData.Log("SD CMDandParam(2)=" & arrCMDandParam(2), MODULE_NAME, LOG_DETAIL)
                                    ' SD and SD1 also need three comma-separated values but skip
                                    ' the empty-parameter check used by NS and TT. They do not
                                    ' call UpdateCommand here.
                                    strDiagnosticParam = arrCMDandParam(2).Split(",")

                                    GetServerDiagnosticData(CInt(SiteID), arrCommands(j), strDiagnosticParam(0), strDiagnosticParam(1), strDiagnosticParam(2))

                                Case "SD1"
                                    _logData.Log("TT CMDandParam(2)=" & arrCMDandParam(2), MODULE_NAME, LOG_DETAIL)
                                    strDiagnosticParam = arrCMDandParam(2).Split(",")

                                    GetServerDiagnosticData(CInt(SiteID), arrCommands(j), strDiagnosticParam(0), strDiagnosticParam(1), strDiagnosticParam(2))

                                Case Else
                                    ' An unknown code is acknowledged through UpdateCommand
                                    ' without any other action.
                                    _logData.Log("cmd can't be processed by this site just close it", MODULE_NAME, LOG_DETAIL)
                                    talvitraWebService.UpdateCommand(CInt(SiteID), arrCommands(j))
                            End Select
                        End If
                    Else
                        Exit For
                    End If

                Next j

            End If

            ' Status is pushed when the counter reaches 20. An empty result from GetServiceStatus
            ' sends nothing, but the counter still resets.
            If m_StatusCounter >= 20 Then

                Dim strStatusData As String = GetServiceStatus()
                If strStatusData <> "" Then
                    talvitraWebService.SetServiceStatus(CInt(SiteID), strStatusData)
                End If
                m_StatusCounter = 0
            End If
            m_StatusCounter = m_StatusCounter + 1


        Catch ex As Exception
            ' Any exception, including one from a malformed command, is logged and returns. The
            ' counter increment and the closing log line are skipped.
            _logData.LogException(ex)
            Exit Sub
        End Try

        _logData.Log("End OnTimedEvent()", MODULE_NAME, LOG_DETAIL)

    End Sub

    ''' <summary>
    ''' Deletes files by age from fixed folders: text logs older than 90 days, two prefixed log sets
    ''' older than 5 days and one set older than 7 days. All calls share one Try, so a failure skips
    ''' the calls after it. The return value is always -1, and OnStart ignores it.
    ''' </summary>
    Private Function CleanDisk() As Integer
        _logData.Log("Start CleanDisk()", MODULE_NAME, LOG_DETAIL)

        Try
            'delete files>90 days

            DeleteAllFiles("C:\Inetpub\wwwroot\log", "*.txt", 90)

            'delete WGRDC or TALVITRAWeb service log files>5 days
            DeleteAllFiles("C:\TALVITRALog", "WGRDC*.txt", 5)

            'delete WGRDC or TALVITRAWeb service log files>5 days
            DeleteAllFiles("C:\TALVITRALog", "TALVITRAWeb*.txt", 5)

            DeleteAllFiles("C:\Inetpub\wwwroot\log", "CypressOPCServerLog*.txt", 7)
            _logData.Log("CleanDisk() successful.", MODULE_NAME, LOG_DETAIL)
        Catch ex As Exception
            _logData.LogException(ex)

        End Try
        _logData.Log("End CleanDisk()", MODULE_NAME, LOG_DETAIL)
        Return (-1)
    End Function

    ''' <summary>
    ''' Sums file lengths in bytes, recursing into every subfolder. An empty tree gives 0, and a
    ''' 100-byte file plus a 50-byte file in a subfolder gives 150. An unreadable subfolder throws
    ''' out of the whole call.
    ''' </summary>
    Public Shared Function DirSize(ByVal dirInfo As System.IO.DirectoryInfo) As Long
        Dim size As Long = 0
        Dim fileInfo As System.IO.FileInfo
        For Each fileInfo In dirInfo.GetFiles()
            size += fileInfo.Length
        Next

        Dim subDirInfo As System.IO.DirectoryInfo
        For Each subDirInfo In dirInfo.GetDirectories()
            size += DirSize(subDirInfo)
        Next

        Return (size)

    End Function


    ''' <summary>
    ''' Builds "Name:State;" pairs for six named services in enumeration order, then appends CPU and
    ''' free-memory readings. An example result is "W3SVC:Running;CPU Usage:12%;Memory
    ''' Available:850MB;". If enumeration fails it returns "", and both callers skip sending in that
    ''' case.
    ''' </summary>
    Public Function GetServiceStatus() As String

        _logData.Log("Start GetServiceStatus()", "GlobalModule", LOG_DETAIL)

        Dim sb As New StringBuilder()

        Try
            Dim serviceControllers As ServiceController() = ServiceController.GetServices()

            If serviceControllers Is Nothing Then
                Return ("")
            End If

            For Each service As ServiceController In serviceControllers

                Dim strStatus As String = String.Empty

                ' A Nothing entry discards everything gathered so far and returns "".
                If service Is Nothing Then
                    Return ("")
                End If

                If (service.Status = ServiceControllerStatus.ContinuePending) Then
                    strStatus = "ContinuePending;"

                ElseIf (service.Status = ServiceControllerStatus.Paused) Then
                    strStatus = "Paused;"

                ElseIf (service.Status = ServiceControllerStatus.PausePending) Then
                    strStatus = "PausePending;"

                ElseIf (service.Status = ServiceControllerStatus.Running) Then
                    strStatus = "Running;"

                ElseIf (service.Status = ServiceControllerStatus.StartPending) Then
                    strStatus = "StartPending;"

                ElseIf (service.Status = ServiceControllerStatus.Stopped) Then
                    strStatus = "Stopped;"

                ElseIf (service.Status = ServiceControllerStatus.StopPending) Then
                    strStatus = "StopPending;"
                End If

                ' Only these six service names are reported. Every other service is enumerated but
                ' ignored.
                If service.ServiceName = "MSSQL$SQLEXPRESS" Then
                    sb.Append(service.ServiceName & ":" & strStatus)
                ElseIf service.ServiceName = "W3SVC" Then
                    sb.Append(service.ServiceName & ":" & strStatus)
                ElseIf service.ServiceName = "DataCollectorService" Then
                    sb.Append(service.ServiceName & ":" & strStatus)
                ElseIf service.ServiceName = "WGRSMSService" Then
                    sb.Append(service.ServiceName & ":" & strStatus)
                ElseIf service.ServiceName = "IISADMIN" Then
                    sb.Append(service.ServiceName & ":" & strStatus)
                ElseIf service.ServiceName = "ReportServer$SQLEXPRESS" Then
                    sb.Append(service.ServiceName & ":" & strStatus)
                End If
            Next
        Catch ex As Exception
            _logData.Log(ex.Message, "GlobalModule", LOG_ERROR)
            Return ("")
        End Try

        ' Display Processor performance counters
        sb.Append("CPU Usage:" & CStr(CInt(m_ProcessorCounter.NextValue())) & "%;")
        ' CInt rounds to the nearest integer, so 12.6 becomes 13. These reads are outside the Try,
        ' so an exception here reaches the caller.
        sb.Append("Memory Available:" & CStr(CInt(m_ramCounter.NextValue())) & "MB;")


        _logData.Log("End GetServiceStatus()", "GlobalModule", LOG_DETAIL)

        Return (sb.ToString)

    End Function

    ''' <summary>
    ''' The delegate and thread are created when the instance is constructed. PollProcess starts the
    ''' thread at most once.
    ''' </summary>
    Private UDPListenerThreadDelegation As New ThreadStart(AddressOf S_UDPListener)
    Private UDPListenerThread As New Threading.Thread(UDPListenerThreadDelegation)

    ''' <summary>
    ''' Reads the configured address, binds a raw UDP socket on port 9001, blocks for a single
    ''' receive, logs the received bytes as text and returns, which ends the listener thread.
    ''' </summary>
    Public Sub S_UDPListener()
        Dim sIPAddress As String
        Dim portno As Integer

        Dim k As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\Cypress", False)
        ' Read the IPAddress value.
        sIPAddress = CStr(k.GetValue("IPAddress"))

        k.Close()

        Dim listener As Socket = New Socket(System.Net.Sockets.AddressFamily.InterNetwork, _
               SocketType.Raw, ProtocolType.Udp)
        portno = 9001
        Dim ip As IPAddress = Parse(sIPAddress)


        Try


            If sIPAddress <> "" Then
                Dim ipep As New IPEndPoint(ip, portno)
                ' A VB array bound is the upper index, so this buffer holds 1025 bytes. On a raw
                ' IPv4 socket, the received bytes include the IP header before the UDP payload.
                Dim buff As Byte() = New Byte(1024) {}

                listener.Bind(ipep)
                listener.Receive(buff, buff.Length, SocketFlags.None)

                ' The whole buffer is decoded, including trailing zero bytes that the receive did
                ' not fill, and all of it goes into the log line.
                Dim datastring As String = System.Text.Encoding.Default.GetString(buff)
                _logData.Log("Keep Alive Data=" & datastring, MODULE_NAME, LOG_DETAIL)

            End If
        Catch ex As Exception
            _logData.Log("S_UDPListener error - " & ex.Message, MODULE_NAME, LOG_DETAIL)
        End Try
    End Sub

End Class
