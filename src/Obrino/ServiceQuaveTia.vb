' Wraps a SOAP web service as a client object. Each remote operation can be called in two ways.
' The blocking way goes through Invoke and returns the first item of the result array. The
' asynchronous way goes through InvokeAsync, whose completion later runs a cached
' SendOrPostCallback that turns the library's InvokeCompletedEventArgs into a typed Completed
' event. The constructor reads the endpoint address from application settings. The shadowed Url
' and UseDefaultCredentials properties turn default credentials on only for a localhost endpoint
' on port 1024 or above, and off again when the address later moves away, unless the caller has
' set them. The private flag useDefaultCredentialsSetExplicitly is the only state those two
' setters share.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Obrino
    
    ''' <summary>
    ''' Client for the ServiceQuaveTiaSoap binding. Each operation has a blocking method, two Async
    ''' overloads and a private completion handler that raises a public Completed event. The SOAP
    ''' action strings, operation names and parameter names travel on the wire and are matched by
    ''' the server, so renaming any of them breaks that call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServiceQuaveTiaSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class ServiceQuaveTia
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for GetPackageByName. It stays Nothing until the first
        ''' GetPackageByNameAsync call creates it, and every later async call reuses that one
        ''' delegate instead of building a new one. Each OperationCompleted field below follows the
        ''' same lazy pattern for its own operation.
        ''' </summary>
        Private GetPackageByNameOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for CheckConnection, which takes no parameters. One delegate serves all
        ''' concurrent async calls of the operation, because each completion brings its own
        ''' InvokeCompletedEventArgs as the callback argument.
        ''' </summary>
        Private CheckConnectionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPackagesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetQuaveTiaDownloadLinkOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetQuaveTiaPUEDownloadLinkOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckVersionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckPUEVersionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EVTXVersionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckQuicksleepVersionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoginOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckVersionFuzeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for RetrieveStatistices. The field name follows the operation name exactly as
        ''' spelled, since the Async method and handler pair with it by that name.
        ''' </summary>
        Private RetrieveStatisticesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for InsertStatistics, the only operation here whose blocking method returns an
        ''' Integer.
        ''' </summary>
        Private InsertStatisticsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InsertUserStatisticsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMinMaxSaveValueOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCharacteristicsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckQuaveTiaVersionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RegisterMachineAtWebserverOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RegisterOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckOrganisationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FindDeviceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRightsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for ReportFuZeUse. This field and the next three serve operations that return
        ''' nothing, and their handlers raise events carrying no result array.
        ''' </summary>
        Private ReportFuZeUseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReportOlympicLogUseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReportQuaveTiaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReportFuzeBuildOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsFuzeRegisteredOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FuzeVersionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RegisterFuzeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SubscribeToNewsletterOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for UploadFile, the only operation whose request carries binary data.
        ''' </summary>
        Private UploadFileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller has assigned UseDefaultCredentials, or when the constructor found a
        ''' non-local endpoint. While it is False, the Url setter may switch default credentials off
        ''' by itself. Only the constructor and the UseDefaultCredentials setter write this flag.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Points the client at the endpoint stored in application settings and chooses the
        ''' credential mode from where that endpoint lives. Constructing the object sends nothing to
        ''' the server.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' This assignment runs the shadowed Url setter below. That setter changes credentials
            ' only when the previous address in MyBase.Url was already a local one.
            Me.Url = Global.OlympicLog.My.MySettings.Default.OlympicLog_Obrino_ServiceQuaveTia
            ' Example: a settings URL whose host is localhost and whose port is 8080 makes this
            ' True. Default credentials are then turned on and the flag stays False, so a later
            ' move to a remote host can turn them off again.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Left False on purpose: the credentials were chosen automatically here, not by a
                ' caller, so the Url setter is still allowed to undo them.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other endpoint the flag is set True. The Url setter will then never
                ' touch credentials on its own, and UseDefaultCredentials keeps whatever value the
                ' base class holds.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows, not Overrides. The credential switch in the setter runs only when Url is set
        ''' through a reference typed as this class. Setting Url through a reference typed as
        ''' SoapHttpClientProtocol goes straight to the base property and skips it.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three parts must hold. Example: moving from a localhost address on port 8080
                ' to a remote host, with no earlier explicit credential choice, turns default
                ' credentials off. Moving between two localhost addresses, or after
                ' UseDefaultCredentials was set, leaves them unchanged.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly instead of Me.UseDefaultCredentials, so the flag is
                    ' not marked explicit and the change still counts as automatic.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new address is stored only after the check, because the check has to inspect
                ' the old address still held in MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any assignment made through this class is remembered
        ''' as the caller's own choice. Reading simply returns the base value.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' The flag is set on every write, even one that keeps the same value. From then on
                ' the Url setter no longer adjusts credentials, whatever addresses follow.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised by OnGetPackageByNameOperationCompleted when an async GetPackageByName call
        ''' finishes, fails or is cancelled. The blocking GetPackageByName method never raises it,
        ''' and the same holds for every Completed event in this class.
        ''' </summary>
        Public Event GetPackageByNameCompleted As GetPackageByNameCompletedEventHandler
        
        Public Event CheckConnectionCompleted As CheckConnectionCompletedEventHandler
        
        Public Event GetPackagesCompleted As GetPackagesCompletedEventHandler
        
        Public Event GetQuaveTiaDownloadLinkCompleted As GetQuaveTiaDownloadLinkCompletedEventHandler
        
        Public Event GetQuaveTiaPUEDownloadLinkCompleted As GetQuaveTiaPUEDownloadLinkCompletedEventHandler
        
        Public Event CheckVersionCompleted As CheckVersionCompletedEventHandler
        
        Public Event CheckPUEVersionCompleted As CheckPUEVersionCompletedEventHandler
        
        Public Event EVTXVersionCompleted As EVTXVersionCompletedEventHandler
        
        Public Event CheckQuicksleepVersionCompleted As CheckQuicksleepVersionCompletedEventHandler
        
        Public Event LoginCompleted As LoginCompletedEventHandler
        
        Public Event CheckVersionFuzeCompleted As CheckVersionFuzeCompletedEventHandler
        
        Public Event RetrieveStatisticesCompleted As RetrieveStatisticesCompletedEventHandler
        
        Public Event InsertStatisticsCompleted As InsertStatisticsCompletedEventHandler
        
        Public Event InsertUserStatisticsCompleted As InsertUserStatisticsCompletedEventHandler
        
        Public Event GetMinMaxSaveValueCompleted As GetMinMaxSaveValueCompletedEventHandler
        
        Public Event GetCharacteristicsCompleted As GetCharacteristicsCompletedEventHandler
        
        Public Event CheckQuaveTiaVersionCompleted As CheckQuaveTiaVersionCompletedEventHandler
        
        Public Event RegisterMachineAtWebserverCompleted As RegisterMachineAtWebserverCompletedEventHandler
        
        Public Event RegisterCompleted As RegisterCompletedEventHandler
        
        Public Event CheckOrganisationCompleted As CheckOrganisationCompletedEventHandler
        
        Public Event FindDeviceCompleted As FindDeviceCompletedEventHandler
        
        Public Event GetRightsCompleted As GetRightsCompletedEventHandler
        
        ''' <summary>
        ''' Raised for the result-less ReportFuZeUse operation. Its handler passes a plain
        ''' AsyncCompletedEventArgs, so subscribers get only Error, Cancelled and UserState.
        ''' </summary>
        Public Event ReportFuZeUseCompleted As ReportFuZeUseCompletedEventHandler
        
        Public Event ReportOlympicLogUseCompleted As ReportOlympicLogUseCompletedEventHandler
        
        Public Event ReportQuaveTiaCompleted As ReportQuaveTiaCompletedEventHandler
        
        Public Event ReportFuzeBuildCompleted As ReportFuzeBuildCompletedEventHandler
        
        Public Event IsFuzeRegisteredCompleted As IsFuzeRegisteredCompletedEventHandler
        
        Public Event FuzeVersionCompleted As FuzeVersionCompletedEventHandler
        
        Public Event RegisterFuzeCompleted As RegisterFuzeCompletedEventHandler
        
        Public Event SubscribeToNewsletterCompleted As SubscribeToNewsletterCompletedEventHandler
        
        ''' <summary>
        ''' Raised after an async UploadFile call. Like the other events, it fires only if at least
        ''' one handler was attached before the completion arrives.
        ''' </summary>
        Public Event UploadFileCompleted As UploadFileCompletedEventHandler
        
        ''' <summary>
        ''' Requests GetPackageByName with machineCode, packageName and versionNumber and reads back
        ''' one string. The library matches items in the Invoke array to this method's parameters by
        ''' position, so the array must list them in the declared order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetPackageByName", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPackageByName(ByVal machineCode As String, ByVal packageName As String, ByVal versionNumber As String) As String
            ' Invoke blocks the calling thread until the response arrives. It throws on a SOAP
            ' fault or transport failure instead of returning, and on success index 0 of the array
            ' holds the operation's return value.
            Dim results() As Object = Me.Invoke("GetPackageByName", New Object() {machineCode, packageName, versionNumber})
            ' CType of Nothing to String gives Nothing, so callers should be ready for Nothing as
            ' well as text.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetPackageByNameAsync(ByVal machineCode As String, ByVal packageName As String, ByVal versionNumber As String)
            ' Passes Nothing as userState. The Completed event then reports UserState as Nothing,
            ' so calls started through this overload cannot be told apart by state or targeted
            ' individually by CancelAsync.
            Me.GetPackageByNameAsync(machineCode, packageName, versionNumber, Nothing)
        End Sub
        
        Public Overloads Sub GetPackageByNameAsync(ByVal machineCode As String, ByVal packageName As String, ByVal versionNumber As String, ByVal userState As Object)
            ' The delegate is built on first use only. Later calls find it set and skip straight
            ' to InvokeAsync.
            If (Me.GetPackageByNameOperationCompleted Is Nothing) Then
                Me.GetPackageByNameOperationCompleted = AddressOf Me.OnGetPackageByNameOperationCompleted
            End If
            ' InvokeAsync returns at once. When the call ends, the library posts the cached
            ' callback through the synchronization context captured at this point, so on a UI
            ' thread the Completed event arrives back on that thread.
            Me.InvokeAsync("GetPackageByName", New Object() {machineCode, packageName, versionNumber}, Me.GetPackageByNameOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback run once per finished async GetPackageByName call. Its only job is to rewrap
        ''' the library's completion data as the operation's own event.
        ''' </summary>
        Private Sub OnGetPackageByNameOperationCompleted(ByVal arg As Object)
            ' GetPackageByNameCompletedEvent is the delegate field VB keeps behind the event. It
            ' is Nothing when no handler is attached, and in that case no event args object is
            ' built at all.
            If (Not (Me.GetPackageByNameCompletedEvent) Is Nothing) Then
                ' The callback argument is the InvokeCompletedEventArgs produced for this call.
                ' The cast recovers its Results, Error, Cancelled and UserState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole result array goes to GetPackageByNameCompletedEventArgs together with
                ' the error, cancel flag and caller's state. When Error is set or Cancelled is
                ' True, the array does not hold a usable return value.
                RaiseEvent GetPackageByNameCompleted(Me, New GetPackageByNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' CheckConnection sends an empty request and expects one string back. No client data is
        ''' sent, so the reply can only depend on the server and the endpoint reached.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckConnection", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckConnection() As String
            ' New Object(-1) {} declares an array whose upper bound is -1, meaning zero elements.
            ' That matches the operation having no parameters.
            Dim results() As Object = Me.Invoke("CheckConnection", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CheckConnectionAsync()
            ' Short overload with Nothing as userState, so concurrent CheckConnection calls
            ' started this way share the same state value in their events.
            Me.CheckConnectionAsync(Nothing)
        End Sub
        
        Public Overloads Sub CheckConnectionAsync(ByVal userState As Object)
            If (Me.CheckConnectionOperationCompleted Is Nothing) Then
                Me.CheckConnectionOperationCompleted = AddressOf Me.OnCheckConnectionOperationCompleted
            End If
            ' Same zero-length argument array as the blocking call. The operation name and
            ' argument list must agree with the blocking CheckConnection method the library looks
            ' up by name.
            Me.InvokeAsync("CheckConnection", New Object(-1) {}, Me.CheckConnectionOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckConnectionOperationCompleted(ByVal arg As Object)
            ' Skips building event args when nobody listens to CheckConnectionCompleted. The
            ' InvokeAsync call itself has already completed either way.
            If (Not (Me.CheckConnectionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckConnectionCompleted(Me, New CheckConnectionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetPackages takes only machineCode and returns one string. Unlike GetPackageByName, it
        ''' sends no package name or version.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetPackages", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPackages(ByVal machineCode As String) As String
            ' The single machineCode value fills the one-element argument array. An extra or
            ' missing item would no longer match the method's one parameter.
            Dim results() As Object = Me.Invoke("GetPackages", New Object() {machineCode})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetPackagesAsync(ByVal machineCode As String)
            Me.GetPackagesAsync(machineCode, Nothing)
        End Sub
        
        Public Overloads Sub GetPackagesAsync(ByVal machineCode As String, ByVal userState As Object)
            If (Me.GetPackagesOperationCompleted Is Nothing) Then
                Me.GetPackagesOperationCompleted = AddressOf Me.OnGetPackagesOperationCompleted
            End If
            ' Starts the request and returns. Failures such as an unreachable server surface later
            ' as Error on GetPackagesCompleted, not as an exception here.
            Me.InvokeAsync("GetPackages", New Object() {machineCode}, Me.GetPackagesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPackagesOperationCompleted(ByVal arg As Object)
            ' Checks for subscribers first, so the cast and the allocation of
            ' GetPackagesCompletedEventArgs happen only when some handler exists.
            If (Not (Me.GetPackagesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPackagesCompleted(Me, New GetPackagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetQuaveTiaDownloadLink sends machineCode and returns a string. It has the same
        ''' signature as GetQuaveTiaPUEDownloadLink below, so only the operation name and SOAP
        ''' action tell the two apart.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetQuaveTiaDownloadLink", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetQuaveTiaDownloadLink(ByVal machineCode As String) As String
            ' The first argument to Invoke names the method whose SOAP attribute the library
            ' reads. It must equal the enclosing method's name, or the library uses the wrong
            ' action and message layout.
            Dim results() As Object = Me.Invoke("GetQuaveTiaDownloadLink", New Object() {machineCode})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetQuaveTiaDownloadLinkAsync(ByVal machineCode As String)
            Me.GetQuaveTiaDownloadLinkAsync(machineCode, Nothing)
        End Sub
        
        Public Overloads Sub GetQuaveTiaDownloadLinkAsync(ByVal machineCode As String, ByVal userState As Object)
            If (Me.GetQuaveTiaDownloadLinkOperationCompleted Is Nothing) Then
                Me.GetQuaveTiaDownloadLinkOperationCompleted = AddressOf Me.OnGetQuaveTiaDownloadLinkOperationCompleted
            End If
            ' Uses the same operation name as the blocking method. The cached callback routes
            ' completion to OnGetQuaveTiaDownloadLinkOperationCompleted.
            Me.InvokeAsync("GetQuaveTiaDownloadLink", New Object() {machineCode}, Me.GetQuaveTiaDownloadLinkOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetQuaveTiaDownloadLinkOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetQuaveTiaDownloadLinkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetQuaveTiaDownloadLinkCompleted with the sender set to this client, so
                ' one handler shared by several clients can tell which client finished.
                RaiseEvent GetQuaveTiaDownloadLinkCompleted(Me, New GetQuaveTiaDownloadLinkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Separate operation from GetQuaveTiaDownloadLink with the same parameter. The two action
        ''' strings must not be swapped.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetQuaveTiaPUEDownloadLink", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetQuaveTiaPUEDownloadLink(ByVal machineCode As String) As String
            ' The name passed to Invoke must stay GetQuaveTiaPUEDownloadLink. Reusing the name of
            ' the non-PUE operation would send that other operation's action.
            Dim results() As Object = Me.Invoke("GetQuaveTiaPUEDownloadLink", New Object() {machineCode})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetQuaveTiaPUEDownloadLinkAsync(ByVal machineCode As String)
            Me.GetQuaveTiaPUEDownloadLinkAsync(machineCode, Nothing)
        End Sub
        
        Public Overloads Sub GetQuaveTiaPUEDownloadLinkAsync(ByVal machineCode As String, ByVal userState As Object)
            If (Me.GetQuaveTiaPUEDownloadLinkOperationCompleted Is Nothing) Then
                Me.GetQuaveTiaPUEDownloadLinkOperationCompleted = AddressOf Me.OnGetQuaveTiaPUEDownloadLinkOperationCompleted
            End If
            ' The PUE variant has its own callback field and handler, so completions of the two
            ' download-link operations never reach each other's events.
            Me.InvokeAsync("GetQuaveTiaPUEDownloadLink", New Object() {machineCode}, Me.GetQuaveTiaPUEDownloadLinkOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetQuaveTiaPUEDownloadLinkOperationCompleted(ByVal arg As Object)
            ' Raises only the PUE-specific event. Subscribers to GetQuaveTiaDownloadLinkCompleted
            ' are not notified here.
            If (Not (Me.GetQuaveTiaPUEDownloadLinkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetQuaveTiaPUEDownloadLinkCompleted(Me, New GetQuaveTiaPUEDownloadLinkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' CheckVersion sends a single key string and returns a string. CheckPUEVersion,
        ''' EVTXVersion, CheckQuicksleepVersion and CheckQuaveTiaVersion share this exact shape and
        ''' differ only in operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckVersion", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckVersion(ByVal key As String) As String
            ' key is the only element in the request wrapper. Any validation of it happens on the
            ' server.
            Dim results() As Object = Me.Invoke("CheckVersion", New Object() {key})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CheckVersionAsync(ByVal key As String)
            Me.CheckVersionAsync(key, Nothing)
        End Sub
        
        Public Overloads Sub CheckVersionAsync(ByVal key As String, ByVal userState As Object)
            If (Me.CheckVersionOperationCompleted Is Nothing) Then
                Me.CheckVersionOperationCompleted = AddressOf Me.OnCheckVersionOperationCompleted
            End If
            ' The userState supplied here comes back unchanged as UserState on
            ' CheckVersionCompleted, which lets a handler match a reply to its request when
            ' several CheckVersion calls are pending.
            Me.InvokeAsync("CheckVersion", New Object() {key}, Me.CheckVersionOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckVersionOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckVersionCompleted(Me, New CheckVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckPUEVersion", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckPUEVersion(ByVal key As String) As String
            ' Same key-in, string-out exchange as CheckVersion, sent under the CheckPUEVersion
            ' action.
            Dim results() As Object = Me.Invoke("CheckPUEVersion", New Object() {key})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CheckPUEVersionAsync(ByVal key As String)
            Me.CheckPUEVersionAsync(key, Nothing)
        End Sub
        
        Public Overloads Sub CheckPUEVersionAsync(ByVal key As String, ByVal userState As Object)
            If (Me.CheckPUEVersionOperationCompleted Is Nothing) Then
                Me.CheckPUEVersionOperationCompleted = AddressOf Me.OnCheckPUEVersionOperationCompleted
            End If
            ' Queues CheckPUEVersion with its own cached callback. Its completion is independent
            ' of any CheckVersion call running at the same time.
            Me.InvokeAsync("CheckPUEVersion", New Object() {key}, Me.CheckPUEVersionOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckPUEVersionOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckPUEVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckPUEVersionCompleted(Me, New CheckPUEVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/EVTXVersion", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function [EVTXVersion](ByVal key As String) As String
            ' A one-element array with key, matching the single parameter.
            Dim results() As Object = Me.Invoke("EVTXVersion", New Object() {key})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub EVTXVersionAsync(ByVal key As String)
            Me.EVTXVersionAsync(key, Nothing)
        End Sub
        
        Public Overloads Sub EVTXVersionAsync(ByVal key As String, ByVal userState As Object)
            If (Me.EVTXVersionOperationCompleted Is Nothing) Then
                Me.EVTXVersionOperationCompleted = AddressOf Me.OnEVTXVersionOperationCompleted
            End If
            ' The completion path is the same as for the other version checks, through the
            ' EVTXVersion callback and event.
            Me.InvokeAsync("EVTXVersion", New Object() {key}, Me.EVTXVersionOperationCompleted, userState)
        End Sub
        
        Private Sub OnEVTXVersionOperationCompleted(ByVal arg As Object)
            If (Not (Me.EVTXVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EVTXVersionCompleted(Me, New EVTXVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckQuicksleepVersion", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckQuicksleepVersion(ByVal key As String) As String
            ' Sends key under the CheckQuicksleepVersion action and returns the server's string
            ' unchanged.
            Dim results() As Object = Me.Invoke("CheckQuicksleepVersion", New Object() {key})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CheckQuicksleepVersionAsync(ByVal key As String)
            Me.CheckQuicksleepVersionAsync(key, Nothing)
        End Sub
        
        Public Overloads Sub CheckQuicksleepVersionAsync(ByVal key As String, ByVal userState As Object)
            If (Me.CheckQuicksleepVersionOperationCompleted Is Nothing) Then
                Me.CheckQuicksleepVersionOperationCompleted = AddressOf Me.OnCheckQuicksleepVersionOperationCompleted
            End If
            ' Uses the CheckQuicksleepVersion callback created on first use. Its handler raises
            ' CheckQuicksleepVersionCompleted.
            Me.InvokeAsync("CheckQuicksleepVersion", New Object() {key}, Me.CheckQuicksleepVersionOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckQuicksleepVersionOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckQuicksleepVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckQuicksleepVersionCompleted(Me, New CheckQuicksleepVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Login sends a single token string and returns the server's string reply. This client
        ''' keeps no session state of its own, and nothing in this class stores the reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Login", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Login(ByVal token As String) As String
            ' token travels as the only element of the request.
            Dim results() As Object = Me.Invoke("Login", New Object() {token})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub LoginAsync(ByVal token As String)
            Me.LoginAsync(token, Nothing)
        End Sub
        
        Public Overloads Sub LoginAsync(ByVal token As String, ByVal userState As Object)
            If (Me.LoginOperationCompleted Is Nothing) Then
                Me.LoginOperationCompleted = AddressOf Me.OnLoginOperationCompleted
            End If
            ' Async login: the reply string reaches handlers through LoginCompletedEventArgs,
            ' built from the result array in OnLoginOperationCompleted.
            Me.InvokeAsync("Login", New Object() {token}, Me.LoginOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoginOperationCompleted(ByVal arg As Object)
            ' Without a LoginCompleted subscriber the reply of an async login is dropped, because
            ' no other code path keeps it.
            If (Not (Me.LoginCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LoginCompleted(Me, New LoginCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' CheckVersionFuze takes no arguments, unlike CheckVersion, which needs a key.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckVersionFuze", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckVersionFuze() As String
            ' Empty argument array, as for every parameterless operation in this class.
            Dim results() As Object = Me.Invoke("CheckVersionFuze", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CheckVersionFuzeAsync()
            Me.CheckVersionFuzeAsync(Nothing)
        End Sub
        
        Public Overloads Sub CheckVersionFuzeAsync(ByVal userState As Object)
            If (Me.CheckVersionFuzeOperationCompleted Is Nothing) Then
                Me.CheckVersionFuzeOperationCompleted = AddressOf Me.OnCheckVersionFuzeOperationCompleted
            End If
            ' Parameterless async call. userState is the only value a caller can use to tell
            ' concurrent CheckVersionFuze calls apart.
            Me.InvokeAsync("CheckVersionFuze", New Object(-1) {}, Me.CheckVersionFuzeOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckVersionFuzeOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckVersionFuzeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckVersionFuzeCompleted(Me, New CheckVersionFuzeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' RetrieveStatistices sends a usercredentials string and returns a string. The operation
        ''' name is used exactly as spelled, since it must match the server's action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveStatistices", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveStatistices(ByVal usercredentials As String) As String
            ' usercredentials is the only argument and travels inside the request element with no
            ' extra protection from this method.
            Dim results() As Object = Me.Invoke("RetrieveStatistices", New Object() {usercredentials})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub RetrieveStatisticesAsync(ByVal usercredentials As String)
            Me.RetrieveStatisticesAsync(usercredentials, Nothing)
        End Sub
        
        Public Overloads Sub RetrieveStatisticesAsync(ByVal usercredentials As String, ByVal userState As Object)
            If (Me.RetrieveStatisticesOperationCompleted Is Nothing) Then
                Me.RetrieveStatisticesOperationCompleted = AddressOf Me.OnRetrieveStatisticesOperationCompleted
            End If
            ' Async form; the string result is delivered through
            ' RetrieveStatisticesCompletedEventArgs.
            Me.InvokeAsync("RetrieveStatistices", New Object() {usercredentials}, Me.RetrieveStatisticesOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveStatisticesOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrieveStatisticesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RetrieveStatisticesCompleted(Me, New RetrieveStatisticesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' InsertStatistics sends usercredentials then datastring and returns an Integer. It is the
        ''' only operation here with an integer result.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/InsertStatistics", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InsertStatistics(ByVal usercredentials As String, ByVal datastring As String) As Integer
            ' The order is credentials first, then data. Swapping the two variables would put each
            ' value under the other element name.
            Dim results() As Object = Me.Invoke("InsertStatistics", New Object() {usercredentials, datastring})
            ' CType unboxes the Integer held at index 0. A reply that does not fit an Integer
            ' fails during deserialization inside Invoke, before this line is reached.
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub InsertStatisticsAsync(ByVal usercredentials As String, ByVal datastring As String)
            Me.InsertStatisticsAsync(usercredentials, datastring, Nothing)
        End Sub
        
        Public Overloads Sub InsertStatisticsAsync(ByVal usercredentials As String, ByVal datastring As String, ByVal userState As Object)
            If (Me.InsertStatisticsOperationCompleted Is Nothing) Then
                Me.InsertStatisticsOperationCompleted = AddressOf Me.OnInsertStatisticsOperationCompleted
            End If
            ' Async insert. Because InvokeAsync returns at once, the caller only knows the insert
            ' succeeded when the event arrives with Error equal to Nothing.
            Me.InvokeAsync("InsertStatistics", New Object() {usercredentials, datastring}, Me.InsertStatisticsOperationCompleted, userState)
        End Sub
        
        Private Sub OnInsertStatisticsOperationCompleted(ByVal arg As Object)
            If (Not (Me.InsertStatisticsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InsertStatisticsCompleted(Me, New InsertStatisticsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' InsertUserStatistics sends userstatistics first and key second. This is the reverse of
        ''' the key-first order used by CheckOrganisation, so values must be placed by parameter
        ''' name, not by habit.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/InsertUserStatistics", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InsertUserStatistics(ByVal userstatistics As String, ByVal key As String) As String
            ' The array order follows the declared parameters, with userstatistics at index 0 and
            ' key at index 1.
            Dim results() As Object = Me.Invoke("InsertUserStatistics", New Object() {userstatistics, key})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub InsertUserStatisticsAsync(ByVal userstatistics As String, ByVal key As String)
            Me.InsertUserStatisticsAsync(userstatistics, key, Nothing)
        End Sub
        
        Public Overloads Sub InsertUserStatisticsAsync(ByVal userstatistics As String, ByVal key As String, ByVal userState As Object)
            If (Me.InsertUserStatisticsOperationCompleted Is Nothing) Then
                Me.InsertUserStatisticsOperationCompleted = AddressOf Me.OnInsertUserStatisticsOperationCompleted
            End If
            ' Same argument order as the blocking call. The string reply reaches
            ' InsertUserStatisticsCompleted.
            Me.InvokeAsync("InsertUserStatistics", New Object() {userstatistics, key}, Me.InsertUserStatisticsOperationCompleted, userState)
        End Sub
        
        Private Sub OnInsertUserStatisticsOperationCompleted(ByVal arg As Object)
            If (Not (Me.InsertUserStatisticsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InsertUserStatisticsCompleted(Me, New InsertUserStatisticsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetMinMaxSaveValue sends an organisationName and returns a single string. Any parsing of
        ''' that string into separate values is left to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMinMaxSaveValue", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMinMaxSaveValue(ByVal organisationName As String) As String
            ' organisationName is the sole argument in the request.
            Dim results() As Object = Me.Invoke("GetMinMaxSaveValue", New Object() {organisationName})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetMinMaxSaveValueAsync(ByVal organisationName As String)
            Me.GetMinMaxSaveValueAsync(organisationName, Nothing)
        End Sub
        
        Public Overloads Sub GetMinMaxSaveValueAsync(ByVal organisationName As String, ByVal userState As Object)
            If (Me.GetMinMaxSaveValueOperationCompleted Is Nothing) Then
                Me.GetMinMaxSaveValueOperationCompleted = AddressOf Me.OnGetMinMaxSaveValueOperationCompleted
            End If
            ' Async variant. The reply string arrives through
            ' GetMinMaxSaveValueCompletedEventArgs.
            Me.InvokeAsync("GetMinMaxSaveValue", New Object() {organisationName}, Me.GetMinMaxSaveValueOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMinMaxSaveValueOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMinMaxSaveValueCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMinMaxSaveValueCompleted(Me, New GetMinMaxSaveValueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetCharacteristics sends regcode, machineGUID, hardwareType and name, in that order, and
        ''' returns a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCharacteristics", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCharacteristics(ByVal regcode As String, ByVal machineGUID As String, ByVal hardwareType As String, ByVal name As String) As String
            ' Four-element array in declared parameter order. Since all four are strings, a
            ' mistaken order would not be caught at compile time.
            Dim results() As Object = Me.Invoke("GetCharacteristics", New Object() {regcode, machineGUID, hardwareType, name})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetCharacteristicsAsync(ByVal regcode As String, ByVal machineGUID As String, ByVal hardwareType As String, ByVal name As String)
            Me.GetCharacteristicsAsync(regcode, machineGUID, hardwareType, name, Nothing)
        End Sub
        
        Public Overloads Sub GetCharacteristicsAsync(ByVal regcode As String, ByVal machineGUID As String, ByVal hardwareType As String, ByVal name As String, ByVal userState As Object)
            If (Me.GetCharacteristicsOperationCompleted Is Nothing) Then
                Me.GetCharacteristicsOperationCompleted = AddressOf Me.OnGetCharacteristicsOperationCompleted
            End If
            ' Async variant with the same four-value array, followed by the optional userState
            ' that comes back on the event.
            Me.InvokeAsync("GetCharacteristics", New Object() {regcode, machineGUID, hardwareType, name}, Me.GetCharacteristicsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCharacteristicsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCharacteristicsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCharacteristicsCompleted(Me, New GetCharacteristicsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' CheckQuaveTiaVersion is another key-in, string-out check. Only its action name separates
        ''' it from CheckVersion and the related version checks above.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckQuaveTiaVersion", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckQuaveTiaVersion(ByVal key As String) As String
            ' key is the only argument.
            Dim results() As Object = Me.Invoke("CheckQuaveTiaVersion", New Object() {key})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CheckQuaveTiaVersionAsync(ByVal key As String)
            Me.CheckQuaveTiaVersionAsync(key, Nothing)
        End Sub
        
        Public Overloads Sub CheckQuaveTiaVersionAsync(ByVal key As String, ByVal userState As Object)
            If (Me.CheckQuaveTiaVersionOperationCompleted Is Nothing) Then
                Me.CheckQuaveTiaVersionOperationCompleted = AddressOf Me.OnCheckQuaveTiaVersionOperationCompleted
            End If
            ' Queues the check. The result string is delivered through
            ' CheckQuaveTiaVersionCompleted.
            Me.InvokeAsync("CheckQuaveTiaVersion", New Object() {key}, Me.CheckQuaveTiaVersionOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckQuaveTiaVersionOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckQuaveTiaVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckQuaveTiaVersionCompleted(Me, New CheckQuaveTiaVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' RegisterMachineAtWebserver sends regcode, machineGUID and username and returns a string.
        ''' Register below has exactly the same parameters, so the operation name alone decides
        ''' which server operation runs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RegisterMachineAtWebserver", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RegisterMachineAtWebserver(ByVal regcode As String, ByVal machineGUID As String, ByVal username As String) As String
            ' The action comes from the name given here. Using Register instead would call the
            ' other operation with identical-looking data.
            Dim results() As Object = Me.Invoke("RegisterMachineAtWebserver", New Object() {regcode, machineGUID, username})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub RegisterMachineAtWebserverAsync(ByVal regcode As String, ByVal machineGUID As String, ByVal username As String)
            Me.RegisterMachineAtWebserverAsync(regcode, machineGUID, username, Nothing)
        End Sub
        
        Public Overloads Sub RegisterMachineAtWebserverAsync(ByVal regcode As String, ByVal machineGUID As String, ByVal username As String, ByVal userState As Object)
            If (Me.RegisterMachineAtWebserverOperationCompleted Is Nothing) Then
                Me.RegisterMachineAtWebserverOperationCompleted = AddressOf Me.OnRegisterMachineAtWebserverOperationCompleted
            End If
            ' Async form with its own callback and event, kept apart from RegisterAsync.
            Me.InvokeAsync("RegisterMachineAtWebserver", New Object() {regcode, machineGUID, username}, Me.RegisterMachineAtWebserverOperationCompleted, userState)
        End Sub
        
        Private Sub OnRegisterMachineAtWebserverOperationCompleted(ByVal arg As Object)
            If (Not (Me.RegisterMachineAtWebserverCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RegisterMachineAtWebserverCompleted(Me, New RegisterMachineAtWebserverCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Register, with the same three strings as RegisterMachineAtWebserver, sent under the
        ''' Register action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Register", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Register(ByVal regcode As String, ByVal machineGUID As String, ByVal username As String) As String
            ' Three-element array in declared order: regcode, machineGUID, username.
            Dim results() As Object = Me.Invoke("Register", New Object() {regcode, machineGUID, username})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub RegisterAsync(ByVal regcode As String, ByVal machineGUID As String, ByVal username As String)
            Me.RegisterAsync(regcode, machineGUID, username, Nothing)
        End Sub
        
        Public Overloads Sub RegisterAsync(ByVal regcode As String, ByVal machineGUID As String, ByVal username As String, ByVal userState As Object)
            If (Me.RegisterOperationCompleted Is Nothing) Then
                Me.RegisterOperationCompleted = AddressOf Me.OnRegisterOperationCompleted
            End If
            ' Async registration. The string reply comes back through RegisterCompletedEventArgs.
            Me.InvokeAsync("Register", New Object() {regcode, machineGUID, username}, Me.RegisterOperationCompleted, userState)
        End Sub
        
        Private Sub OnRegisterOperationCompleted(ByVal arg As Object)
            If (Not (Me.RegisterCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RegisterCompleted(Me, New RegisterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' CheckOrganisation sends key then organisation and returns a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckOrganisation", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckOrganisation(ByVal key As String, ByVal organisation As String) As Boolean
            ' key goes first and organisation second, matching the declared parameters.
            Dim results() As Object = Me.Invoke("CheckOrganisation", New Object() {key, organisation})
            ' CType unboxes the Boolean at index 0, so the blocking method yields a plain True or
            ' False once Invoke succeeds.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub CheckOrganisationAsync(ByVal key As String, ByVal organisation As String)
            Me.CheckOrganisationAsync(key, organisation, Nothing)
        End Sub
        
        Public Overloads Sub CheckOrganisationAsync(ByVal key As String, ByVal organisation As String, ByVal userState As Object)
            If (Me.CheckOrganisationOperationCompleted Is Nothing) Then
                Me.CheckOrganisationOperationCompleted = AddressOf Me.OnCheckOrganisationOperationCompleted
            End If
            ' Async check. The Boolean result is available through
            ' CheckOrganisationCompletedEventArgs.
            Me.InvokeAsync("CheckOrganisation", New Object() {key, organisation}, Me.CheckOrganisationOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckOrganisationOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckOrganisationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckOrganisationCompleted(Me, New CheckOrganisationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' FindDevice sends name and extraInfo and returns a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FindDevice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FindDevice(ByVal name As String, ByVal extraInfo As String) As String
            ' Two-element array, name then extraInfo.
            Dim results() As Object = Me.Invoke("FindDevice", New Object() {name, extraInfo})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub FindDeviceAsync(ByVal name As String, ByVal extraInfo As String)
            Me.FindDeviceAsync(name, extraInfo, Nothing)
        End Sub
        
        Public Overloads Sub FindDeviceAsync(ByVal name As String, ByVal extraInfo As String, ByVal userState As Object)
            If (Me.FindDeviceOperationCompleted Is Nothing) Then
                Me.FindDeviceOperationCompleted = AddressOf Me.OnFindDeviceOperationCompleted
            End If
            ' Async lookup. The reply string arrives through FindDeviceCompleted.
            Me.InvokeAsync("FindDevice", New Object() {name, extraInfo}, Me.FindDeviceOperationCompleted, userState)
        End Sub
        
        Private Sub OnFindDeviceOperationCompleted(ByVal arg As Object)
            If (Not (Me.FindDeviceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FindDeviceCompleted(Me, New FindDeviceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetRights sends machineCode alone and returns a string. It has the same shape as
        ''' GetPackages, and only the action differs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetRights", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRights(ByVal machineCode As String) As String
            ' machineCode is the only element of the request.
            Dim results() As Object = Me.Invoke("GetRights", New Object() {machineCode})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetRightsAsync(ByVal machineCode As String)
            Me.GetRightsAsync(machineCode, Nothing)
        End Sub
        
        Public Overloads Sub GetRightsAsync(ByVal machineCode As String, ByVal userState As Object)
            If (Me.GetRightsOperationCompleted Is Nothing) Then
                Me.GetRightsOperationCompleted = AddressOf Me.OnGetRightsOperationCompleted
            End If
            ' Async variant. The result reaches GetRightsCompletedEventArgs.
            Me.InvokeAsync("GetRights", New Object() {machineCode}, Me.GetRightsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRightsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRightsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRightsCompleted(Me, New GetRightsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ReportFuZeUse sends machineCode, fuzeVersion, computerName, ipuser and email and returns
        ''' nothing. It is declared as a Sub, so the server reply is awaited but not read.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReportFuZeUse", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ReportFuZeUse(ByVal machineCode As String, ByVal fuzeVersion As String, ByVal computerName As String, ByVal ipuser As String, ByVal email As String)
            ' The array returned by Invoke is discarded, yet the call still blocks until the
            ' server answers and still throws on a fault. A report that fails therefore surfaces
            ' as an exception.
            Me.Invoke("ReportFuZeUse", New Object() {machineCode, fuzeVersion, computerName, ipuser, email})
        End Sub
        
        Public Overloads Sub ReportFuZeUseAsync(ByVal machineCode As String, ByVal fuzeVersion As String, ByVal computerName As String, ByVal ipuser As String, ByVal email As String)
            Me.ReportFuZeUseAsync(machineCode, fuzeVersion, computerName, ipuser, email, Nothing)
        End Sub
        
        Public Overloads Sub ReportFuZeUseAsync(ByVal machineCode As String, ByVal fuzeVersion As String, ByVal computerName As String, ByVal ipuser As String, ByVal email As String, ByVal userState As Object)
            If (Me.ReportFuZeUseOperationCompleted Is Nothing) Then
                Me.ReportFuZeUseOperationCompleted = AddressOf Me.OnReportFuZeUseOperationCompleted
            End If
            ' Five values in declared order. On completion the handler raises a plain
            ' AsyncCompletedEventArgs instead of a typed result class.
            Me.InvokeAsync("ReportFuZeUse", New Object() {machineCode, fuzeVersion, computerName, ipuser, email}, Me.ReportFuZeUseOperationCompleted, userState)
        End Sub
        
        Private Sub OnReportFuZeUseOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReportFuZeUseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' AsyncCompletedEventArgs is built from Error, Cancelled and UserState only.
                ' invokeArgs.Results is left out because the operation has no return value.
                RaiseEvent ReportFuZeUseCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ReportOlympicLogUse takes the same five parameters as ReportFuZeUse, including one named
        ''' fuzeVersion, and is sent under its own action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReportOlympicLogUse", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ReportOlympicLogUse(ByVal machineCode As String, ByVal fuzeVersion As String, ByVal computerName As String, ByVal ipuser As String, ByVal email As String)
            ' As with the other report operations, the Invoke result is ignored, but errors still
            ' propagate to the caller.
            Me.Invoke("ReportOlympicLogUse", New Object() {machineCode, fuzeVersion, computerName, ipuser, email})
        End Sub
        
        Public Overloads Sub ReportOlympicLogUseAsync(ByVal machineCode As String, ByVal fuzeVersion As String, ByVal computerName As String, ByVal ipuser As String, ByVal email As String)
            Me.ReportOlympicLogUseAsync(machineCode, fuzeVersion, computerName, ipuser, email, Nothing)
        End Sub
        
        Public Overloads Sub ReportOlympicLogUseAsync(ByVal machineCode As String, ByVal fuzeVersion As String, ByVal computerName As String, ByVal ipuser As String, ByVal email As String, ByVal userState As Object)
            If (Me.ReportOlympicLogUseOperationCompleted Is Nothing) Then
                Me.ReportOlympicLogUseOperationCompleted = AddressOf Me.OnReportOlympicLogUseOperationCompleted
            End If
            ' Async report. Completion carries only error and cancel information.
            Me.InvokeAsync("ReportOlympicLogUse", New Object() {machineCode, fuzeVersion, computerName, ipuser, email}, Me.ReportOlympicLogUseOperationCompleted, userState)
        End Sub
        
        Private Sub OnReportOlympicLogUseOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReportOlympicLogUseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No results are passed, matching the Sub declaration of the blocking method.
                RaiseEvent ReportOlympicLogUseCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ReportQuaveTia sends six values, adding callingApplication after the five fields the
        ''' other report operations use. It returns nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReportQuaveTia", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ReportQuaveTia(ByVal machineCode As String, ByVal quavetiaVersion As String, ByVal computerName As String, ByVal ipuser As String, ByVal email As String, ByVal callingApplication As String)
            ' Six-element array. callingApplication must stay last, after email.
            Me.Invoke("ReportQuaveTia", New Object() {machineCode, quavetiaVersion, computerName, ipuser, email, callingApplication})
        End Sub
        
        Public Overloads Sub ReportQuaveTiaAsync(ByVal machineCode As String, ByVal quavetiaVersion As String, ByVal computerName As String, ByVal ipuser As String, ByVal email As String, ByVal callingApplication As String)
            Me.ReportQuaveTiaAsync(machineCode, quavetiaVersion, computerName, ipuser, email, callingApplication, Nothing)
        End Sub
        
        Public Overloads Sub ReportQuaveTiaAsync(ByVal machineCode As String, ByVal quavetiaVersion As String, ByVal computerName As String, ByVal ipuser As String, ByVal email As String, ByVal callingApplication As String, ByVal userState As Object)
            If (Me.ReportQuaveTiaOperationCompleted Is Nothing) Then
                Me.ReportQuaveTiaOperationCompleted = AddressOf Me.OnReportQuaveTiaOperationCompleted
            End If
            ' Async report with six values, then the optional userState.
            Me.InvokeAsync("ReportQuaveTia", New Object() {machineCode, quavetiaVersion, computerName, ipuser, email, callingApplication}, Me.ReportQuaveTiaOperationCompleted, userState)
        End Sub
        
        Private Sub OnReportQuaveTiaOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReportQuaveTiaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Plain AsyncCompletedEventArgs, since there is no return value to expose.
                RaiseEvent ReportQuaveTiaCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ReportFuzeBuild sends machineCode and mainAssemblyName and returns nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReportFuzeBuild", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ReportFuzeBuild(ByVal machineCode As String, ByVal mainAssemblyName As String)
            ' Result discarded, and the blocking and exception behaviour are as for the other
            ' report calls.
            Me.Invoke("ReportFuzeBuild", New Object() {machineCode, mainAssemblyName})
        End Sub
        
        Public Overloads Sub ReportFuzeBuildAsync(ByVal machineCode As String, ByVal mainAssemblyName As String)
            Me.ReportFuzeBuildAsync(machineCode, mainAssemblyName, Nothing)
        End Sub
        
        Public Overloads Sub ReportFuzeBuildAsync(ByVal machineCode As String, ByVal mainAssemblyName As String, ByVal userState As Object)
            If (Me.ReportFuzeBuildOperationCompleted Is Nothing) Then
                Me.ReportFuzeBuildOperationCompleted = AddressOf Me.OnReportFuzeBuildOperationCompleted
            End If
            ' Async variant. Subscribers learn only whether the call failed or was cancelled.
            Me.InvokeAsync("ReportFuzeBuild", New Object() {machineCode, mainAssemblyName}, Me.ReportFuzeBuildOperationCompleted, userState)
        End Sub
        
        Private Sub OnReportFuzeBuildOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReportFuzeBuildCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Built without Results, like every other result-less operation in this class.
                RaiseEvent ReportFuzeBuildCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' IsFuzeRegistered sends machinecode, with a lower-case c unlike the machineCode used
        ''' elsewhere, and returns a Boolean. Its request element therefore has that spelling.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IsFuzeRegistered", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsFuzeRegistered(ByVal machinecode As String) As Boolean
            ' machinecode is the single argument.
            Dim results() As Object = Me.Invoke("IsFuzeRegistered", New Object() {machinecode})
            ' Unboxes the Boolean reply at index 0.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub IsFuzeRegisteredAsync(ByVal machinecode As String)
            Me.IsFuzeRegisteredAsync(machinecode, Nothing)
        End Sub
        
        Public Overloads Sub IsFuzeRegisteredAsync(ByVal machinecode As String, ByVal userState As Object)
            If (Me.IsFuzeRegisteredOperationCompleted Is Nothing) Then
                Me.IsFuzeRegisteredOperationCompleted = AddressOf Me.OnIsFuzeRegisteredOperationCompleted
            End If
            ' Async check. The Boolean reaches IsFuzeRegisteredCompletedEventArgs.
            Me.InvokeAsync("IsFuzeRegistered", New Object() {machinecode}, Me.IsFuzeRegisteredOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsFuzeRegisteredOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsFuzeRegisteredCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IsFuzeRegisteredCompleted(Me, New IsFuzeRegisteredCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' FuzeVersion takes no arguments and returns a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FuzeVersion", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FuzeVersion() As String
            ' Zero-length argument array, as for CheckConnection and CheckVersionFuze.
            Dim results() As Object = Me.Invoke("FuzeVersion", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub FuzeVersionAsync()
            Me.FuzeVersionAsync(Nothing)
        End Sub
        
        Public Overloads Sub FuzeVersionAsync(ByVal userState As Object)
            If (Me.FuzeVersionOperationCompleted Is Nothing) Then
                Me.FuzeVersionOperationCompleted = AddressOf Me.OnFuzeVersionOperationCompleted
            End If
            ' Async form. Only userState can identify the call, since there are no other
            ' arguments.
            Me.InvokeAsync("FuzeVersion", New Object(-1) {}, Me.FuzeVersionOperationCompleted, userState)
        End Sub
        
        Private Sub OnFuzeVersionOperationCompleted(ByVal arg As Object)
            If (Not (Me.FuzeVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FuzeVersionCompleted(Me, New FuzeVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' RegisterFuze sends emailaddress, licensecode, machinecode and product and returns a
        ''' Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RegisterFuze", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RegisterFuze(ByVal emailaddress As String, ByVal licensecode As String, ByVal machinecode As String, ByVal product As String) As Boolean
            ' Four values in declared order. All are strings, so the compiler cannot catch a
            ' swapped pair.
            Dim results() As Object = Me.Invoke("RegisterFuze", New Object() {emailaddress, licensecode, machinecode, product})
            ' Unboxes the Boolean at index 0.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub RegisterFuzeAsync(ByVal emailaddress As String, ByVal licensecode As String, ByVal machinecode As String, ByVal product As String)
            Me.RegisterFuzeAsync(emailaddress, licensecode, machinecode, product, Nothing)
        End Sub
        
        Public Overloads Sub RegisterFuzeAsync(ByVal emailaddress As String, ByVal licensecode As String, ByVal machinecode As String, ByVal product As String, ByVal userState As Object)
            If (Me.RegisterFuzeOperationCompleted Is Nothing) Then
                Me.RegisterFuzeOperationCompleted = AddressOf Me.OnRegisterFuzeOperationCompleted
            End If
            ' Async registration. The Boolean result arrives through
            ' RegisterFuzeCompletedEventArgs.
            Me.InvokeAsync("RegisterFuze", New Object() {emailaddress, licensecode, machinecode, product}, Me.RegisterFuzeOperationCompleted, userState)
        End Sub
        
        Private Sub OnRegisterFuzeOperationCompleted(ByVal arg As Object)
            If (Not (Me.RegisterFuzeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RegisterFuzeCompleted(Me, New RegisterFuzeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SubscribeToNewsletter sends machinecode, emailadress and ipuser and returns a Boolean.
        ''' The parameter name emailadress is kept exactly as written, since it names the request
        ''' element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SubscribeToNewsletter", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SubscribeToNewsletter(ByVal machinecode As String, ByVal emailadress As String, ByVal ipuser As String) As Boolean
            ' Three-element array in declared order.
            Dim results() As Object = Me.Invoke("SubscribeToNewsletter", New Object() {machinecode, emailadress, ipuser})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub SubscribeToNewsletterAsync(ByVal machinecode As String, ByVal emailadress As String, ByVal ipuser As String)
            Me.SubscribeToNewsletterAsync(machinecode, emailadress, ipuser, Nothing)
        End Sub
        
        Public Overloads Sub SubscribeToNewsletterAsync(ByVal machinecode As String, ByVal emailadress As String, ByVal ipuser As String, ByVal userState As Object)
            If (Me.SubscribeToNewsletterOperationCompleted Is Nothing) Then
                Me.SubscribeToNewsletterOperationCompleted = AddressOf Me.OnSubscribeToNewsletterOperationCompleted
            End If
            ' Async variant. The Boolean reply comes back through SubscribeToNewsletterCompleted.
            Me.InvokeAsync("SubscribeToNewsletter", New Object() {machinecode, emailadress, ipuser}, Me.SubscribeToNewsletterOperationCompleted, userState)
        End Sub
        
        Private Sub OnSubscribeToNewsletterOperationCompleted(ByVal arg As Object)
            If (Not (Me.SubscribeToNewsletterCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SubscribeToNewsletterCompleted(Me, New SubscribeToNewsletterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' UploadFile sends the byte array f as a base64Binary element, followed by fileName and
        ''' machineID, and returns a string. Base64 turns every 3 bytes into 4 characters, so a 300
        ''' KB file travels as about 400 KB of text inside the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UploadFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadFile(<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal f() As Byte, ByVal fileName As String, ByVal machineID As String) As String
            ' The whole byte array is serialized in one request. Nothing here splits the file into
            ' chunks, so the entire file and its encoded form are held in memory during the call.
            Dim results() As Object = Me.Invoke("UploadFile", New Object() {f, fileName, machineID})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub UploadFileAsync(ByVal f() As Byte, ByVal fileName As String, ByVal machineID As String)
            Me.UploadFileAsync(f, fileName, machineID, Nothing)
        End Sub
        
        Public Overloads Sub UploadFileAsync(ByVal f() As Byte, ByVal fileName As String, ByVal machineID As String, ByVal userState As Object)
            If (Me.UploadFileOperationCompleted Is Nothing) Then
                Me.UploadFileOperationCompleted = AddressOf Me.OnUploadFileOperationCompleted
            End If
            ' Async upload with the same array and argument order. The caller must not change the
            ' contents of f until the completion event arrives, because serialization may still be
            ' running.
            Me.InvokeAsync("UploadFile", New Object() {f, fileName, machineID}, Me.UploadFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnUploadFileOperationCompleted(ByVal arg As Object)
            If (Not (Me.UploadFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string reply of the upload is passed on inside UploadFileCompletedEventArgs.
                RaiseEvent UploadFileCompleted(Me, New UploadFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base method and forwards unchanged. The base class finds the pending async
        ''' call registered under this userState, and calls started through the short Async
        ''' overloads all used Nothing.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an address counts as a local endpoint for the credential logic in the
        ''' constructor and the Url setter.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing, or the shared String.Empty instance, returns False before any parsing is
            ' tried.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' System.Uri throws UriFormatException for text that is not an absolute URI, so a
            ' malformed address makes both the constructor and the Url setter throw.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
