Imports System.Net.Sockets
Imports System.Text
Imports TextLogger

' The service's start, stop, keep-alive listener, watchdog and public calls.
Public Class ServiceTests

    <Fact>
    Public Sub StartLogsVersionAndSettingsCleansDiskAndPolls()
        ' No StartServer or LoadDatabase runs here, so start-up is checked from the log alone once
        ' the first PollProcess entry appears. POLL_TIME=100 and SiteID = 12 come from the Site
        ' constructor's registry values.
        Using site As New Site()
            site.Service.Start()
            Site.WaitFor(Function() site.Log().Contains("PollProcess()"), "PollProcess")
            Dim sLog As String = site.Log()
            Assert.Contains("FenmeRel Ver4.1.0", sLog)
            Assert.Contains("log filePath=" & site.LogFile, sLog)
            Assert.Contains("POLL_TIME=100", sLog)
            Assert.Contains("SiteID = 12", sLog)
            ' "End CleanDisk()" shows the disk cleaning ran to its end during start-up.
            Assert.Contains("End CleanDisk()", sLog)
        End Using
        Using site As New Site("InternetEnabled", "yes")
            ' InternetEnabled given as "yes" is expected to make Start throw InvalidCastException
            ' rather than be read as true.
            Assert.Throws(Of InvalidCastException)(Sub() site.Service.Start())
        End Using
    End Sub

    <Fact>
    Public Sub StopLogsAndEndsPolling()
        Using site As New Site()
            site.Service.Start()
            Site.WaitFor(Function() site.Log().Contains("Memory available"), "the first poll")
            ' StopService calls OnStop directly on the instance, with no service host involved.
            site.Service.StopService()
            Assert.Contains("OnStop()", site.Log())
            ' The first pause lets a pass already running finish its writes; an unchanged log
            ' length over the second pause shows polling has ended.
            Threading.Thread.Sleep(500)
            Dim nLength As Integer = site.Log().Length
            Threading.Thread.Sleep(500)
            Assert.Equal(nLength, site.Log().Length)
        End Using
        ' Under the service host, with the keep-alive listener still waiting for a datagram.
        Using site As New Site("IPAddress", "127.0.0.1", "InternetEnabled", "0")
            ' mono-service hosts FenmeRel.exe as a service. --no-daemon keeps it in the foreground
            ' so host is the host process itself, -l puts its lock file in the site folder and -d
            ' makes the site folder its working folder.
            Dim info As New ProcessStartInfo("mono-service", "--no-daemon -l:" & Path.Combine(site.Folder, "fenmerel.lock") & " -d:" & site.Folder & " " &
                                             Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "FenmeRel.exe"))
            info.UseShellExecute = False
            Dim host As Process = Process.Start(info)
            Site.WaitFor(Function() site.Log().Contains("Bind to IPAddress"), "the service host's first pass")
            ' kill with no signal sends SIGTERM; the test expects the host to stop the service
            ' through OnStop and exit within 10 seconds.
            Process.Start("kill", CStr(host.Id)).WaitForExit()
            Assert.True(host.WaitForExit(10000))
            Assert.Contains("OnStop()", site.Log())
        End Using
    End Sub

    <Fact>
    Public Sub KeepAliveDatagramIsLogged()
        Using site As New Site("IPAddress", "127.0.0.1", "InternetEnabled", "0"), client As New UdpClient()
            site.Service.Start()
            ' Each pass of the first loop checks the bind with a raw socket of its own and closes it.
            Site.WaitFor(Function() site.Log().Split(New String() {"Bind to IPAddress"}, StringSplitOptions.None).Length > 5, "five passes")
            ' /proc/net/raw has one header line and then one line per open raw socket. After five
            ' passes, one or two sockets means each pass closed its own socket rather than leaving
            ' one behind per pass.
            Assert.InRange(File.ReadAllLines("/proc/net/raw").Length - 1, 1, 2)
            Dim data() As Byte = Encoding.ASCII.GetBytes("fenmerel-keepalive")
            ' UDP gives no sign of delivery and the listener may not be bound yet, so the datagram
            ' is sent again on each 100 ms check until its text is in the log.
            Site.WaitFor(Function()
                             client.Send(data, data.Length, "127.0.0.1", 9001)
                             Return site.Log().Contains("fenmerel-keepalive")
                         End Function, "the keep-alive datagram in the log")
            Assert.Contains("Keep Alive Data=", site.Log())
        End Using
    End Sub

    ' Here the service controller can't be had and the memory counter reads 0: the watchdog
    ' tries the restart, or else the IIS reset, and logs the failure.
    <Fact>
    Public Sub WatchDogRestartsDataCollectorOrActsOnLowMemory()
        ' DCServiceRestart set to 1 selects the restart branch.
        Using site As New Site("DCServiceRestart", "1")
            site.Service.Start()
            Site.WaitFor(Function() site.Log().Contains("Restart DataCollectorService"), "the restart")
            Site.WaitFor(Function() site.Log().Contains("error-The method or operation is not implemented."), "the restart's failure")
            ' No memory line means the restart branch was taken in place of the memory check.
            Assert.DoesNotContain("Memory available", site.Log())
        End Using
        Using site As New Site()
            site.Service.Start()
            ' With default settings the memory counter reads 0, which the test expects to lead to
            ' the IIS reset branch.
            Site.WaitFor(Function() site.Log().Contains("Call IISReset."), "the low-memory branch")
            Site.WaitFor(Function() site.Log().Contains("error-File not found."), "the IIS reset's failure")
            ' No reboot line: the branch stops at the IIS reset's failure.
            Assert.DoesNotContain("Reboot windows", site.Log())
        End Using
    End Sub

    <Fact>
    Public Sub GetServiceStatusIsEmptyWithoutServiceController()
        Using site As New Site()
            ' Without Start nothing has set up the shared logger, so it is pointed at the site's
            ' log file here; a size of 0 turns off the cap in Log.
            clsLog._logData.Init("Tests", site.LogFile, 0)
            Assert.Equal("", site.Service.GetServiceStatus())
            ' The failure is expected to be logged at error level under the GlobalModule name.
            Assert.Contains("[GlobalModule] ERROR", site.Log())
        End Using
    End Sub

    <Fact>
    Public Sub DirSizeAddsUpTheWholeTree()
        Dim sRoot As String = Path.Combine(Path.GetTempPath(), "fenmerel-dirsize-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(sRoot, "a", "b"))
        ' New Byte(9) holds ten bytes, as VB gives the upper bound. Ten, twenty and thirty bytes
        ' on three levels sum to 60 only if both nested folders are counted.
        File.WriteAllBytes(Path.Combine(sRoot, "one"), New Byte(9) {})
        File.WriteAllBytes(Path.Combine(sRoot, "a", "two"), New Byte(19) {})
        File.WriteAllBytes(Path.Combine(sRoot, "a", "b", "three"), New Byte(29) {})
        Assert.Equal(60L, ClientService.DirSize(New DirectoryInfo(sRoot)))
    End Sub

    <Fact>
    Public Sub DeleteAllFilesTakesOnlyOldFilesOfThePattern()
        Using site As New Site()
            clsLog._logData.Init("Tests", site.LogFile, 0)
            Dim sFolder As String = Path.Combine(site.Folder, "logs")
            Directory.CreateDirectory(sFolder)
            For Each sName As String In {"old.txt", "new.txt", "old.log"}
                File.WriteAllText(Path.Combine(sFolder, sName), sName)
            Next
            ' The ages sit on either side of 5 days: old.txt (6) is old and matches, new.txt (4)
            ' is too new, and old.log (6) is old but doesn't match *.txt.
            File.SetLastWriteTime(Path.Combine(sFolder, "old.txt"), DateTime.Now.AddDays(-6))
            File.SetLastWriteTime(Path.Combine(sFolder, "new.txt"), DateTime.Now.AddDays(-4))
            File.SetLastWriteTime(Path.Combine(sFolder, "old.log"), DateTime.Now.AddDays(-6))
            GlobalModule.DeleteAllFiles(sFolder, "*.txt", 5)
            ' Sorting the names makes the check independent of the order in which the file system
            ' lists the files.
            Assert.Equal({"new.txt", "old.log"}, Directory.GetFiles(sFolder).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
            ' A missing folder is expected to be logged rather than thrown.
            GlobalModule.DeleteAllFiles(Path.Combine(site.Folder, "missing"), "*.txt", 5)
            Assert.Contains("folder not found: " & Path.Combine(site.Folder, "missing"), site.Log())
        End Using
    End Sub
End Class
