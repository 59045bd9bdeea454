' Stand-in for the TALVITRA web service, the server that FenmeRel reports to, which can't be had here.
' A SOAP 1.1 server (document/literal, wrapped) on HttpListener at the URL given as its argument,
' answering only the operations FenmeRel calls. Its state lives in its working folder:
' commands.txt holds the open commands, one a line; received.txt records every call that sends
' data; downloads/SITEID/ holds the files sent with DownloadFile.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Xml
Imports System.Xml.Linq

Module Program
    Private ReadOnly Ns As XNamespace = "http://JalviNix/TALVITRAWebService/"
    Private ReadOnly Soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
    Private ReadOnly DataOperations() As String = {"SetSiteSettings", "SetServiceStatus", "SetSMSRecipients1", "SetNodeSettings",
        "SetNodeSettings3", "SetNodeStatus3", "SetNodeStatus2", "SetNodeData3", "SetNodeData1", "SetDiagnosticData3", "SetDiagnosticData1"}
    Private ReadOnly ByteOperations() As String = {"SetNodeStatus2", "SetNodeData1", "SetDiagnosticData1"}
    Private Const CommandsFile As String = "commands.txt"

    Sub Main(ByVal args() As String)
        Dim listener As New HttpListener()
        listener.Prefixes.Add(New Uri(args(0)).GetLeftPart(UriPartial.Authority) & "/")
        listener.Start()
        Console.WriteLine("TALVITRAWebService stand-in listening at " & args(0))
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Try
                Dim request As XElement = XDocument.Load(context.Request.InputStream).Root.Element(Soap + "Body").Elements().First()
                Dim sOperation As String = request.Name.LocalName
                Console.WriteLine(sOperation)
                If sOperation = "GetCommand" OrElse sOperation = "UpdateCommand" OrElse sOperation = "DownloadFile" _
                    OrElse sOperation = "Browse" OrElse DataOperations.Contains(sOperation) Then
                    Dim result As Object = Answer(sOperation, request)
                    Send(context, 200, New XElement(Ns + (sOperation & "Response"),
                        If(result Is Nothing, Nothing, New XElement(Ns + (sOperation & "Result"), result))))
                Else
                    Send(context, 500, Fault("soap:Client", "No such operation: " & sOperation))
                End If
            Catch ex As Exception
                Console.WriteLine(ex)
                Send(context, 500, Fault("soap:Server", ex.Message))
            End Try
        Loop
    End Sub

    Private Function Answer(ByVal sOperation As String, ByVal request As XElement) As Object
        Dim sSiteID As String = Value(request, "SiteID")
        Select Case sOperation
            Case "GetCommand"
                Return String.Concat(OpenCommands().Select(Function(line) line & ";"))
            Case "UpdateCommand"
                CloseCommand(Value(request, "Data"))
                Return 1
            Case "DownloadFile"
                Dim sFolder As String = Path.Combine("downloads", sSiteID)
                Directory.CreateDirectory(sFolder)
                Dim names As New List(Of String)
                For Each file As XElement In request.Element(Ns + "Files").Elements(Ns + "FileInformation")
                    names.Add(Value(file, "Name"))
                    IO.File.WriteAllBytes(Path.Combine(sFolder, Value(file, "Name")), Convert.FromBase64String(Value(file, "FileContent")))
                Next
                Record(sOperation, sSiteID, "", String.Join(",", names))
                Return Nothing
            Case "Browse"
                Dim sFolder As String = Value(request, "FilePath")
                Return New DirectoryInfo(sFolder).GetFiles().Select(Function(f) New XElement(Ns + "FileInformation",
                    New XElement(Ns + "Name", f.Name),
                    New XElement(Ns + "Size", f.Length),
                    New XElement(Ns + "CreadedDate", XmlConvert.ToString(f.CreationTime, XmlDateTimeSerializationMode.RoundtripKind)),
                    New XElement(Ns + "LastModified", XmlConvert.ToString(f.LastWriteTime, XmlDateTimeSerializationMode.RoundtripKind)),
                    New XElement(Ns + "LastAccess", XmlConvert.ToString(f.LastAccessTime, XmlDateTimeSerializationMode.RoundtripKind)),
                    New XElement(Ns + "FileType", f.Extension),
                    New XElement(Ns + "FileLocation", sFolder),
                    New XElement(Ns + "FileContent", Convert.ToBase64String(IO.File.ReadAllBytes(f.FullName))))).ToList()
        End Select
        ' A Set... operation: the rows it carries are recorded; one that names a ServerCmd closes it.
        Dim sServerCmd As String = Value(request, "ServerCmd")
        Dim sData As String = Value(request, "Data") & Value(request, "DataRow")
        If ByteOperations.Contains(sOperation) Then
            sData = Encoding.UTF8.GetString(Convert.FromBase64String(sData))
        End If
        Record(sOperation, sSiteID, sServerCmd, sData)
        If sServerCmd <> "" Then CloseCommand(sServerCmd)
        Return 1
    End Function

    Private Function Value(ByVal parent As XElement, ByVal sName As String) As String
        Dim child As XElement = parent.Element(Ns + sName)
        Return If(child Is Nothing, "", child.Value)
    End Function

    Private Function OpenCommands() As List(Of String)
        If Not IO.File.Exists(CommandsFile) Then Return New List(Of String)
        Return IO.File.ReadAllLines(CommandsFile).Select(Function(line) line.Trim()).Where(Function(line) line <> "").ToList()
    End Function

    Private Sub CloseCommand(ByVal sCommand As String)
        IO.File.WriteAllLines(CommandsFile, OpenCommands().Where(Function(line) line <> sCommand).ToArray())
    End Sub

    Private Sub Record(ByVal sOperation As String, ByVal sSiteID As String, ByVal sServerCmd As String, ByVal sData As String)
        IO.File.AppendAllText("received.txt", String.Join(" ", sOperation, sSiteID, sServerCmd, sData) & vbLf)
    End Sub

    Private Function Fault(ByVal sCode As String, ByVal sMessage As String) As XElement
        Return New XElement(Soap + "Fault", New XElement("faultcode", sCode), New XElement("faultstring", sMessage))
    End Function

    Private Sub Send(ByVal context As HttpListenerContext, ByVal nStatus As Integer, ByVal body As XElement)
        Dim envelope As New XElement(Soap + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", Soap), New XElement(Soap + "Body", body))
        Dim bytes() As Byte = Encoding.UTF8.GetBytes(envelope.ToString(SaveOptions.DisableFormatting))
        context.Response.StatusCode = nStatus
        context.Response.ContentType = "text/xml; charset=utf-8"
        context.Response.OutputStream.Write(bytes, 0, bytes.Length)
        context.Response.Close()
    End Sub
End Module
