Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace TALVITRAWebService
    
    ''' <summary>
    ''' The debugger steps over the members of this class instead of into them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServiceSoap", [Namespace]:="http://JalviNix/TALVITRAWebService/")>  _
    Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One completion delegate per operation. Each stays Nothing until that operation's first
        ''' async call creates it.
        ''' </summary>
        Private SetNodeDataOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Set by the four-argument SetNodeData3Async. The three-argument overload forwards to it,
        ''' so either one fills this field. The blocking SetNodeData3 never reads it.
        ''' </summary>
        Private SetNodeData3OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Used only by SetWTRNodeDataAsync. Once set, it keeps pointing at
        ''' OnSetWTRNodeDataOperationCompleted for the life of this instance.
        ''' </summary>
        Private SetWTRNodeDataOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for SetNodeData1Async, the byte-array variant. It is created once
        ''' and then passed to every InvokeAsync call for that operation.
        ''' </summary>
        Private SetNodeData1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SetServiceStatusAsync tests this for Nothing before each call and creates the delegate
        ''' only on the first one.
        ''' </summary>
        Private SetServiceStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Routes the String result of SetCPUStatusAsync back through
        ''' OnSetCPUStatusOperationCompleted.
        ''' </summary>
        Private SetCPUStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the LogFiles completion callback after the first LogFilesAsync call. No other
        ''' operation shares this field.
        ''' </summary>
        Private LogFilesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for SetAlarmStatusAsync. It is kept so that repeated calls reuse one
        ''' delegate object instead of building a new one each time.
        ''' </summary>
        Private SetAlarmStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Each SetNodeStatus variant has its own field. This one belongs to the unnumbered
        ''' SetNodeStatus.
        ''' </summary>
        Private SetNodeStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Kept apart from the SetNodeStatus field, so a finished SetNodeStatus1 call never reaches
        ''' the SetNodeStatus handlers.
        ''' </summary>
        Private SetNodeStatus1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for the three-argument SetNodeStatus3Async.
        ''' </summary>
        Private SetNodeStatus3OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for SetNodeStatus2Async, the variant whose Data travels as bytes.
        ''' </summary>
        Private SetNodeStatus2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for SetNodeSettingsAsync. Like the others, it is filled on first use.
        ''' </summary>
        Private SetNodeSettingsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for SetNodeSettings1Async. It is separate from the SetNodeSettings field even
        ''' though the two operations take the same parameters.
        ''' </summary>
        Private SetNodeSettings1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for SetNodeSettings3Async, the first settings variant with a ServerCmd element.
        ''' </summary>
        Private SetNodeSettings3OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for SetNodeSettings4Async.
        ''' </summary>
        Private SetNodeSettings4OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for SetNodeSettings5Async.
        ''' </summary>
        Private SetNodeSettings5OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for SetNodeSettings6Async, the last of the numbered settings operations.
        ''' </summary>
        Private SetNodeSettings6OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for SetWSTMDeviceInfoAsync.
        ''' </summary>
        Private SetWSTMDeviceInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for SetWSTMAlarmProfilesAsync. It is kept apart from the device-info field even
        ''' though the argument shapes match.
        ''' </summary>
        Private SetWSTMAlarmProfilesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for SetWSTMCategoryDataInfoAsync.
        ''' </summary>
        Private SetWSTMCategoryDataInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Carries the String result of GetCommandAsync back to OnGetCommandOperationCompleted.
        ''' </summary>
        Private GetCommandOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for GetSMSCommandAsync, which also yields a String.
        ''' </summary>
        Private GetSMSCommandOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for UpdateSMSCommandAsync, whose blocking form returns Integer.
        ''' </summary>
        Private UpdateSMSCommandOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for UpdateCommandAsync.
        ''' </summary>
        Private UpdateCommandOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for SetSiteSettingsAsync.
        ''' </summary>
        Private SetSiteSettingsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for SetSMSRecipientsAsync.
        ''' </summary>
        Private SetSMSRecipientsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for SetSMSRecipients1Async. It is independent of the field above.
        ''' </summary>
        Private SetSMSRecipients1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Used by the ResetDatabaseAsync overloads, which send no arguments.
        ''' </summary>
        Private ResetDatabaseOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Used by the TestDatabaseAsync overloads, which are parameterless like
        ''' ResetDatabaseAsync.
        ''' </summary>
        Private TestDatabaseOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for UploadFileAsync, whose blocking form returns Boolean.
        ''' </summary>
        Private UploadFileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for DownloadFileAsync. Its handler raises plain AsyncCompletedEventArgs,
        ''' because DownloadFile returns nothing.
        ''' </summary>
        Private DownloadFileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for BrowseAsync, whose blocking form returns a FileInformation array.
        ''' </summary>
        Private BrowseOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for RequestSiteDataAsync.
        ''' </summary>
        Private RequestSiteDataOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for RequestSiteDataForSiteIDAsync, the four-argument request.
        ''' </summary>
        Private RequestSiteDataForSiteIDOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for RequestSiteData_NodeStatusAsync.
        ''' </summary>
        Private RequestSiteData_NodeStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for GetActiveSiteIDListAsync.
        ''' </summary>
        Private GetActiveSiteIDListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for IsServerBusyAsync.
        ''' </summary>
        Private IsServerBusyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for DeleteCommandAsync.
        ''' </summary>
        Private DeleteCommandOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for SetDiagnosticDataAsync. Like DownloadFile, this operation has no result, so
        ''' its event carries plain AsyncCompletedEventArgs.
        ''' </summary>
        Private SetDiagnosticDataOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for SetDiagnosticData3Async.
        ''' </summary>
        Private SetDiagnosticData3OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for SetDiagnosticData1Async, the byte-array diagnostic upload.
        ''' </summary>
        Private SetDiagnosticData1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for DeleteDuplicateDataAsync, the last operation in this proxy.
        ''' </summary>
        Private DeleteDuplicateDataOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Starts False. It becomes True once the caller, or the constructor for a non-local
        ''' endpoint, has settled UseDefaultCredentials. While it is False, the Url setter may
        ''' switch default credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Reads the endpoint once, at creation. Default credentials are switched on only when that
        ''' endpoint is local in the sense of IsLocalFileSystemWebService.
        ''' </summary>
        Public Sub New()
            ' The base constructor runs first, so the base Url and credential properties hold
            ' their base-class starting values. When the settings endpoint is then assigned
            ' through the shadowing Url setter, the old value it tests is that starting value.
            ' IsLocalFileSystemWebService returns False for Nothing or String.Empty, so that first
            ' assignment cannot switch credentials off.
            MyBase.New
            ' The endpoint comes from application settings and is assigned through the shadowing
            ' Url setter. The local check below parses it with System.Uri, so a relative or
            ' malformed address in the settings makes this constructor throw.
            Me.Url = My.MySettings.Default.FenmeRel_TALVITRAWebService_Service
            ' The endpoint is read back through the shadowing getter, which returns MyBase.Url.
            ' For a localhost address on port 8080 the test gives True and the first branch runs.
            ' For any other host, or for localhost on the default port 80, the Else branch runs.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowing UseDefaultCredentials property, whose setter
                ' also sets the explicit flag to True. The next line has to stay after this one to
                ' put the flag back to False. If the order were swapped, a later move to a
                ' non-local Url would leave default credentials switched on.
                Me.UseDefaultCredentials = true
                ' False here records that the constructor chose the credentials, not the caller,
                ' so the Url setter may still switch them off.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local starting endpoint counts as an explicit choice. For this instance,
                ' later Url changes never touch the credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Declared Shadows, not Overrides. Code that holds this object through a
        ''' SoapHttpClientProtocol or WebClientProtocol reference sets the base Url directly and
        ''' skips the credential check in this setter.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' No separate copy of the endpoint is kept. Reads always come from the base
                ' property, so a value written through a base-class reference shows up here as
                ' well.
                Return MyBase.Url
            End Get
            Set
                ' MyBase.Url is read before the assignment below replaces it, so this compares the
                ' old endpoint with the new one. Default credentials are switched off only when
                ' all three hold: the old endpoint was local, nobody set UseDefaultCredentials
                ' through this class, and the new endpoint is not local. Moving from local to
                ' remote therefore drops them. Moving from remote to local never turns them on,
                ' because only the constructor does that.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property, not the shadowing UseDefaultCredentials, so
                    ' the explicit flag stays False. Example: the old endpoint is localhost on
                    ' port 8080, the flag is False and the new endpoint is a remote host, so all
                    ' three tests pass and credentials go off. If the caller had set the property
                    ' earlier, the flag is True and nothing changes.
                    MyBase.UseDefaultCredentials = false
                End If
                ' AndAlso short-circuits, so IsLocalFileSystemWebService parses value only when
                ' the first two tests pass. If that parse throws, this assignment never runs and
                ' the old endpoint stays in place.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Also Shadows. Setting the value through a base-class reference leaves
        ''' useDefaultCredentialsSetExplicitly unchanged, so a later Url change may still reset it.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Returns the base value directly. The explicit flag has no effect on what is read
                ' here.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Any assignment through this property, True or False, counts as explicit. After
                ' that, the Url setter no longer overrides the caller's choice.
                MyBase.UseDefaultCredentials = value
                ' The flag is set after the base write, so a throwing base setter would leave it
                ' at its earlier value. Only the constructor sets the flag to False, and it runs
                ' once before any caller code. After this line the Url setter's second test stays
                ' False for the rest of this instance's life.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' These events are raised only by the Async methods; the blocking methods never raise
        ''' them. A handler runs on the context captured when the Async call was made.
        ''' </summary>
        Public Event SetNodeDataCompleted As SetNodeDataCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnSetNodeData3OperationCompleted. The value it carries is the Integer that
        ''' the blocking SetNodeData3 would return.
        ''' </summary>
        Public Event SetNodeData3Completed As SetNodeData3CompletedEventHandler
        
        ''' <summary>
        ''' Raised when a SetWTRNodeDataAsync call finishes, whether it succeeded, failed or was
        ''' cancelled.
        ''' </summary>
        Public Event SetWTRNodeDataCompleted As SetWTRNodeDataCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a SetNodeData1Async call finishes. The result it carries is an Integer.
        ''' </summary>
        Public Event SetNodeData1Completed As SetNodeData1CompletedEventHandler
        
        ''' <summary>
        ''' Raised when a SetServiceStatusAsync call finishes.
        ''' </summary>
        Public Event SetServiceStatusCompleted As SetServiceStatusCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a SetCPUStatusAsync call finishes. The result it carries is a String, not an
        ''' Integer.
        ''' </summary>
        Public Event SetCPUStatusCompleted As SetCPUStatusCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a LogFilesAsync call finishes. The result it carries is a String.
        ''' </summary>
        Public Event LogFilesCompleted As LogFilesCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a SetAlarmStatusAsync call finishes. The result it carries is a String.
        ''' </summary>
        Public Event SetAlarmStatusCompleted As SetAlarmStatusCompletedEventHandler
        
        ''' <summary>
        ''' Raised only for the unnumbered SetNodeStatus. Each numbered variant has its own event.
        ''' </summary>
        Public Event SetNodeStatusCompleted As SetNodeStatusCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a SetNodeStatus1Async call finishes.
        ''' </summary>
        Public Event SetNodeStatus1Completed As SetNodeStatus1CompletedEventHandler
        
        ''' <summary>
        ''' Raised when a SetNodeStatus3Async call finishes.
        ''' </summary>
        Public Event SetNodeStatus3Completed As SetNodeStatus3CompletedEventHandler
        
        ''' <summary>
        ''' Raised when a SetNodeStatus2Async call finishes.
        ''' </summary>
        Public Event SetNodeStatus2Completed As SetNodeStatus2CompletedEventHandler
        
        ''' <summary>
        ''' Raised when a SetNodeSettingsAsync call finishes.
        ''' </summary>
        Public Event SetNodeSettingsCompleted As SetNodeSettingsCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a SetNodeSettings1Async call finishes.
        ''' </summary>
        Public Event SetNodeSettings1Completed As SetNodeSettings1CompletedEventHandler
        
        ''' <summary>
        ''' Raised when a SetNodeSettings3Async call finishes.
        ''' </summary>
        Public Event SetNodeSettings3Completed As SetNodeSettings3CompletedEventHandler
        
        ''' <summary>
        ''' Raised when a SetNodeSettings4Async call finishes.
        ''' </summary>
        Public Event SetNodeSettings4Completed As SetNodeSettings4CompletedEventHandler
        
        ''' <summary>
        ''' Raised when a SetNodeSettings5Async call finishes.
        ''' </summary>
        Public Event SetNodeSettings5Completed As SetNodeSettings5CompletedEventHandler
        
        ''' <summary>
        ''' Raised when a SetNodeSettings6Async call finishes.
        ''' </summary>
        Public Event SetNodeSettings6Completed As SetNodeSettings6CompletedEventHandler
        
        ''' <summary>
        ''' Raised when a SetWSTMDeviceInfoAsync call finishes.
        ''' </summary>
        Public Event SetWSTMDeviceInfoCompleted As SetWSTMDeviceInfoCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a SetWSTMAlarmProfilesAsync call finishes.
        ''' </summary>
        Public Event SetWSTMAlarmProfilesCompleted As SetWSTMAlarmProfilesCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a SetWSTMCategoryDataInfoAsync call finishes.
        ''' </summary>
        Public Event SetWSTMCategoryDataInfoCompleted As SetWSTMCategoryDataInfoCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a GetCommandAsync call finishes. It carries the fetched text as a String.
        ''' </summary>
        Public Event GetCommandCompleted As GetCommandCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a GetSMSCommandAsync call finishes. It carries a String.
        ''' </summary>
        Public Event GetSMSCommandCompleted As GetSMSCommandCompletedEventHandler
        
        ''' <summary>
        ''' Raised when an UpdateSMSCommandAsync call finishes. It carries an Integer.
        ''' </summary>
        Public Event UpdateSMSCommandCompleted As UpdateSMSCommandCompletedEventHandler
        
        ''' <summary>
        ''' Raised when an UpdateCommandAsync call finishes.
        ''' </summary>
        Public Event UpdateCommandCompleted As UpdateCommandCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a SetSiteSettingsAsync call finishes.
        ''' </summary>
        Public Event SetSiteSettingsCompleted As SetSiteSettingsCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a SetSMSRecipientsAsync call finishes.
        ''' </summary>
        Public Event SetSMSRecipientsCompleted As SetSMSRecipientsCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a SetSMSRecipients1Async call finishes.
        ''' </summary>
        Public Event SetSMSRecipients1Completed As SetSMSRecipients1CompletedEventHandler
        
        ''' <summary>
        ''' Raised when a ResetDatabaseAsync call finishes.
        ''' </summary>
        Public Event ResetDatabaseCompleted As ResetDatabaseCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a TestDatabaseAsync call finishes. It carries a String.
        ''' </summary>
        Public Event TestDatabaseCompleted As TestDatabaseCompletedEventHandler
        
        ''' <summary>
        ''' Raised when an UploadFileAsync call finishes. It carries a Boolean.
        ''' </summary>
        Public Event UploadFileCompleted As UploadFileCompletedEventHandler
        
        ''' <summary>
        ''' Its args are built in OnDownloadFileOperationCompleted as plain AsyncCompletedEventArgs,
        ''' so there is no result to read.
        ''' </summary>
        Public Event DownloadFileCompleted As DownloadFileCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a BrowseAsync call finishes. It carries the FileInformation array.
        ''' </summary>
        Public Event BrowseCompleted As BrowseCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a RequestSiteDataAsync call finishes.
        ''' </summary>
        Public Event RequestSiteDataCompleted As RequestSiteDataCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a RequestSiteDataForSiteIDAsync call finishes.
        ''' </summary>
        Public Event RequestSiteDataForSiteIDCompleted As RequestSiteDataForSiteIDCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a RequestSiteData_NodeStatusAsync call finishes.
        ''' </summary>
        Public Event RequestSiteData_NodeStatusCompleted As RequestSiteData_NodeStatusCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a GetActiveSiteIDListAsync call finishes. It carries a String.
        ''' </summary>
        Public Event GetActiveSiteIDListCompleted As GetActiveSiteIDListCompletedEventHandler
        
        ''' <summary>
        ''' Raised when an IsServerBusyAsync call finishes.
        ''' </summary>
        Public Event IsServerBusyCompleted As IsServerBusyCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a DeleteCommandAsync call finishes.
        ''' </summary>
        Public Event DeleteCommandCompleted As DeleteCommandCompletedEventHandler
        
        ''' <summary>
        ''' Like DownloadFileCompleted, it receives plain AsyncCompletedEventArgs with no result.
        ''' </summary>
        Public Event SetDiagnosticDataCompleted As SetDiagnosticDataCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a SetDiagnosticData3Async call finishes. It carries an Integer.
        ''' </summary>
        Public Event SetDiagnosticData3Completed As SetDiagnosticData3CompletedEventHandler
        
        ''' <summary>
        ''' Raised when a SetDiagnosticData1Async call finishes.
        ''' </summary>
        Public Event SetDiagnosticData1Completed As SetDiagnosticData1CompletedEventHandler
        
        ''' <summary>
        ''' Raised when a DeleteDuplicateDataAsync call finishes.
        ''' </summary>
        Public Event DeleteDuplicateDataCompleted As DeleteDuplicateDataCompletedEventHandler
        
        ''' <summary>
        ''' The first string is sent as the SOAPAction header and has to match the action the
        ''' service publishes for this operation. Literal use with the Wrapped style puts all
        ''' parameters inside one element named after the operation. Each parameter becomes a child
        ''' element named after the VB parameter. Renaming SiteID or Data here changes the XML the
        ''' service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/SetNodeData", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetNodeData(ByVal SiteID As Integer, ByVal Data As String) As Integer
            ' Invoke looks up this method by the name given as text and reads its attributes. It
            ' then serializes the array in the order given. The string must equal the VB method
            ' name, and the array must list the arguments in parameter order. A SOAP fault from
            ' the service arrives as a SoapException, and a transport failure as a WebException.
            Dim results() As Object = Me.Invoke("SetNodeData", New Object() {SiteID, Data})
            ' results(0) holds the one return value, already deserialized to the type in this
            ' method's As clause.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so this call cannot be singled out later by CancelAsync.
        ''' </summary>
        Public Overloads Sub SetNodeDataAsync(ByVal SiteID As Integer, ByVal Data As String)
            ' The two arguments pass through unchanged. Only the missing userState is filled in,
            ' as Nothing.
            Me.SetNodeDataAsync(SiteID, Data, Nothing)
        End Sub
        
        ''' <summary>
        ''' A non-Nothing userState identifies this call to CancelAsync and comes back in the event
        ''' args. Reusing a state object whose call is still pending makes InvokeAsync throw.
        ''' </summary>
        Public Overloads Sub SetNodeDataAsync(ByVal SiteID As Integer, ByVal Data As String, ByVal userState As Object)
            ' The callback is created on the first async call and then kept in the field. Every
            ' later async call to this operation reuses the same delegate.
            If (Me.SetNodeDataOperationCompleted Is Nothing) Then
                ' AddressOf binds the delegate to this instance, so completions reach this proxy's
                ' handler and raise this proxy's event.
                Me.SetNodeDataOperationCompleted = AddressOf Me.OnSetNodeDataOperationCompleted
            End If
            ' Returns at once. InvokeAsync captures the synchronization context current at this
            ' call, for example a UI thread. The Completed event is raised on that context, not on
            ' a pool thread.
            Me.InvokeAsync("SetNodeData", New Object() {SiteID, Data}, Me.SetNodeDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for every finished async call, whether it succeeded, failed or was cancelled.
        ''' If no handler is attached to SetNodeDataCompleted, the outcome is dropped silently,
        ''' including any error.
        ''' </summary>
        Private Sub OnSetNodeDataOperationCompleted(ByVal arg As Object)
            ' SetNodeDataCompletedEvent is the hidden delegate field VB declares for the event.
            ' Nothing means no handler is attached.
            If (Not (Me.SetNodeDataCompletedEvent) Is Nothing) Then
                ' A direct CType. If arg were not an InvokeCompletedEventArgs, this would throw
                ' InvalidCastException on the completion context.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed on in the event args rather than thrown here. A
                ' handler has to check them before it uses the result.
                RaiseEvent SetNodeDataCompleted(Me, New SetNodeDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A separate operation with its own action; it is not an overload of SetNodeData. A
        ''' ServerCmd element sits between SiteID and Data.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/SetNodeData3", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetNodeData3(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal Data As String) As Integer
            ' The wire order follows this array: SiteID, ServerCmd, Data.
            Dim results() As Object = Me.Invoke("SetNodeData3", New Object() {SiteID, ServerCmd, Data})
            ' If results(0) is Nothing, CType turns it into 0 for an Integer target. A zero here
            ' therefore does not by itself show which of the two arrived.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Forwards all three values with Nothing added as userState.
        ''' </summary>
        Public Overloads Sub SetNodeData3Async(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal Data As String)
            ' The argument order SiteID, ServerCmd, Data is kept unchanged when forwarding.
            Me.SetNodeData3Async(SiteID, ServerCmd, Data, Nothing)
        End Sub
        
        Public Overloads Sub SetNodeData3Async(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal Data As String, ByVal userState As Object)
            ' This runs on every call, but only the first call finds Nothing here.
            If (Me.SetNodeData3OperationCompleted Is Nothing) Then
                Me.SetNodeData3OperationCompleted = AddressOf Me.OnSetNodeData3OperationCompleted
            End If
            ' The name must match the synchronous SetNodeData3 so that InvokeAsync uses that
            ' method's attributes. The array repeats the wire order SiteID, ServerCmd, Data.
            Me.InvokeAsync("SetNodeData3", New Object() {SiteID, ServerCmd, Data}, Me.SetNodeData3OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The handler behind SetNodeData3OperationCompleted. arg is the object InvokeAsync passes
        ''' back when the call ends.
        ''' </summary>
        Private Sub OnSetNodeData3OperationCompleted(ByVal arg As Object)
            ' The event field is read at completion time. A handler attached after the call
            ' started, but before it finished, still receives the event.
            If (Not (Me.SetNodeData3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed across unchanged and in that
                ' order.
                RaiseEvent SetNodeData3Completed(Me, New SetNodeData3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same three-parameter shape as SetNodeData3, but a distinct action. The service tells the
        ''' two apart only by the operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/SetWTRNodeData", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetWTRNodeData(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal Data As String) As Integer
            ' The string has to stay SetWTRNodeData, in this letter case, for Invoke to find this
            ' method.
            Dim results() As Object = Me.Invoke("SetWTRNodeData", New Object() {SiteID, ServerCmd, Data})
            ' The single Integer reply is read from slot 0 of results.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Same arguments as SetWTRNodeData, plus Nothing for userState.
        ''' </summary>
        Public Overloads Sub SetWTRNodeDataAsync(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal Data As String)
            Me.SetWTRNodeDataAsync(SiteID, ServerCmd, Data, Nothing)
        End Sub
        
        Public Overloads Sub SetWTRNodeDataAsync(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal Data As String, ByVal userState As Object)
            ' The delegate is created lazily, the same way as for the other operations.
            If (Me.SetWTRNodeDataOperationCompleted Is Nothing) Then
                Me.SetWTRNodeDataOperationCompleted = AddressOf Me.OnSetWTRNodeDataOperationCompleted
            End If
            ' The name given here must equal the synchronous method's name exactly. Otherwise
            ' InvokeAsync cannot find the SOAP attributes.
            Me.InvokeAsync("SetWTRNodeData", New Object() {SiteID, ServerCmd, Data}, Me.SetWTRNodeDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the captured context once the SetWTRNodeData request ends.
        ''' </summary>
        Private Sub OnSetWTRNodeDataOperationCompleted(ByVal arg As Object)
            ' With no handler attached, this skips building the args object. RaiseEvent alone
            ' would also do nothing in that case.
            If (Not (Me.SetWTRNodeDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the raw results array on. The event args take care of reading the value
                ' out of it.
                RaiseEvent SetWTRNodeDataCompleted(Me, New SetWTRNodeDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Data is sent as base64 text in the XML body, so the payload grows by about a third. The
        ''' encoded length is the byte count divided by 3, rounded up, times 4. For example, 3,000
        ''' bytes go out as 4,000 characters, and 10 bytes as 16.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/SetNodeData1", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetNodeData1(ByVal SiteID As Integer, ByVal ServerCmd As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Data() As Byte) As Integer
            ' The byte array goes into the request as given. It is encoded as base64 during
            ' serialization, not here.
            Dim results() As Object = Me.Invoke("SetNodeData1", New Object() {SiteID, ServerCmd, Data})
            ' The reply is still a plain Integer. Only the request side uses base64.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' The Async overloads carry no SOAP attributes of their own. InvokeAsync finds the
        ''' synchronous SetNodeData1 by name and uses its attributes, so the base64Binary marking
        ''' there also applies here.
        ''' </summary>
        Public Overloads Sub SetNodeData1Async(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal Data() As Byte)
            ' The byte array is forwarded by reference, not copied. Changing its contents before
            ' the request is serialized would change what is sent.
            Me.SetNodeData1Async(SiteID, ServerCmd, Data, Nothing)
        End Sub
        
        Public Overloads Sub SetNodeData1Async(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal Data() As Byte, ByVal userState As Object)
            If (Me.SetNodeData1OperationCompleted Is Nothing) Then
                ' Binds to OnSetNodeData1OperationCompleted once. Later calls reuse the same
                ' delegate.
                Me.SetNodeData1OperationCompleted = AddressOf Me.OnSetNodeData1OperationCompleted
            End If
            ' Data goes into the array as the raw bytes. Encoding happens during serialization,
            ' using the attribute on SetNodeData1.
            Me.InvokeAsync("SetNodeData1", New Object() {SiteID, ServerCmd, Data}, Me.SetNodeData1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called once for each finished SetNodeData1Async request.
        ''' </summary>
        Private Sub OnSetNodeData1OperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the result is discarded, and so is any error.
            If (Not (Me.SetNodeData1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args keep Error apart from Results, so a failed upload does not throw here.
                RaiseEvent SetNodeData1Completed(Me, New SetNodeData1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only SiteID and Data and returns Integer, so there is no ServerCmd element in the
        ''' request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/SetServiceStatus", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetServiceStatus(ByVal SiteID As Integer, ByVal Data As String) As Integer
            ' Two elements, SiteID then Data. There is no ServerCmd slot in this array.
            Dim results() As Object = Me.Invoke("SetServiceStatus", New Object() {SiteID, Data})
            ' Integer reply, taken from the first slot.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SetServiceStatusAsync(ByVal SiteID As Integer, ByVal Data As String)
            Me.SetServiceStatusAsync(SiteID, Data, Nothing)
        End Sub
        
        Public Overloads Sub SetServiceStatusAsync(ByVal SiteID As Integer, ByVal Data As String, ByVal userState As Object)
            ' The lazy set-up follows the same pattern as every other Async method in this class.
            If (Me.SetServiceStatusOperationCompleted Is Nothing) Then
                Me.SetServiceStatusOperationCompleted = AddressOf Me.OnSetServiceStatusOperationCompleted
            End If
            ' The name string must match the SetServiceStatus method above.
            Me.InvokeAsync("SetServiceStatus", New Object() {SiteID, Data}, Me.SetServiceStatusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for SetServiceStatusAsync.
        ''' </summary>
        Private Sub OnSetServiceStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetServiceStatusCompletedEvent) Is Nothing) Then
                ' The cast is needed because arg is typed Object in the SendOrPostCallback
                ' signature.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Integer result travels inside Results until a handler reads it.
                RaiseEvent SetServiceStatusCompleted(Me, New SetServiceStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns String, unlike most status calls here, which return Integer. The caller has to
        ''' interpret the text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/SetCPUStatus", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetCPUStatus(ByVal SiteID As Integer, ByVal Data As String) As String
            ' The String result is cast as received, with no parsing in this class.
            Dim results() As Object = Me.Invoke("SetCPUStatus", New Object() {SiteID, Data})
            ' For a String target, CType leaves Nothing as Nothing. A missing text value therefore
            ' reaches the caller as Nothing, not as an empty string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SetCPUStatusAsync(ByVal SiteID As Integer, ByVal Data As String)
            Me.SetCPUStatusAsync(SiteID, Data, Nothing)
        End Sub
        
        Public Overloads Sub SetCPUStatusAsync(ByVal SiteID As Integer, ByVal Data As String, ByVal userState As Object)
            ' The delegate is built here on the first call.
            If (Me.SetCPUStatusOperationCompleted Is Nothing) Then
                Me.SetCPUStatusOperationCompleted = AddressOf Me.OnSetCPUStatusOperationCompleted
            End If
            ' InvokeAsync reads the attributes of SetCPUStatus, including its namespaces, through
            ' this name.
            Me.InvokeAsync("SetCPUStatus", New Object() {SiteID, Data}, Me.SetCPUStatusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for SetCPUStatusAsync.
        ''' </summary>
        Private Sub OnSetCPUStatusOperationCompleted(ByVal arg As Object)
            ' With no handler attached, nothing further happens for this call.
            If (Not (Me.SetCPUStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the String reply, or Nothing if Error is set.
                RaiseEvent SetCPUStatusCompleted(Me, New SetCPUStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns String. Its element names match SetCPUStatus, but it is a separate action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/LogFiles", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LogFiles(ByVal SiteID As Integer, ByVal Data As String) As String
            ' Invoked with the same two-slot array shape as SetCPUStatus, but the LogFiles name
            ' selects a different action.
            Dim results() As Object = Me.Invoke("LogFiles", New Object() {SiteID, Data})
            ' A Nothing reply passes through as Nothing, because the target type is String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub LogFilesAsync(ByVal SiteID As Integer, ByVal Data As String)
            Me.LogFilesAsync(SiteID, Data, Nothing)
        End Sub
        
        Public Overloads Sub LogFilesAsync(ByVal SiteID As Integer, ByVal Data As String, ByVal userState As Object)
            ' The delegate is created only once for LogFiles.
            If (Me.LogFilesOperationCompleted Is Nothing) Then
                Me.LogFilesOperationCompleted = AddressOf Me.OnLogFilesOperationCompleted
            End If
            ' The name must stay LogFiles, spelled exactly as the synchronous method is.
            Me.InvokeAsync("LogFiles", New Object() {SiteID, Data}, Me.LogFilesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for LogFilesAsync.
        ''' </summary>
        Private Sub OnLogFilesOperationCompleted(ByVal arg As Object)
            If (Not (Me.LogFilesCompletedEvent) Is Nothing) Then
                ' Unwraps the framework args before the typed event args are built.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded, so a handler can tell a failed log request
                ' apart.
                RaiseEvent LogFilesCompleted(Me, New LogFilesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Also returns String. Callers that switch between status operations have to allow for
        ''' both Integer and String results.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/SetAlarmStatus", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetAlarmStatus(ByVal SiteID As Integer, ByVal Data As String) As String
            ' Two arguments, SiteID then Data, in parameter order.
            Dim results() As Object = Me.Invoke("SetAlarmStatus", New Object() {SiteID, Data})
            ' For a String target, CType leaves Nothing as Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SetAlarmStatusAsync(ByVal SiteID As Integer, ByVal Data As String)
            Me.SetAlarmStatusAsync(SiteID, Data, Nothing)
        End Sub
        
        Public Overloads Sub SetAlarmStatusAsync(ByVal SiteID As Integer, ByVal Data As String, ByVal userState As Object)
            ' The delegate is built on the first call only.
            If (Me.SetAlarmStatusOperationCompleted Is Nothing) Then
                Me.SetAlarmStatusOperationCompleted = AddressOf Me.OnSetAlarmStatusOperationCompleted
            End If
            ' InvokeAsync uses the attributes of SetAlarmStatus, found through this name.
            Me.InvokeAsync("SetAlarmStatus", New Object() {SiteID, Data}, Me.SetAlarmStatusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for SetAlarmStatusAsync.
        ''' </summary>
        Private Sub OnSetAlarmStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetAlarmStatusCompletedEvent) Is Nothing) Then
                ' Unwraps the framework args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String result stays inside Results.
                RaiseEvent SetAlarmStatusCompleted(Me, New SetAlarmStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SetNodeStatus, SetNodeStatus1, SetNodeStatus2 and SetNodeStatus3 are four distinct
        ''' service operations, each chosen by its action string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/SetNodeStatus", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetNodeStatus(ByVal SiteID As Integer, ByVal Data As String) As Integer
            ' The unnumbered operation. Its array has two slots, SiteID then Data.
            Dim results() As Object = Me.Invoke("SetNodeStatus", New Object() {SiteID, Data})
            ' Integer reply from slot 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SetNodeStatusAsync(ByVal SiteID As Integer, ByVal Data As String)
            Me.SetNodeStatusAsync(SiteID, Data, Nothing)
        End Sub
        
        Public Overloads Sub SetNodeStatusAsync(ByVal SiteID As Integer, ByVal Data As String, ByVal userState As Object)
            ' The delegate is created lazily.
            If (Me.SetNodeStatusOperationCompleted Is Nothing) Then
                Me.SetNodeStatusOperationCompleted = AddressOf Me.OnSetNodeStatusOperationCompleted
            End If
            ' The name SetNodeStatus selects the unnumbered action, not any of the numbered ones.
            Me.InvokeAsync("SetNodeStatus", New Object() {SiteID, Data}, Me.SetNodeStatusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for SetNodeStatusAsync.
        ''' </summary>
        Private Sub OnSetNodeStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetNodeStatusCompletedEvent) Is Nothing) Then
                ' Unwraps the framework args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises only SetNodeStatusCompleted. Handlers on the numbered events are not
                ' called.
                RaiseEvent SetNodeStatusCompleted(Me, New SetNodeStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameters as SetNodeStatus. Only the action and the operation element name differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/SetNodeStatus1", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetNodeStatus1(ByVal SiteID As Integer, ByVal Data As String) As Integer
            ' Same array shape as SetNodeStatus. The name SetNodeStatus1 routes it to a different
            ' action.
            Dim results() As Object = Me.Invoke("SetNodeStatus1", New Object() {SiteID, Data})
            ' Integer reply from slot 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SetNodeStatus1Async(ByVal SiteID As Integer, ByVal Data As String)
            Me.SetNodeStatus1Async(SiteID, Data, Nothing)
        End Sub
        
        Public Overloads Sub SetNodeStatus1Async(ByVal SiteID As Integer, ByVal Data As String, ByVal userState As Object)
            ' The delegate is created lazily.
            If (Me.SetNodeStatus1OperationCompleted Is Nothing) Then
                Me.SetNodeStatus1OperationCompleted = AddressOf Me.OnSetNodeStatus1OperationCompleted
            End If
            ' The name string has to carry the trailing 1. Without it, the call would go to
            ' SetNodeStatus.
            Me.InvokeAsync("SetNodeStatus1", New Object() {SiteID, Data}, Me.SetNodeStatus1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for SetNodeStatus1Async.
        ''' </summary>
        Private Sub OnSetNodeStatus1OperationCompleted(ByVal arg As Object)
            If (Not (Me.SetNodeStatus1CompletedEvent) Is Nothing) Then
                ' Unwraps the framework args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises SetNodeStatus1Completed only.
                RaiseEvent SetNodeStatus1Completed(Me, New SetNodeStatus1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Adds ServerCmd as the second element, like the other operations numbered 3.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/SetNodeStatus3", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetNodeStatus3(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal Data As String) As Integer
            ' Three slots: SiteID, ServerCmd, Data.
            Dim results() As Object = Me.Invoke("SetNodeStatus3", New Object() {SiteID, ServerCmd, Data})
            ' Integer reply from slot 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SetNodeStatus3Async(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal Data As String)
            Me.SetNodeStatus3Async(SiteID, ServerCmd, Data, Nothing)
        End Sub
        
        Public Overloads Sub SetNodeStatus3Async(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal Data As String, ByVal userState As Object)
            ' The delegate is created lazily.
            If (Me.SetNodeStatus3OperationCompleted Is Nothing) Then
                Me.SetNodeStatus3OperationCompleted = AddressOf Me.OnSetNodeStatus3OperationCompleted
            End If
            ' The name string selects the SetNodeStatus3 action and its three-parameter
            ' attributes.
            Me.InvokeAsync("SetNodeStatus3", New Object() {SiteID, ServerCmd, Data}, Me.SetNodeStatus3OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for SetNodeStatus3Async.
        ''' </summary>
        Private Sub OnSetNodeStatus3OperationCompleted(ByVal arg As Object)
            If (Not (Me.SetNodeStatus3CompletedEvent) Is Nothing) Then
                ' Unwraps the framework args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises SetNodeStatus3Completed with the Integer result inside Results.
                RaiseEvent SetNodeStatus3Completed(Me, New SetNodeStatus3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Carries Data as base64Binary, so the same size growth as in SetNodeData1 applies.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/SetNodeStatus2", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetNodeStatus2(ByVal SiteID As Integer, ByVal ServerCmd As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Data() As Byte) As Integer
            ' The byte array is the third array element; its position has to match the Data
            ' parameter.
            Dim results() As Object = Me.Invoke("SetNodeStatus2", New Object() {SiteID, ServerCmd, Data})
            ' Integer reply from slot 0. Only the request side is base64.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState. The byte array is passed by reference.
        ''' </summary>
        Public Overloads Sub SetNodeStatus2Async(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal Data() As Byte)
            Me.SetNodeStatus2Async(SiteID, ServerCmd, Data, Nothing)
        End Sub
        
        Public Overloads Sub SetNodeStatus2Async(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal Data() As Byte, ByVal userState As Object)
            ' The delegate is created lazily.
            If (Me.SetNodeStatus2OperationCompleted Is Nothing) Then
                Me.SetNodeStatus2OperationCompleted = AddressOf Me.OnSetNodeStatus2OperationCompleted
            End If
            ' Data is still raw bytes here. It is encoded by the serializer according to the
            ' attribute on SetNodeStatus2.
            Me.InvokeAsync("SetNodeStatus2", New Object() {SiteID, ServerCmd, Data}, Me.SetNodeStatus2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for SetNodeStatus2Async.
        ''' </summary>
        Private Sub OnSetNodeStatus2OperationCompleted(ByVal arg As Object)
            If (Not (Me.SetNodeStatus2CompletedEvent) Is Nothing) Then
                ' Unwraps the framework args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises SetNodeStatus2Completed.
                RaiseEvent SetNodeStatus2Completed(Me, New SetNodeStatus2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SetNodeSettings through SetNodeSettings6 are separate operations. There is no
        ''' SetNodeSettings2 in this proxy, so no such call can be made through it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/SetNodeSettings", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetNodeSettings(ByVal SiteID As Integer, ByVal Data As String) As Integer
            ' Two slots, SiteID then Data.
            Dim results() As Object = Me.Invoke("SetNodeSettings", New Object() {SiteID, Data})
            ' Integer reply from slot 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SetNodeSettingsAsync(ByVal SiteID As Integer, ByVal Data As String)
            Me.SetNodeSettingsAsync(SiteID, Data, Nothing)
        End Sub
        
        Public Overloads Sub SetNodeSettingsAsync(ByVal SiteID As Integer, ByVal Data As String, ByVal userState As Object)
            ' The delegate is created lazily.
            If (Me.SetNodeSettingsOperationCompleted Is Nothing) Then
                Me.SetNodeSettingsOperationCompleted = AddressOf Me.OnSetNodeSettingsOperationCompleted
            End If
            ' The name SetNodeSettings selects the unnumbered settings action.
            Me.InvokeAsync("SetNodeSettings", New Object() {SiteID, Data}, Me.SetNodeSettingsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for SetNodeSettingsAsync.
        ''' </summary>
        Private Sub OnSetNodeSettingsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetNodeSettingsCompletedEvent) Is Nothing) Then
                ' Unwraps the framework args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises SetNodeSettingsCompleted only.
                RaiseEvent SetNodeSettingsCompleted(Me, New SetNodeSettingsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same two parameters as SetNodeSettings. Only the action and the wrapper element differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/SetNodeSettings1", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetNodeSettings1(ByVal SiteID As Integer, ByVal Data As String) As Integer
            ' Same shape as SetNodeSettings, under the name SetNodeSettings1.
            Dim results() As Object = Me.Invoke("SetNodeSettings1", New Object() {SiteID, Data})
            ' Integer reply from slot 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SetNodeSettings1Async(ByVal SiteID As Integer, ByVal Data As String)
            Me.SetNodeSettings1Async(SiteID, Data, Nothing)
        End Sub
        
        Public Overloads Sub SetNodeSettings1Async(ByVal SiteID As Integer, ByVal Data As String, ByVal userState As Object)
            ' The delegate is created lazily.
            If (Me.SetNodeSettings1OperationCompleted Is Nothing) Then
                Me.SetNodeSettings1OperationCompleted = AddressOf Me.OnSetNodeSettings1OperationCompleted
            End If
            ' The trailing 1 in the name is what separates this action from SetNodeSettings.
            Me.InvokeAsync("SetNodeSettings1", New Object() {SiteID, Data}, Me.SetNodeSettings1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for SetNodeSettings1Async.
        ''' </summary>
        Private Sub OnSetNodeSettings1OperationCompleted(ByVal arg As Object)
            If (Not (Me.SetNodeSettings1CompletedEvent) Is Nothing) Then
                ' Unwraps the framework args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises SetNodeSettings1Completed.
                RaiseEvent SetNodeSettings1Completed(Me, New SetNodeSettings1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The operations numbered 3 to 6 all take SiteID, ServerCmd and Data in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/SetNodeSettings3", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetNodeSettings3(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal Data As String) As Integer
            ' Three slots in the order SiteID, ServerCmd, Data.
            Dim results() As Object = Me.Invoke("SetNodeSettings3", New Object() {SiteID, ServerCmd, Data})
            ' Integer reply from slot 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SetNodeSettings3Async(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal Data As String)
            Me.SetNodeSettings3Async(SiteID, ServerCmd, Data, Nothing)
        End Sub
        
        Public Overloads Sub SetNodeSettings3Async(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal Data As String, ByVal userState As Object)
            ' The delegate is created lazily.
            If (Me.SetNodeSettings3OperationCompleted Is Nothing) Then
                Me.SetNodeSettings3OperationCompleted = AddressOf Me.OnSetNodeSettings3OperationCompleted
            End If
            ' The name must match SetNodeSettings3 for InvokeAsync to use its attributes.
            Me.InvokeAsync("SetNodeSettings3", New Object() {SiteID, ServerCmd, Data}, Me.SetNodeSettings3OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for SetNodeSettings3Async.
        ''' </summary>
        Private Sub OnSetNodeSettings3OperationCompleted(ByVal arg As Object)
            If (Not (Me.SetNodeSettings3CompletedEvent) Is Nothing) Then
                ' Unwraps the framework args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises SetNodeSettings3Completed.
                RaiseEvent SetNodeSettings3Completed(Me, New SetNodeSettings3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action ends in SetNodeSettings4, and the wrapper element takes the same name.
        ''' Request and response both use the service namespace given here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/SetNodeSettings4", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetNodeSettings4(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal Data As String) As Integer
            ' Three slots in the order SiteID, ServerCmd, Data.
            Dim results() As Object = Me.Invoke("SetNodeSettings4", New Object() {SiteID, ServerCmd, Data})
            ' Integer reply from slot 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SetNodeSettings4Async(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal Data As String)
            Me.SetNodeSettings4Async(SiteID, ServerCmd, Data, Nothing)
        End Sub
        
        Public Overloads Sub SetNodeSettings4Async(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal Data As String, ByVal userState As Object)
            ' The delegate is created lazily.
            If (Me.SetNodeSettings4OperationCompleted Is Nothing) Then
                Me.SetNodeSettings4OperationCompleted = AddressOf Me.OnSetNodeSettings4OperationCompleted
            End If
            ' The name string selects SetNodeSettings4 and its attributes.
            Me.InvokeAsync("SetNodeSettings4", New Object() {SiteID, ServerCmd, Data}, Me.SetNodeSettings4OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for SetNodeSettings4Async.
        ''' </summary>
        Private Sub OnSetNodeSettings4OperationCompleted(ByVal arg As Object)
            If (Not (Me.SetNodeSettings4CompletedEvent) Is Nothing) Then
                ' Unwraps the framework args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises SetNodeSettings4Completed.
                RaiseEvent SetNodeSettings4Completed(Me, New SetNodeSettings4CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A distinct action ending in SetNodeSettings5. Its wrapper element and namespaces follow
        ''' the same pattern as the other settings calls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/SetNodeSettings5", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetNodeSettings5(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal Data As String) As Integer
            ' Three slots in the order SiteID, ServerCmd, Data.
            Dim results() As Object = Me.Invoke("SetNodeSettings5", New Object() {SiteID, ServerCmd, Data})
            ' Integer reply from slot 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SetNodeSettings5Async(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal Data As String)
            Me.SetNodeSettings5Async(SiteID, ServerCmd, Data, Nothing)
        End Sub
        
        Public Overloads Sub SetNodeSettings5Async(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal Data As String, ByVal userState As Object)
            ' The delegate is created lazily.
            If (Me.SetNodeSettings5OperationCompleted Is Nothing) Then
                Me.SetNodeSettings5OperationCompleted = AddressOf Me.OnSetNodeSettings5OperationCompleted
            End If
            ' The name string selects SetNodeSettings5 and its attributes.
            Me.InvokeAsync("SetNodeSettings5", New Object() {SiteID, ServerCmd, Data}, Me.SetNodeSettings5OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for SetNodeSettings5Async.
        ''' </summary>
        Private Sub OnSetNodeSettings5OperationCompleted(ByVal arg As Object)
            If (Not (Me.SetNodeSettings5CompletedEvent) Is Nothing) Then
                ' Unwraps the framework args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises SetNodeSettings5Completed.
                RaiseEvent SetNodeSettings5Completed(Me, New SetNodeSettings5CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action ends in SetNodeSettings6. It is the highest-numbered settings operation in
        ''' this proxy.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/SetNodeSettings6", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetNodeSettings6(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal Data As String) As Integer
            ' Three slots in the order SiteID, ServerCmd, Data.
            Dim results() As Object = Me.Invoke("SetNodeSettings6", New Object() {SiteID, ServerCmd, Data})
            ' Integer reply from slot 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SetNodeSettings6Async(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal Data As String)
            Me.SetNodeSettings6Async(SiteID, ServerCmd, Data, Nothing)
        End Sub
        
        Public Overloads Sub SetNodeSettings6Async(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal Data As String, ByVal userState As Object)
            ' The delegate is created lazily.
            If (Me.SetNodeSettings6OperationCompleted Is Nothing) Then
                Me.SetNodeSettings6OperationCompleted = AddressOf Me.OnSetNodeSettings6OperationCompleted
            End If
            ' The name string selects SetNodeSettings6 and its attributes.
            Me.InvokeAsync("SetNodeSettings6", New Object() {SiteID, ServerCmd, Data}, Me.SetNodeSettings6OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for SetNodeSettings6Async.
        ''' </summary>
        Private Sub OnSetNodeSettings6OperationCompleted(ByVal arg As Object)
            If (Not (Me.SetNodeSettings6CompletedEvent) Is Nothing) Then
                ' Unwraps the framework args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises SetNodeSettings6Completed.
                RaiseEvent SetNodeSettings6Completed(Me, New SetNodeSettings6CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same three-parameter shape as the numbered settings calls, under its own action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/SetWSTMDeviceInfo", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetWSTMDeviceInfo(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal Data As String) As Integer
            ' Three slots in the order SiteID, ServerCmd, Data.
            Dim results() As Object = Me.Invoke("SetWSTMDeviceInfo", New Object() {SiteID, ServerCmd, Data})
            ' Integer reply from slot 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SetWSTMDeviceInfoAsync(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal Data As String)
            Me.SetWSTMDeviceInfoAsync(SiteID, ServerCmd, Data, Nothing)
        End Sub
        
        Public Overloads Sub SetWSTMDeviceInfoAsync(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal Data As String, ByVal userState As Object)
            ' The delegate is created lazily.
            If (Me.SetWSTMDeviceInfoOperationCompleted Is Nothing) Then
                Me.SetWSTMDeviceInfoOperationCompleted = AddressOf Me.OnSetWSTMDeviceInfoOperationCompleted
            End If
            ' The name string selects the SetWSTMDeviceInfo action.
            Me.InvokeAsync("SetWSTMDeviceInfo", New Object() {SiteID, ServerCmd, Data}, Me.SetWSTMDeviceInfoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for SetWSTMDeviceInfoAsync.
        ''' </summary>
        Private Sub OnSetWSTMDeviceInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetWSTMDeviceInfoCompletedEvent) Is Nothing) Then
                ' Unwraps the framework args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises SetWSTMDeviceInfoCompleted.
                RaiseEvent SetWSTMDeviceInfoCompleted(Me, New SetWSTMDeviceInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shares the SetWSTMDeviceInfo shape. Only the operation name distinguishes it on the
        ''' wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/SetWSTMAlarmProfiles", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetWSTMAlarmProfiles(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal Data As String) As Integer
            ' Same three-slot array as SetWSTMDeviceInfo. Only the name differs.
            Dim results() As Object = Me.Invoke("SetWSTMAlarmProfiles", New Object() {SiteID, ServerCmd, Data})
            ' Integer reply from slot 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SetWSTMAlarmProfilesAsync(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal Data As String)
            Me.SetWSTMAlarmProfilesAsync(SiteID, ServerCmd, Data, Nothing)
        End Sub
        
        Public Overloads Sub SetWSTMAlarmProfilesAsync(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal Data As String, ByVal userState As Object)
            ' The delegate is created lazily.
            If (Me.SetWSTMAlarmProfilesOperationCompleted Is Nothing) Then
                Me.SetWSTMAlarmProfilesOperationCompleted = AddressOf Me.OnSetWSTMAlarmProfilesOperationCompleted
            End If
            ' The name string selects the SetWSTMAlarmProfiles action.
            Me.InvokeAsync("SetWSTMAlarmProfiles", New Object() {SiteID, ServerCmd, Data}, Me.SetWSTMAlarmProfilesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for SetWSTMAlarmProfilesAsync.
        ''' </summary>
        Private Sub OnSetWSTMAlarmProfilesOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetWSTMAlarmProfilesCompletedEvent) Is Nothing) Then
                ' Unwraps the framework args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises SetWSTMAlarmProfilesCompleted.
                RaiseEvent SetWSTMAlarmProfilesCompleted(Me, New SetWSTMAlarmProfilesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shares the SetWSTMDeviceInfo shape as well.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/SetWSTMCategoryDataInfo", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetWSTMCategoryDataInfo(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal Data As String) As Integer
            ' Same three-slot array again, under the SetWSTMCategoryDataInfo name.
            Dim results() As Object = Me.Invoke("SetWSTMCategoryDataInfo", New Object() {SiteID, ServerCmd, Data})
            ' Integer reply from slot 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SetWSTMCategoryDataInfoAsync(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal Data As String)
            Me.SetWSTMCategoryDataInfoAsync(SiteID, ServerCmd, Data, Nothing)
        End Sub
        
        Public Overloads Sub SetWSTMCategoryDataInfoAsync(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal Data As String, ByVal userState As Object)
            ' The delegate is created lazily.
            If (Me.SetWSTMCategoryDataInfoOperationCompleted Is Nothing) Then
                Me.SetWSTMCategoryDataInfoOperationCompleted = AddressOf Me.OnSetWSTMCategoryDataInfoOperationCompleted
            End If
            ' The name string selects the SetWSTMCategoryDataInfo action.
            Me.InvokeAsync("SetWSTMCategoryDataInfo", New Object() {SiteID, ServerCmd, Data}, Me.SetWSTMCategoryDataInfoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for SetWSTMCategoryDataInfoAsync.
        ''' </summary>
        Private Sub OnSetWSTMCategoryDataInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetWSTMCategoryDataInfoCompletedEvent) Is Nothing) Then
                ' Unwraps the framework args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises SetWSTMCategoryDataInfoCompleted.
                RaiseEvent SetWSTMCategoryDataInfoCompleted(Me, New SetWSTMCategoryDataInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns String. The text of a fetched command is handed to the caller unparsed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/GetCommand", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCommand(ByVal SiteID As Integer, ByVal Data As String) As String
            ' Data is sent even for a fetch, because the service's signature includes it.
            Dim results() As Object = Me.Invoke("GetCommand", New Object() {SiteID, Data})
            ' If the reply carries no text, this returns Nothing, because CType leaves Nothing
            ' unchanged for String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetCommandAsync(ByVal SiteID As Integer, ByVal Data As String)
            Me.GetCommandAsync(SiteID, Data, Nothing)
        End Sub
        
        Public Overloads Sub GetCommandAsync(ByVal SiteID As Integer, ByVal Data As String, ByVal userState As Object)
            ' The delegate is created lazily.
            If (Me.GetCommandOperationCompleted Is Nothing) Then
                Me.GetCommandOperationCompleted = AddressOf Me.OnGetCommandOperationCompleted
            End If
            ' Data is sent here too, in the second slot.
            Me.InvokeAsync("GetCommand", New Object() {SiteID, Data}, Me.GetCommandOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for GetCommandAsync.
        ''' </summary>
        Private Sub OnGetCommandOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCommandCompletedEvent) Is Nothing) Then
                ' Unwraps the framework args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The fetched command text stays inside Results until a handler reads it.
                RaiseEvent GetCommandCompleted(Me, New GetCommandCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as GetCommand, under its own action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/GetSMSCommand", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSMSCommand(ByVal SiteID As Integer, ByVal Data As String) As String
            ' Two slots, SiteID then Data, the same as GetCommand.
            Dim results() As Object = Me.Invoke("GetSMSCommand", New Object() {SiteID, Data})
            ' A Nothing reply passes through as Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetSMSCommandAsync(ByVal SiteID As Integer, ByVal Data As String)
            Me.GetSMSCommandAsync(SiteID, Data, Nothing)
        End Sub
        
        Public Overloads Sub GetSMSCommandAsync(ByVal SiteID As Integer, ByVal Data As String, ByVal userState As Object)
            ' The delegate is created lazily.
            If (Me.GetSMSCommandOperationCompleted Is Nothing) Then
                Me.GetSMSCommandOperationCompleted = AddressOf Me.OnGetSMSCommandOperationCompleted
            End If
            ' The name string selects the GetSMSCommand action.
            Me.InvokeAsync("GetSMSCommand", New Object() {SiteID, Data}, Me.GetSMSCommandOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for GetSMSCommandAsync.
        ''' </summary>
        Private Sub OnGetSMSCommandOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSMSCommandCompletedEvent) Is Nothing) Then
                ' Unwraps the framework args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetSMSCommandCompleted with the String inside Results.
                RaiseEvent GetSMSCommandCompleted(Me, New GetSMSCommandCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns Integer, while its counterpart GetSMSCommand returns String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/UpdateSMSCommand", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateSMSCommand(ByVal SiteID As Integer, ByVal Data As String) As Integer
            ' Two slots, SiteID then Data.
            Dim results() As Object = Me.Invoke("UpdateSMSCommand", New Object() {SiteID, Data})
            ' Integer reply. CType turns Nothing into 0 here.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub UpdateSMSCommandAsync(ByVal SiteID As Integer, ByVal Data As String)
            Me.UpdateSMSCommandAsync(SiteID, Data, Nothing)
        End Sub
        
        Public Overloads Sub UpdateSMSCommandAsync(ByVal SiteID As Integer, ByVal Data As String, ByVal userState As Object)
            ' The delegate is created lazily.
            If (Me.UpdateSMSCommandOperationCompleted Is Nothing) Then
                Me.UpdateSMSCommandOperationCompleted = AddressOf Me.OnUpdateSMSCommandOperationCompleted
            End If
            ' The name string selects the UpdateSMSCommand action.
            Me.InvokeAsync("UpdateSMSCommand", New Object() {SiteID, Data}, Me.UpdateSMSCommandOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for UpdateSMSCommandAsync.
        ''' </summary>
        Private Sub OnUpdateSMSCommandOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateSMSCommandCompletedEvent) Is Nothing) Then
                ' Unwraps the framework args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises UpdateSMSCommandCompleted.
                RaiseEvent UpdateSMSCommandCompleted(Me, New UpdateSMSCommandCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same two parameters as GetCommand, but the result is Integer rather than String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/UpdateCommand", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateCommand(ByVal SiteID As Integer, ByVal Data As String) As Integer
            ' Two slots, SiteID then Data.
            Dim results() As Object = Me.Invoke("UpdateCommand", New Object() {SiteID, Data})
            ' Integer reply from slot 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub UpdateCommandAsync(ByVal SiteID As Integer, ByVal Data As String)
            Me.UpdateCommandAsync(SiteID, Data, Nothing)
        End Sub
        
        Public Overloads Sub UpdateCommandAsync(ByVal SiteID As Integer, ByVal Data As String, ByVal userState As Object)
            ' The delegate is created lazily.
            If (Me.UpdateCommandOperationCompleted Is Nothing) Then
                Me.UpdateCommandOperationCompleted = AddressOf Me.OnUpdateCommandOperationCompleted
            End If
            ' The name string selects the UpdateCommand action.
            Me.InvokeAsync("UpdateCommand", New Object() {SiteID, Data}, Me.UpdateCommandOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for UpdateCommandAsync.
        ''' </summary>
        Private Sub OnUpdateCommandOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateCommandCompletedEvent) Is Nothing) Then
                ' Unwraps the framework args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises UpdateCommandCompleted.
                RaiseEvent UpdateCommandCompleted(Me, New UpdateCommandCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Site-level call. It carries SiteID and Data only.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/SetSiteSettings", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetSiteSettings(ByVal SiteID As Integer, ByVal Data As String) As Integer
            ' Two slots, SiteID then Data.
            Dim results() As Object = Me.Invoke("SetSiteSettings", New Object() {SiteID, Data})
            ' Integer reply from slot 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SetSiteSettingsAsync(ByVal SiteID As Integer, ByVal Data As String)
            Me.SetSiteSettingsAsync(SiteID, Data, Nothing)
        End Sub
        
        Public Overloads Sub SetSiteSettingsAsync(ByVal SiteID As Integer, ByVal Data As String, ByVal userState As Object)
            ' The delegate is created lazily.
            If (Me.SetSiteSettingsOperationCompleted Is Nothing) Then
                Me.SetSiteSettingsOperationCompleted = AddressOf Me.OnSetSiteSettingsOperationCompleted
            End If
            ' The name string selects the SetSiteSettings action.
            Me.InvokeAsync("SetSiteSettings", New Object() {SiteID, Data}, Me.SetSiteSettingsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for SetSiteSettingsAsync.
        ''' </summary>
        Private Sub OnSetSiteSettingsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetSiteSettingsCompletedEvent) Is Nothing) Then
                ' Unwraps the framework args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises SetSiteSettingsCompleted.
                RaiseEvent SetSiteSettingsCompleted(Me, New SetSiteSettingsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SetSMSRecipients and SetSMSRecipients1 are separate actions with identical parameters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/SetSMSRecipients", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetSMSRecipients(ByVal SiteID As Integer, ByVal Data As String) As Integer
            ' Two slots, SiteID then Data.
            Dim results() As Object = Me.Invoke("SetSMSRecipients", New Object() {SiteID, Data})
            ' Integer reply from slot 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SetSMSRecipientsAsync(ByVal SiteID As Integer, ByVal Data As String)
            Me.SetSMSRecipientsAsync(SiteID, Data, Nothing)
        End Sub
        
        Public Overloads Sub SetSMSRecipientsAsync(ByVal SiteID As Integer, ByVal Data As String, ByVal userState As Object)
            ' The delegate is created lazily.
            If (Me.SetSMSRecipientsOperationCompleted Is Nothing) Then
                Me.SetSMSRecipientsOperationCompleted = AddressOf Me.OnSetSMSRecipientsOperationCompleted
            End If
            ' The name without a trailing digit selects SetSMSRecipients, not SetSMSRecipients1.
            Me.InvokeAsync("SetSMSRecipients", New Object() {SiteID, Data}, Me.SetSMSRecipientsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for SetSMSRecipientsAsync.
        ''' </summary>
        Private Sub OnSetSMSRecipientsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetSMSRecipientsCompletedEvent) Is Nothing) Then
                ' Unwraps the framework args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises SetSMSRecipientsCompleted only.
                RaiseEvent SetSMSRecipientsCompleted(Me, New SetSMSRecipientsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action ends in SetSMSRecipients1. The parameters and namespaces are the same as for
        ''' SetSMSRecipients.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/SetSMSRecipients1", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetSMSRecipients1(ByVal SiteID As Integer, ByVal Data As String) As Integer
            ' Same two slots as SetSMSRecipients.
            Dim results() As Object = Me.Invoke("SetSMSRecipients1", New Object() {SiteID, Data})
            ' Integer reply from slot 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SetSMSRecipients1Async(ByVal SiteID As Integer, ByVal Data As String)
            Me.SetSMSRecipients1Async(SiteID, Data, Nothing)
        End Sub
        
        Public Overloads Sub SetSMSRecipients1Async(ByVal SiteID As Integer, ByVal Data As String, ByVal userState As Object)
            ' The delegate is created lazily.
            If (Me.SetSMSRecipients1OperationCompleted Is Nothing) Then
                Me.SetSMSRecipients1OperationCompleted = AddressOf Me.OnSetSMSRecipients1OperationCompleted
            End If
            ' The trailing 1 in the name routes this call to the second recipients action.
            Me.InvokeAsync("SetSMSRecipients1", New Object() {SiteID, Data}, Me.SetSMSRecipients1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for SetSMSRecipients1Async.
        ''' </summary>
        Private Sub OnSetSMSRecipients1OperationCompleted(ByVal arg As Object)
            If (Not (Me.SetSMSRecipients1CompletedEvent) Is Nothing) Then
                ' Unwraps the framework args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises SetSMSRecipients1Completed.
                RaiseEvent SetSMSRecipients1Completed(Me, New SetSMSRecipients1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments at all, so nothing in the request limits it to one site.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/ResetDatabase", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ResetDatabase() As Integer
            ' New Object(-1) {} declares an array with upper bound -1, which means zero elements.
            ' That matches a method with no parameters.
            Dim results() As Object = Me.Invoke("ResetDatabase", New Object(-1) {})
            ' Slot 0 exists even though no arguments went out, because the reply still carries one
            ' Integer.
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub ResetDatabaseAsync()
            ' With no operation arguments, the only value to forward is Nothing for userState.
            Me.ResetDatabaseAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Accepts only a userState, since the operation has no parameters.
        ''' </summary>
        Public Overloads Sub ResetDatabaseAsync(ByVal userState As Object)
            ' The delegate is created lazily.
            If (Me.ResetDatabaseOperationCompleted Is Nothing) Then
                Me.ResetDatabaseOperationCompleted = AddressOf Me.OnResetDatabaseOperationCompleted
            End If
            ' The same empty argument array is used for the async call.
            Me.InvokeAsync("ResetDatabase", New Object(-1) {}, Me.ResetDatabaseOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for ResetDatabaseAsync.
        ''' </summary>
        Private Sub OnResetDatabaseOperationCompleted(ByVal arg As Object)
            If (Not (Me.ResetDatabaseCompletedEvent) Is Nothing) Then
                ' Unwraps the framework args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises ResetDatabaseCompleted with the Integer inside Results.
                RaiseEvent ResetDatabaseCompleted(Me, New ResetDatabaseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless; the service's answer comes back as text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/TestDatabase", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TestDatabase() As String
            ' Empty argument array, because TestDatabase has no parameters.
            Dim results() As Object = Me.Invoke("TestDatabase", New Object(-1) {})
            ' The text reply is returned as is. Nothing stays Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState. There are no other arguments.
        ''' </summary>
        Public Overloads Sub TestDatabaseAsync()
            Me.TestDatabaseAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Accepts only a userState.
        ''' </summary>
        Public Overloads Sub TestDatabaseAsync(ByVal userState As Object)
            ' The delegate is created lazily.
            If (Me.TestDatabaseOperationCompleted Is Nothing) Then
                Me.TestDatabaseOperationCompleted = AddressOf Me.OnTestDatabaseOperationCompleted
            End If
            ' The name string selects TestDatabase. The array is empty, as in the blocking call.
            Me.InvokeAsync("TestDatabase", New Object(-1) {}, Me.TestDatabaseOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for TestDatabaseAsync.
        ''' </summary>
        Private Sub OnTestDatabaseOperationCompleted(ByVal arg As Object)
            If (Not (Me.TestDatabaseCompletedEvent) Is Nothing) Then
                ' Unwraps the framework args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises TestDatabaseCompleted with the String inside Results.
                RaiseEvent TestDatabaseCompleted(Me, New TestDatabaseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' FilePath comes first and Data second, unlike the SiteID-first calls. The result is a
        ''' Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/UploadFile", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadFile(ByVal FilePath As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Data() As Byte) As Boolean
            ' Argument order is FilePath, then Data, matching the parameter list.
            Dim results() As Object = Me.Invoke("UploadFile", New Object() {FilePath, Data})
            ' For a Boolean target, CType turns Nothing into False.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub UploadFileAsync(ByVal FilePath As String, ByVal Data() As Byte)
            ' Forwards FilePath and the byte array, plus Nothing for userState. The array is not
            ' copied.
            Me.UploadFileAsync(FilePath, Data, Nothing)
        End Sub
        
        ''' <summary>
        ''' Data is sent as base64 here too, because InvokeAsync uses the attributes of UploadFile.
        ''' </summary>
        Public Overloads Sub UploadFileAsync(ByVal FilePath As String, ByVal Data() As Byte, ByVal userState As Object)
            ' The delegate is created lazily.
            If (Me.UploadFileOperationCompleted Is Nothing) Then
                Me.UploadFileOperationCompleted = AddressOf Me.OnUploadFileOperationCompleted
            End If
            ' The array order FilePath, Data must match the parameter order of UploadFile.
            Me.InvokeAsync("UploadFile", New Object() {FilePath, Data}, Me.UploadFileOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for UploadFileAsync.
        ''' </summary>
        Private Sub OnUploadFileOperationCompleted(ByVal arg As Object)
            If (Not (Me.UploadFileCompletedEvent) Is Nothing) Then
                ' Unwraps the framework args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises UploadFileCompleted with the Boolean inside Results.
                RaiseEvent UploadFileCompleted(Me, New UploadFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A Sub, so the service sends back no value. SiteID is a String here, while it is an
        ''' Integer elsewhere.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/DownloadFile", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub DownloadFile(ByVal Files() As FileInformation, ByVal SiteID As String)
            ' The result array from Invoke is ignored, because there is no return value to read.
            Me.Invoke("DownloadFile", New Object() {Files, SiteID})
        End Sub
        
        ''' <summary>
        ''' Forwards the Files array and the String SiteID, plus Nothing for userState.
        ''' </summary>
        Public Overloads Sub DownloadFileAsync(ByVal Files() As FileInformation, ByVal SiteID As String)
            Me.DownloadFileAsync(Files, SiteID, Nothing)
        End Sub
        
        ''' <summary>
        ''' The Files array comes first and SiteID second, the same as in DownloadFile.
        ''' </summary>
        Public Overloads Sub DownloadFileAsync(ByVal Files() As FileInformation, ByVal SiteID As String, ByVal userState As Object)
            ' The delegate is created lazily.
            If (Me.DownloadFileOperationCompleted Is Nothing) Then
                Me.DownloadFileOperationCompleted = AddressOf Me.OnDownloadFileOperationCompleted
            End If
            ' The name string selects DownloadFile and its attributes. The Files array is
            ' serialized from its current contents.
            Me.InvokeAsync("DownloadFile", New Object() {Files, SiteID}, Me.DownloadFileOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for DownloadFileAsync.
        ''' </summary>
        Private Sub OnDownloadFileOperationCompleted(ByVal arg As Object)
            If (Not (Me.DownloadFileCompletedEvent) Is Nothing) Then
                ' The cast is still needed, because Error, Cancelled and UserState come from it
                ' even though Results is not used.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Plain AsyncCompletedEventArgs, since there is no result. Handlers see only
                ' Error, Cancelled and UserState.
                RaiseEvent DownloadFileCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns an array of FileInformation, cast from the single result element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/Browse", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Browse(ByVal FilePath As String, ByVal FileExtension As FileExtensions) As FileInformation()
            ' Two slots in parameter order: FilePath, then FileExtension.
            Dim results() As Object = Me.Invoke("Browse", New Object() {FilePath, FileExtension})
            ' The whole array is results(0). Its elements are not copied or checked here.
            Return CType(results(0),FileInformation())
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub BrowseAsync(ByVal FilePath As String, ByVal FileExtension As FileExtensions)
            Me.BrowseAsync(FilePath, FileExtension, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same two arguments as Browse, plus the userState.
        ''' </summary>
        Public Overloads Sub BrowseAsync(ByVal FilePath As String, ByVal FileExtension As FileExtensions, ByVal userState As Object)
            ' The delegate is created lazily.
            If (Me.BrowseOperationCompleted Is Nothing) Then
                Me.BrowseOperationCompleted = AddressOf Me.OnBrowseOperationCompleted
            End If
            ' The name string selects the Browse action.
            Me.InvokeAsync("Browse", New Object() {FilePath, FileExtension}, Me.BrowseOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for BrowseAsync.
        ''' </summary>
        Private Sub OnBrowseOperationCompleted(ByVal arg As Object)
            If (Not (Me.BrowseCompletedEvent) Is Nothing) Then
                ' Unwraps the framework args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The FileInformation array stays inside Results until a handler reads it.
                RaiseEvent BrowseCompleted(Me, New BrowseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The dates are plain strings and are not parsed on this side. They go on the wire exactly
        ''' as given, in whatever format the service expects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/RequestSiteData", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RequestSiteData(ByVal StartDateTime As String, ByVal EndDateTime As String) As Integer
            ' StartDateTime comes before EndDateTime in both the array and the XML.
            Dim results() As Object = Me.Invoke("RequestSiteData", New Object() {StartDateTime, EndDateTime})
            ' Integer reply from slot 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Forwards both date strings unchanged, with Nothing as userState.
        ''' </summary>
        Public Overloads Sub RequestSiteDataAsync(ByVal StartDateTime As String, ByVal EndDateTime As String)
            Me.RequestSiteDataAsync(StartDateTime, EndDateTime, Nothing)
        End Sub
        
        ''' <summary>
        ''' The dates pass through as strings, in the same order as the blocking call.
        ''' </summary>
        Public Overloads Sub RequestSiteDataAsync(ByVal StartDateTime As String, ByVal EndDateTime As String, ByVal userState As Object)
            ' The delegate is created lazily.
            If (Me.RequestSiteDataOperationCompleted Is Nothing) Then
                Me.RequestSiteDataOperationCompleted = AddressOf Me.OnRequestSiteDataOperationCompleted
            End If
            ' The name string selects the RequestSiteData action.
            Me.InvokeAsync("RequestSiteData", New Object() {StartDateTime, EndDateTime}, Me.RequestSiteDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for RequestSiteDataAsync.
        ''' </summary>
        Private Sub OnRequestSiteDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.RequestSiteDataCompletedEvent) Is Nothing) Then
                ' Unwraps the framework args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises RequestSiteDataCompleted.
                RaiseEvent RequestSiteDataCompleted(Me, New RequestSiteDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Four wrapped elements in this order: StartDateTime, EndDateTime, SiteID, DataType.
        ''' Swapping array positions would send values under the wrong elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/RequestSiteDataForSiteID", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RequestSiteDataForSiteID(ByVal StartDateTime As String, ByVal EndDateTime As String, ByVal SiteID As Integer, ByVal DataType As String) As Integer
            ' SiteID is the only Integer among the four slots and sits third.
            Dim results() As Object = Me.Invoke("RequestSiteDataForSiteID", New Object() {StartDateTime, EndDateTime, SiteID, DataType})
            ' Integer reply from slot 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Forwards all four values, with Nothing as userState.
        ''' </summary>
        Public Overloads Sub RequestSiteDataForSiteIDAsync(ByVal StartDateTime As String, ByVal EndDateTime As String, ByVal SiteID As Integer, ByVal DataType As String)
            Me.RequestSiteDataForSiteIDAsync(StartDateTime, EndDateTime, SiteID, DataType, Nothing)
        End Sub
        
        ''' <summary>
        ''' Takes the four operation arguments in wire order, then userState.
        ''' </summary>
        Public Overloads Sub RequestSiteDataForSiteIDAsync(ByVal StartDateTime As String, ByVal EndDateTime As String, ByVal SiteID As Integer, ByVal DataType As String, ByVal userState As Object)
            ' The delegate is created lazily.
            If (Me.RequestSiteDataForSiteIDOperationCompleted Is Nothing) Then
                Me.RequestSiteDataForSiteIDOperationCompleted = AddressOf Me.OnRequestSiteDataForSiteIDOperationCompleted
            End If
            ' The array order must match the four parameters of RequestSiteDataForSiteID.
            Me.InvokeAsync("RequestSiteDataForSiteID", New Object() {StartDateTime, EndDateTime, SiteID, DataType}, Me.RequestSiteDataForSiteIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for RequestSiteDataForSiteIDAsync.
        ''' </summary>
        Private Sub OnRequestSiteDataForSiteIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.RequestSiteDataForSiteIDCompletedEvent) Is Nothing) Then
                ' Unwraps the framework args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises RequestSiteDataForSiteIDCompleted.
                RaiseEvent RequestSiteDataForSiteIDCompleted(Me, New RequestSiteDataForSiteIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same two date strings as RequestSiteData, under its own action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/RequestSiteData_NodeStatus", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RequestSiteData_NodeStatus(ByVal StartDateTime As String, ByVal EndDateTime As String) As Integer
            ' The underscore in the name string is part of the method name and has to stay for the
            ' lookup to match.
            Dim results() As Object = Me.Invoke("RequestSiteData_NodeStatus", New Object() {StartDateTime, EndDateTime})
            ' Integer reply from slot 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Forwards both date strings, with Nothing as userState.
        ''' </summary>
        Public Overloads Sub RequestSiteData_NodeStatusAsync(ByVal StartDateTime As String, ByVal EndDateTime As String)
            Me.RequestSiteData_NodeStatusAsync(StartDateTime, EndDateTime, Nothing)
        End Sub
        
        Public Overloads Sub RequestSiteData_NodeStatusAsync(ByVal StartDateTime As String, ByVal EndDateTime As String, ByVal userState As Object)
            ' The delegate is created lazily.
            If (Me.RequestSiteData_NodeStatusOperationCompleted Is Nothing) Then
                Me.RequestSiteData_NodeStatusOperationCompleted = AddressOf Me.OnRequestSiteData_NodeStatusOperationCompleted
            End If
            ' The same underscored name is used for the async lookup.
            Me.InvokeAsync("RequestSiteData_NodeStatus", New Object() {StartDateTime, EndDateTime}, Me.RequestSiteData_NodeStatusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for RequestSiteData_NodeStatusAsync.
        ''' </summary>
        Private Sub OnRequestSiteData_NodeStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.RequestSiteData_NodeStatusCompletedEvent) Is Nothing) Then
                ' Unwraps the framework args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises RequestSiteData_NodeStatusCompleted.
                RaiseEvent RequestSiteData_NodeStatusCompleted(Me, New RequestSiteData_NodeStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a single String. Splitting it into IDs is left to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/GetActiveSiteIDList", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetActiveSiteIDList() As String
            ' Parameterless, so the argument array is empty.
            Dim results() As Object = Me.Invoke("GetActiveSiteIDList", New Object(-1) {})
            ' The list arrives as one String value. Nothing passes through as Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState. There are no operation arguments.
        ''' </summary>
        Public Overloads Sub GetActiveSiteIDListAsync()
            Me.GetActiveSiteIDListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Accepts only a userState.
        ''' </summary>
        Public Overloads Sub GetActiveSiteIDListAsync(ByVal userState As Object)
            ' The delegate is created lazily.
            If (Me.GetActiveSiteIDListOperationCompleted Is Nothing) Then
                Me.GetActiveSiteIDListOperationCompleted = AddressOf Me.OnGetActiveSiteIDListOperationCompleted
            End If
            ' Sends the empty argument array under the GetActiveSiteIDList name.
            Me.InvokeAsync("GetActiveSiteIDList", New Object(-1) {}, Me.GetActiveSiteIDListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for GetActiveSiteIDListAsync.
        ''' </summary>
        Private Sub OnGetActiveSiteIDListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetActiveSiteIDListCompletedEvent) Is Nothing) Then
                ' Unwraps the framework args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetActiveSiteIDListCompleted with the String inside Results.
                RaiseEvent GetActiveSiteIDListCompleted(Me, New GetActiveSiteIDListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless. The busy state comes back as an Integer whose meaning is set by the
        ''' service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/IsServerBusy", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsServerBusy() As Integer
            ' Empty argument array, because the operation takes no parameters.
            Dim results() As Object = Me.Invoke("IsServerBusy", New Object(-1) {})
            ' Integer reply. A Nothing value would become 0 through CType.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState.
        ''' </summary>
        Public Overloads Sub IsServerBusyAsync()
            Me.IsServerBusyAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Accepts only a userState.
        ''' </summary>
        Public Overloads Sub IsServerBusyAsync(ByVal userState As Object)
            ' The delegate is created lazily.
            If (Me.IsServerBusyOperationCompleted Is Nothing) Then
                Me.IsServerBusyOperationCompleted = AddressOf Me.OnIsServerBusyOperationCompleted
            End If
            ' Sends the empty argument array under the IsServerBusy name.
            Me.InvokeAsync("IsServerBusy", New Object(-1) {}, Me.IsServerBusyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for IsServerBusyAsync.
        ''' </summary>
        Private Sub OnIsServerBusyOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsServerBusyCompletedEvent) Is Nothing) Then
                ' Unwraps the framework args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises IsServerBusyCompleted.
                RaiseEvent IsServerBusyCompleted(Me, New IsServerBusyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments, so the request names no site or command.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/DeleteCommand", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteCommand() As Integer
            ' Empty argument array, as for the other parameterless calls.
            Dim results() As Object = Me.Invoke("DeleteCommand", New Object(-1) {})
            ' Integer reply from slot 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState.
        ''' </summary>
        Public Overloads Sub DeleteCommandAsync()
            Me.DeleteCommandAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Accepts only a userState.
        ''' </summary>
        Public Overloads Sub DeleteCommandAsync(ByVal userState As Object)
            ' The delegate is created lazily.
            If (Me.DeleteCommandOperationCompleted Is Nothing) Then
                Me.DeleteCommandOperationCompleted = AddressOf Me.OnDeleteCommandOperationCompleted
            End If
            ' Sends the empty argument array under the DeleteCommand name.
            Me.InvokeAsync("DeleteCommand", New Object(-1) {}, Me.DeleteCommandOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for DeleteCommandAsync.
        ''' </summary>
        Private Sub OnDeleteCommandOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteCommandCompletedEvent) Is Nothing) Then
                ' Unwraps the framework args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises DeleteCommandCompleted.
                RaiseEvent DeleteCommandCompleted(Me, New DeleteCommandCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A Sub with no return value. The second element is named DataRow, not Data, because it
        ''' follows the VB parameter name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/SetDiagnosticData", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SetDiagnosticData(ByVal SiteID As Integer, ByVal DataRow As String)
            ' The return array is discarded, as for DownloadFile.
            Me.Invoke("SetDiagnosticData", New Object() {SiteID, DataRow})
        End Sub
        
        ''' <summary>
        ''' Forwards SiteID and DataRow, with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SetDiagnosticDataAsync(ByVal SiteID As Integer, ByVal DataRow As String)
            Me.SetDiagnosticDataAsync(SiteID, DataRow, Nothing)
        End Sub
        
        ''' <summary>
        ''' The parameter is still named DataRow, but on this async path the element names come from
        ''' the synchronous SetDiagnosticData.
        ''' </summary>
        Public Overloads Sub SetDiagnosticDataAsync(ByVal SiteID As Integer, ByVal DataRow As String, ByVal userState As Object)
            ' The delegate is created lazily.
            If (Me.SetDiagnosticDataOperationCompleted Is Nothing) Then
                Me.SetDiagnosticDataOperationCompleted = AddressOf Me.OnSetDiagnosticDataOperationCompleted
            End If
            ' The name string selects SetDiagnosticData and its attributes.
            Me.InvokeAsync("SetDiagnosticData", New Object() {SiteID, DataRow}, Me.SetDiagnosticDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for SetDiagnosticDataAsync.
        ''' </summary>
        Private Sub OnSetDiagnosticDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetDiagnosticDataCompletedEvent) Is Nothing) Then
                ' The cast is still needed to read Error, Cancelled and UserState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No result to carry, so handlers get only Error, Cancelled and UserState.
                RaiseEvent SetDiagnosticDataCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns Integer, unlike SetDiagnosticData. Its third element is also named DataRow.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/SetDiagnosticData3", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetDiagnosticData3(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal DataRow As String) As Integer
            ' Three slots: SiteID, ServerCmd, then DataRow.
            Dim results() As Object = Me.Invoke("SetDiagnosticData3", New Object() {SiteID, ServerCmd, DataRow})
            ' Integer reply from slot 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Forwards all three values, with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SetDiagnosticData3Async(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal DataRow As String)
            Me.SetDiagnosticData3Async(SiteID, ServerCmd, DataRow, Nothing)
        End Sub
        
        ''' <summary>
        ''' Takes the three operation arguments, then userState.
        ''' </summary>
        Public Overloads Sub SetDiagnosticData3Async(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal DataRow As String, ByVal userState As Object)
            ' The delegate is created lazily.
            If (Me.SetDiagnosticData3OperationCompleted Is Nothing) Then
                Me.SetDiagnosticData3OperationCompleted = AddressOf Me.OnSetDiagnosticData3OperationCompleted
            End If
            ' The name string selects the SetDiagnosticData3 action.
            Me.InvokeAsync("SetDiagnosticData3", New Object() {SiteID, ServerCmd, DataRow}, Me.SetDiagnosticData3OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for SetDiagnosticData3Async.
        ''' </summary>
        Private Sub OnSetDiagnosticData3OperationCompleted(ByVal arg As Object)
            If (Not (Me.SetDiagnosticData3CompletedEvent) Is Nothing) Then
                ' Unwraps the framework args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises SetDiagnosticData3Completed.
                RaiseEvent SetDiagnosticData3Completed(Me, New SetDiagnosticData3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The byte form of the diagnostic upload; Data is base64-encoded in the body.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/SetDiagnosticData1", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetDiagnosticData1(ByVal SiteID As Integer, ByVal ServerCmd As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Data() As Byte) As Integer
            ' The bytes are placed in the third slot. Encoding happens during serialization.
            Dim results() As Object = Me.Invoke("SetDiagnosticData1", New Object() {SiteID, ServerCmd, Data})
            ' Integer reply from slot 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Forwards the byte array by reference, with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SetDiagnosticData1Async(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal Data() As Byte)
            Me.SetDiagnosticData1Async(SiteID, ServerCmd, Data, Nothing)
        End Sub
        
        ''' <summary>
        ''' Base64 also applies on this path, because InvokeAsync uses the attributes of
        ''' SetDiagnosticData1.
        ''' </summary>
        Public Overloads Sub SetDiagnosticData1Async(ByVal SiteID As Integer, ByVal ServerCmd As String, ByVal Data() As Byte, ByVal userState As Object)
            ' The delegate is created lazily.
            If (Me.SetDiagnosticData1OperationCompleted Is Nothing) Then
                Me.SetDiagnosticData1OperationCompleted = AddressOf Me.OnSetDiagnosticData1OperationCompleted
            End If
            ' The name string selects the SetDiagnosticData1 action.
            Me.InvokeAsync("SetDiagnosticData1", New Object() {SiteID, ServerCmd, Data}, Me.SetDiagnosticData1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for SetDiagnosticData1Async.
        ''' </summary>
        Private Sub OnSetDiagnosticData1OperationCompleted(ByVal arg As Object)
            If (Not (Me.SetDiagnosticData1CompletedEvent) Is Nothing) Then
                ' Unwraps the framework args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises SetDiagnosticData1Completed.
                RaiseEvent SetDiagnosticData1Completed(Me, New SetDiagnosticData1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends maxIndex and TableName as given, with no checks in this class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://JalviNix/TALVITRAWebService/DeleteDuplicateData", RequestNamespace:="http://JalviNix/TALVITRAWebService/", ResponseNamespace:="http://JalviNix/TALVITRAWebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteDuplicateData(ByVal SiteID As Integer, ByVal maxIndex As Integer, ByVal TableName As String) As Integer
            ' The array order SiteID, maxIndex, TableName has to match the parameter order.
            Dim results() As Object = Me.Invoke("DeleteDuplicateData", New Object() {SiteID, maxIndex, TableName})
            ' Integer reply from slot 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Forwards the three values unchanged, with Nothing as userState.
        ''' </summary>
        Public Overloads Sub DeleteDuplicateDataAsync(ByVal SiteID As Integer, ByVal maxIndex As Integer, ByVal TableName As String)
            Me.DeleteDuplicateDataAsync(SiteID, maxIndex, TableName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Takes the same three arguments as DeleteDuplicateData, then userState.
        ''' </summary>
        Public Overloads Sub DeleteDuplicateDataAsync(ByVal SiteID As Integer, ByVal maxIndex As Integer, ByVal TableName As String, ByVal userState As Object)
            ' The delegate is created lazily.
            If (Me.DeleteDuplicateDataOperationCompleted Is Nothing) Then
                Me.DeleteDuplicateDataOperationCompleted = AddressOf Me.OnDeleteDuplicateDataOperationCompleted
            End If
            ' The array order SiteID, maxIndex, TableName follows the parameter list.
            Me.InvokeAsync("DeleteDuplicateData", New Object() {SiteID, maxIndex, TableName}, Me.DeleteDuplicateDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion path for DeleteDuplicateDataAsync.
        ''' </summary>
        Private Sub OnDeleteDuplicateDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteDuplicateDataCompletedEvent) Is Nothing) Then
                ' Unwraps the framework args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises DeleteDuplicateDataCompleted.
                RaiseEvent DeleteDuplicateDataCompleted(Me, New DeleteDuplicateDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base member and only forwards to it. It cancels the pending call whose
        ''' userState is this same object. Calls started with Nothing as userState cannot be chosen
        ''' here.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' The base method finds the pending call by its state object and completes it as
            ' cancelled, so the matching Completed event reports Cancelled. The state object can
            ' then be used for a new call.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' A private helper shared by the constructor and the Url setter. It reads nothing but its
        ''' argument and changes no state.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and String.Empty return False before any parsing. Example: setting Url to
            ' Nothing from a local endpoint counts as a move to a non-local endpoint, so the
            ' setter switches credentials off.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Only absolute addresses parse. A relative path makes this throw UriFormatException,
            ' which reaches whoever set Url or created the proxy.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Uri.Port is 80 for http and 443 for https when the address gives no port. A
            ' localhost endpoint on a default port is therefore never treated as local.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' Port 1024 is the lowest port that counts as local. For example, localhost on
                ' 1024 returns True and localhost on 1023 does not.
                Return true
            End If
            ' Every other host ends here, including a numeric loopback address or the machine's
            ' own name, because only the host name localhost is compared.
            Return false
        End Function
    End Class
    
End Namespace
