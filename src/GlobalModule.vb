Imports System.Data.Odbc
Imports System.IO
Imports System.Text
Imports Microsoft.Win32
Imports TextLogger.clsLog

Module GlobalModule

    Private Const MODULE_NAME As String = "GlobalModule"

    Public POLL_TIME As Long
    Public SiteID As String

    ''' <summary>
    ''' Opens the Software\Cypress key under HKEY_LOCAL_MACHINE read-only on every call, so a
    ''' registry edit takes effect on the next call without a restart. If the key is absent,
    ''' OpenSubKey returns Nothing and the next line throws NullReferenceException. If only the
    ''' value is absent, the result is Nothing.
    ''' </summary>
    Private Function ReadSetting(ByVal sName As String) As String
        Dim k As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\Cypress", False)
        ReadSetting = CStr(k.GetValue(sName))
        k.Close()
    End Function

    ''' <summary>
    ''' Every sender in this module builds a new service object here, so the proxy setting is read
    ''' again for each request.
    ''' </summary>
    Private Function CreateService() As TALVITRAWebService.Service
        Dim talvitraWebService As New TALVITRAWebService.Service
        Dim sProxyString As String = ReadSetting("ProxyString")
        ' VB's <> treats Nothing as equal to an empty string, so a missing ProxyString value also
        ' leaves the default proxy in place.
        If sProxyString <> "" Then
            talvitraWebService.Proxy = New System.Net.WebProxy(sProxyString, True)
        End If
        Return talvitraWebService
    End Function

    ' The rows of a query as text: fields joined by ",", each row ended by ";".
    Private Function ReadRows(ByVal sSQL As String, ByVal ParamArray values() As Object) As String
        Dim sb As New StringBuilder()
        ' The connection string is read per query. The Using block closes the connection when the
        ' query ends, even after an exception.
        Using conn As New OdbcConnection(ReadSetting("ConnectionString"))
            conn.Open()
            Using cmd As New OdbcCommand(sSQL, conn)
                For Each value As Object In values
                    ' ODBC binds "?" markers by position and ignores the name, so values must come
                    ' in marker order. In GetNodeStatus the three values fill NodeID, then the
                    ' lower and upper bounds of BETWEEN.
                    cmd.Parameters.AddWithValue("?", value)
                Next
                Using reader As OdbcDataReader = cmd.ExecuteReader()
                    While reader.Read()
                        For i As Integer = 0 To reader.FieldCount - 1
                            Dim field As Object = reader.GetValue(i)
                            ' A fixed pattern keeps the year-month-day order the same on every
                            ' machine. Milliseconds are dropped, so two times within one second
                            ' print alike.
                            If TypeOf field Is Date Then
                                field = CDate(field).ToString("yyyy-MM-dd HH:mm:ss")
                            End If
                            ' A NULL column arrives as DBNull, whose text is empty. Rows (1, A, 5)
                            ' and (2, B, 6) give "1,A,5;2,B,6;", and no rows give an empty string.
                            sb.Append(If(i > 0, ",", "") & field.ToString())
                        Next
                        sb.Append(";")
                    End While
                End Using
            End Using
        End Using
        Return sb.ToString()
    End Function

    Private Function CommandName(ByVal sCommand As String) As String
        ' Takes the second "?"-separated part, so "X?NS1?Y" gives "NS1". A command with no "?"
        ' throws IndexOutOfRangeException.
        Return sCommand.Split("?"c)(1)
    End Function

    Public Function GetSiteSetting() As String
        Dim sb As New StringBuilder()
        Dim k As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\Cypress", False)
        ' Each value under the key becomes "name=value;" in the order GetValueNames returns them.
        ' A key with no values gives an empty string.
        For Each sName As String In k.GetValueNames()
            sb.Append(sName & "=" & CStr(k.GetValue(sName)) & ";")
        Next
        k.Close()
        Return sb.ToString()
    End Function

    Public Function GetNodeSetting(ByVal nSiteID As Integer, ByVal sCommand As String, ByVal sNodeID As String) As String
        Dim sData As String
        ' An empty node ID selects every node. Otherwise the ID fills the single "?" marker.
        If sNodeID = "" Then
            sData = ReadRows("SELECT NodeID, NodeName, Setting FROM NodeSettings ORDER BY NodeID")
        Else
            sData = ReadRows("SELECT NodeID, NodeName, Setting FROM NodeSettings WHERE NodeID = ? ORDER BY NodeID", sNodeID)
        End If
        ' An empty command calls SetNodeSettings with the site and rows only. Any other command is
        ' forwarded through SetNodeSettings3.
        If sCommand = "" Then
            CreateService().SetNodeSettings(nSiteID, sData)
        Else
            CreateService().SetNodeSettings3(nSiteID, sCommand, sData)
        End If
        ' Runs only after the send returns, so a call that throws leaves no log line here.
        _logData.Log("GetNodeSetting() sent " & sData, MODULE_NAME, LOG_DETAIL)
        Return sData
    End Function

    Public Function GetNodeStatus(ByVal nSiteID As Integer, ByVal sCommand As String, ByVal sNodeID As String, ByVal sStart As String, ByVal sEnd As String) As Integer
        Dim sData As String = ReadRows("SELECT NodeID, StatusTime, Status FROM NodeStatus WHERE NodeID = ? AND StatusTime BETWEEN ? AND ? ORDER BY StatusTime", sNodeID, sStart, sEnd)
        ' Only an "NS1" command sends the rows as UTF-8 bytes. Other commands send them as text,
        ' and either way the service's Integer answer goes back to the caller.
        If CommandName(sCommand) = "NS1" Then
            Return CreateService().SetNodeStatus2(nSiteID, sCommand, Encoding.UTF8.GetBytes(sData))
        End If
        Return CreateService().SetNodeStatus3(nSiteID, sCommand, sData)
    End Function

    Public Function GetNodeData(ByVal nSiteID As Integer, ByVal sCommand As String, ByVal nNodeID As Integer, ByVal sStart As String, ByVal sEnd As String) As Integer
        ' The node ID is an Integer here, while the other senders take it as a String.
        Dim sData As String = ReadRows("SELECT NodeID, DataTime, DataValue FROM NodeData WHERE NodeID = ? AND DataTime BETWEEN ? AND ? ORDER BY DataTime", nNodeID, sStart, sEnd)
        If CommandName(sCommand) = "TT1" Then
            Return CreateService().SetNodeData1(nSiteID, sCommand, Encoding.UTF8.GetBytes(sData))
        End If
        Return CreateService().SetNodeData3(nSiteID, sCommand, sData)
    End Function

    Public Function GetServerDiagnosticData(ByVal nSiteID As Integer, ByVal sCommand As String, ByVal sNodeID As String, ByVal sStart As String, ByVal sEnd As String) As Integer
        Dim sData As String = ReadRows("SELECT NodeID, DiagnosticTime, Data FROM DiagnosticData WHERE NodeID = ? AND DiagnosticTime BETWEEN ? AND ? ORDER BY DiagnosticTime", sNodeID, sStart, sEnd)
        ' As with NS1 and TT1, only "SD1" switches to the UTF-8 byte form.
        If CommandName(sCommand) = "SD1" Then
            Return CreateService().SetDiagnosticData1(nSiteID, sCommand, Encoding.UTF8.GetBytes(sData))
        End If
        Return CreateService().SetDiagnosticData3(nSiteID, sCommand, sData)
    End Function

    Public Function GetSMSRecipients() As String
        Return ReadRows("SELECT Name, PhoneNumber FROM SMSRecipients ORDER BY Name")
    End Function

    Public Sub DeleteAllFiles(ByVal sFolder As String, ByVal sPattern As String, ByVal nDays As Integer)
        ' A missing folder is logged and skipped, so GetFiles never sees it.
        If Not Directory.Exists(sFolder) Then
            _logData.Log("DeleteAllFiles() - folder not found: " & sFolder, MODULE_NAME, LOG_DETAIL)
            Exit Sub
        End If
        For Each sFile As String In Directory.GetFiles(sFolder, sPattern)
            ' With nDays = 7, a file last written more than seven days ago is deleted. With nDays
            ' = 0, every match older than this moment goes. Only the folder itself is searched,
            ' not its subfolders.
            If File.GetLastWriteTime(sFile) < DateTime.Now.AddDays(-nDays) Then
                File.Delete(sFile)
                _logData.Log("DeleteAllFiles() - deleted " & sFile, MODULE_NAME, LOG_DETAIL)
            End If
        Next
    End Sub

    Public Sub DeleteLogFiles(ByVal sFolder As String, ByVal sDays As String)
        ' CInt turns "7" into 7. Text that is not a number throws InvalidCastException before any
        ' file is touched.
        DeleteAllFiles(sFolder, "*.txt", CInt(sDays))
    End Sub

    Public Sub RestartProcess(ByVal sName As String)
        For Each p As Process In Process.GetProcessesByName(sName)
            ' The path is read before Kill, while the process is still running. GetProcessesByName
            ' expects the name without ".exe".
            Dim sPath As String = p.MainModule.FileName
            p.Kill()
            ' Waiting for exit first keeps the old and new instance from running together. The new
            ' instance starts without the old command-line arguments.
            p.WaitForExit()
            Process.Start(sPath)
            _logData.Log("RestartProcess() - restarted " & sPath, MODULE_NAME, LOG_DETAIL)
        Next
    End Sub

    Public Sub RestartServer()
        ' Logged first, since the forced restart can end this process.
        _logData.Log("RestartServer()", MODULE_NAME, LOG_DETAIL)
        Process.Start("shutdown.exe", "/r /f /t 0")
    End Sub

    Public Sub Browse(ByVal sFolder As String, ByVal eExtension As FileExtensions, ByVal sSiteID As String)
        Dim infos() As FileInfo = New DirectoryInfo(sFolder).GetFiles()
        ' An empty folder gives files(-1), which VB makes an empty array, so DownloadFile is still
        ' called, with zero entries.
        Dim files(infos.Length - 1) As FileInformation
        For i As Integer = 0 To infos.Length - 1
            files(i) = New FileInformation
            files(i).Name = infos(i).Name
            files(i).Size = infos(i).Length
            files(i).CreadedDate = infos(i).CreationTime
            files(i).LastModified = infos(i).LastWriteTime
            files(i).LastAccess = infos(i).LastAccessTime
            files(i).FileType = infos(i).Extension
            files(i).FileLocation = sFolder
            ' Every file's bytes are loaded before the single DownloadFile call, so memory grows
            ' with the folder's total size.
            files(i).FileContent = File.ReadAllBytes(infos(i).FullName)
        Next
        CreateService().DownloadFile(files, sSiteID)
        _logData.Log("Browse() - sent " & CStr(files.Length) & " files of " & sFolder, MODULE_NAME, LOG_DETAIL)
    End Sub

    Public Sub UpgradeServer(ByVal nSiteID As Integer, ByVal sCommand As String)
        ' The third "?"-separated part of the command is passed to the service's Browse. Each
        ' returned entry is written to its own FileLocation, replacing any file with the same
        ' name.
        For Each f As FileInformation In CreateService().Browse(sCommand.Split("?"c)(2), FileExtensions.all)
            Directory.CreateDirectory(f.FileLocation)
            File.WriteAllBytes(Path.Combine(f.FileLocation, f.Name), f.FileContent)
            _logData.Log("UpgradeServer() - wrote " & Path.Combine(f.FileLocation, f.Name), MODULE_NAME, LOG_DETAIL)
        Next
    End Sub

End Module
