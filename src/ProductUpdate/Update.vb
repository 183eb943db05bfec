Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ProductUpdate
    
    ''' <summary>
    ''' SOAP client for the update service. Each operation has a blocking method, two ...Async
    ''' overloads and a private handler that raises the matching ...Completed event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="UpdateSoap", [Namespace]:="http://update.vendor.example/")>  _
    Public Class Update
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each completion delegate is created on the first async call of its operation and reused
        ''' afterwards.
        ''' </summary>
        Private GetUpdateEXE_v001OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Set and read only in the setLocalBatchData_v001Async overload that takes userState, and
        ''' it points at OnsetLocalBatchData_v001OperationCompleted. The lowercase s in these names
        ''' matches the operation string that is sent.
        ''' </summary>
        Private setLocalBatchData_v001OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Only the SetUpdateCompleted_v001Async overload with userState assigns this field. The
        ''' handler it holds raises an event that carries no result value.
        ''' </summary>
        Private SetUpdateCompleted_v001OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OnGetUpdateBatchData_v002OperationCompleted. GetUpdateBatchData_v003 has a
        ''' separate field even though it returns the same UpdateBatchData_v002 type, so a v003
        ''' completion is raised on the v003 event and not on this one.
        ''' </summary>
        Private GetUpdateBatchData_v002OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Feeds OnGetDownloadFileList_v001OperationCompleted. GetDownloadFileList_v002 returns the
        ''' same array type but completes through its own field and event.
        ''' </summary>
        Private GetDownloadFileList_v001OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Only the CheckVersionAndGetInstaller_v001Async overload with userState assigns it. The
        ''' handler it holds passes that operation's Results array to
        ''' CheckVersionAndGetInstaller_v001CompletedEventArgs.
        ''' </summary>
        Private CheckVersionAndGetInstaller_v001OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for the single-key check. The array-returning
        ''' GetLicenseKeyByHardwareCode_v001 uses a different field, so the two lookups report on
        ''' different events.
        ''' </summary>
        Private CheckLicenseKeyByHardwareCode_v001OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Kept apart from the v002 batch-data field. It is assigned on the first
        ''' GetUpdateBatchData_v003Async call that reaches the userState overload.
        ''' </summary>
        Private GetUpdateBatchData_v003OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the callback for the version check that takes a single ProductID.
        ''' CheckVersionList_v001 keeps its own field for the list form.
        ''' </summary>
        Private CheckVersionListTest_v001OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Assigned on first use of the CheckVersionList_v001Async overload with userState, and
        ''' bound to OnCheckVersionList_v001OperationCompleted.
        ''' </summary>
        Private CheckVersionList_v001OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for the completion report that sends only an ID. Like the v001 report, its
        ''' handler raises plain AsyncCompletedEventArgs.
        ''' </summary>
        Private SetUpdateCompleted_v002OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound to OnGetDownloadFileList_v002OperationCompleted, which raises
        ''' GetDownloadFileList_v002Completed and not the v001 event.
        ''' </summary>
        Private GetDownloadFileList_v002OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for the license lookup that returns an array of LicenseKey_v001.
        ''' </summary>
        Private GetLicenseKeyByHardwareCode_v001OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for the license lookup by customer number and URL.
        ''' </summary>
        Private GetLicenseKeyByWebURL_v001OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for the license renewal request. Only the SetNewLicenseKeyByRequest_v001Async
        ''' overload with userState sets it.
        ''' </summary>
        Private SetNewLicenseKeyByRequest_v001OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Set to True once the caller assigns UseDefaultCredentials, or when the constructor's URL
        ''' is not local. While it is True, the Url setter leaves credentials untouched.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The endpoint is read from application settings when the object is built, so every new
        ''' instance starts from the configured URL.
        ''' </summary>
        Public Sub New()
            ' Base construction runs before anything else, so the shadowed setters called next
            ' work on an initialized base protocol object.
            MyBase.New
            ' Assigning Me.Url goes through the shadowed setter, not straight to the base. The
            ' explicit flag is still False here, so the setter's drop branch can fire only if the
            ' base already held a local URL. The check below then reads the value set here.
            Me.Url = My.MySettings.Default.WinInstaller_ProductUpdate_Update
            ' For a localhost URL on port 1024 or above, Windows credentials are switched on
            ' automatically but not marked explicit. A later move to a remote URL can then switch
            ' them off again.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed UseDefaultCredentials setter, which also sets the
                ' explicit flag to True. That is why the next line has to come after it.
                Me.UseDefaultCredentials = true
                ' Clears the flag that the previous line just set. If these two lines were
                ' swapped, the flag would stay True, and a later move to a remote Url would leave
                ' Windows credentials switched on.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Example: a settings URL on localhost with no port uses the scheme default of 80,
                ' fails the local check and lands here. Credentials stay at the base default, and
                ' later Url assignments leave them alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base property so that an endpoint change can drop credentials that were only
        ''' enabled automatically for a local URL.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reads straight from the base. This class keeps no separate copy of the endpoint.
                Return MyBase.Url
            End Get
            Set
                ' MyBase.Url still holds the old endpoint here, because the assignment comes after
                ' the test. Trace: old URL on localhost port 8080, flag False, new URL on a remote
                ' host, so all three tests pass and credentials are cleared. If the new URL is
                ' also on localhost at port 1024 or above, the third test fails and they stay on.
                ' Because of AndAlso, value is parsed only when the first two tests pass, and only
                ' then can a malformed value throw before the base URL changes.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property so the explicit flag stays False. Going through
                    ' Me.UseDefaultCredentials would mark this automatic change as the caller's
                    ' choice. Moving back to a localhost URL later does not switch credentials on
                    ' again; only the constructor does that.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Runs whatever the test's outcome, and after the test, so the comparison above
                ' sees the previous URL and not the new one.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment, even False, marks the choice as explicit, so later Url changes no longer
        ''' override it.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Returns the base value, which the constructor or the Url setter may have changed
                ' automatically without setting the explicit flag.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Only the constructor clears this flag, and it does so before the object is
                ' returned to a caller. After construction, a caller's assignment therefore stays
                ' in force against any later Url change.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' These events fire only for the ...Async methods, through the handlers below. The
        ''' blocking methods return their results directly and never raise them.
        ''' </summary>
        Public Event GetUpdateEXE_v001Completed As GetUpdateEXE_v001CompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnsetLocalBatchData_v001OperationCompleted with
        ''' setLocalBatchData_v001CompletedEventArgs, built from the Results array of the finished
        ''' call.
        ''' </summary>
        Public Event setLocalBatchData_v001Completed As setLocalBatchData_v001CompletedEventHandler
        
        ''' <summary>
        ''' Subscribers get plain AsyncCompletedEventArgs, so there is no result to read. Error is
        ''' the only sign of whether the server accepted the report.
        ''' </summary>
        Public Event SetUpdateCompleted_v001Completed As SetUpdateCompleted_v001CompletedEventHandler
        
        ''' <summary>
        ''' Raised with GetUpdateBatchData_v002CompletedEventArgs. The v003 operation returns the
        ''' same data type but reports on its own event with its own argument class.
        ''' </summary>
        Public Event GetUpdateBatchData_v002Completed As GetUpdateBatchData_v002CompletedEventHandler
        
        ''' <summary>
        ''' Receives completions of GetDownloadFileList_v001Async calls. Completions of the v002
        ''' list operation go to GetDownloadFileList_v002Completed.
        ''' </summary>
        Public Event GetDownloadFileList_v001Completed As GetDownloadFileList_v001CompletedEventHandler
        
        ''' <summary>
        ''' One subscription receives the completion of every CheckVersionAndGetInstaller_v001Async
        ''' call made on this instance. UserState is the way to tell those calls apart.
        ''' </summary>
        Public Event CheckVersionAndGetInstaller_v001Completed As CheckVersionAndGetInstaller_v001CompletedEventHandler
        
        ''' <summary>
        ''' Raised for the single-key check, with
        ''' CheckLicenseKeyByHardwareCode_v001CompletedEventArgs wrapping that call's Results.
        ''' </summary>
        Public Event CheckLicenseKeyByHardwareCode_v001Completed As CheckLicenseKeyByHardwareCode_v001CompletedEventHandler
        
        ''' <summary>
        ''' Raised with GetUpdateBatchData_v003CompletedEventArgs, a separate class from the v002
        ''' one, even though both operations return UpdateBatchData_v002.
        ''' </summary>
        Public Event GetUpdateBatchData_v003Completed As GetUpdateBatchData_v003CompletedEventHandler
        
        ''' <summary>
        ''' Raised for the version check that takes a single ProductID. The list form reports on
        ''' CheckVersionList_v001Completed.
        ''' </summary>
        Public Event CheckVersionListTest_v001Completed As CheckVersionListTest_v001CompletedEventHandler
        
        ''' <summary>
        ''' Raised with CheckVersionList_v001CompletedEventArgs built from the Results of a
        ''' ProductIDList request.
        ''' </summary>
        Public Event CheckVersionList_v001Completed As CheckVersionList_v001CompletedEventHandler
        
        ''' <summary>
        ''' Carries plain AsyncCompletedEventArgs, like the v001 completion report, because the
        ''' operation returns nothing.
        ''' </summary>
        Public Event SetUpdateCompleted_v002Completed As SetUpdateCompleted_v002CompletedEventHandler
        
        ''' <summary>
        ''' Raised with GetDownloadFileList_v002CompletedEventArgs, which is distinct from the v001
        ''' class although both operations return DownloadFile_v001 arrays.
        ''' </summary>
        Public Event GetDownloadFileList_v002Completed As GetDownloadFileList_v002CompletedEventHandler
        
        ''' <summary>
        ''' Raised when an array-returning license lookup by hardware codes finishes.
        ''' </summary>
        Public Event GetLicenseKeyByHardwareCode_v001Completed As GetLicenseKeyByHardwareCode_v001CompletedEventHandler
        
        ''' <summary>
        ''' Raised when a license lookup by customer number and URL finishes.
        ''' </summary>
        Public Event GetLicenseKeyByWebURL_v001Completed As GetLicenseKeyByWebURL_v001CompletedEventHandler
        
        ''' <summary>
        ''' Raised when a renewal request finishes, with
        ''' SetNewLicenseKeyByRequest_v001CompletedEventArgs wrapping the call's Results.
        ''' </summary>
        Public Event SetNewLicenseKeyByRequest_v001Completed As SetNewLicenseKeyByRequest_v001CompletedEventHandler
        
        ''' <summary>
        ''' The SOAP action, namespaces, literal use and wrapped style must match the service
        ''' contract, or the server rejects or misreads the request. The same applies to every
        ''' operation below.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://update.vendor.example/GetUpdateEXE_v001", RequestNamespace:="http://update.vendor.example/", ResponseNamespace:="http://update.vendor.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUpdateEXE_v001(ByVal HardwareCode As String, ByVal HardwareOptionalCode As String, ByVal HardwareHostName As String, ByVal HardwareUserName As String, ByVal ProductID As Integer, ByVal ActiveVersion As String) As UpdateEXE_v001
            ' The operation name and the order of the argument array must match this method's
            ' parameter list, because values are serialized by position. results(0) carries the
            ' return value.
            Dim results() As Object = Me.Invoke("GetUpdateEXE_v001", New Object() {HardwareCode, HardwareOptionalCode, HardwareHostName, HardwareUserName, ProductID, ActiveVersion})
            ' When results(0) is Nothing, CType returns Nothing rather than throwing, so callers
            ' should test the returned object before using it. A value of another type makes CType
            ' throw InvalidCastException.
            Return CType(results(0),UpdateEXE_v001)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so the Completed handler cannot tell this call apart from
        ''' other calls started the same way.
        ''' </summary>
        Public Overloads Sub GetUpdateEXE_v001Async(ByVal HardwareCode As String, ByVal HardwareOptionalCode As String, ByVal HardwareHostName As String, ByVal HardwareUserName As String, ByVal ProductID As Integer, ByVal ActiveVersion As String)
            ' Delegates to the userState overload, so both overloads share one completion path and
            ' one event.
            Me.GetUpdateEXE_v001Async(HardwareCode, HardwareOptionalCode, HardwareHostName, HardwareUserName, ProductID, ActiveVersion, Nothing)
        End Sub
        
        ''' <summary>
        ''' The result arrives through GetUpdateEXE_v001Completed, posted to the context that
        ''' started the call. When the call is started from a Windows Forms UI thread, the handler
        ''' runs on that thread.
        ''' </summary>
        Public Overloads Sub GetUpdateEXE_v001Async(ByVal HardwareCode As String, ByVal HardwareOptionalCode As String, ByVal HardwareHostName As String, ByVal HardwareUserName As String, ByVal ProductID As Integer, ByVal ActiveVersion As String, ByVal userState As Object)
            ' Binds the handler only on the first async call; later calls reuse the same delegate.
            If (Me.GetUpdateEXE_v001OperationCompleted Is Nothing) Then
                ' AddressOf binds the delegate to this instance, so the event is raised on the
                ' Update object that started the call.
                Me.GetUpdateEXE_v001OperationCompleted = AddressOf Me.OnGetUpdateEXE_v001OperationCompleted
            End If
            ' Returns at once, before the server answers. These arguments are strings and an
            ' Integer passed ByVal, so later changes to the caller's variables do not reach this
            ' array. userState is not sent to the server; it comes back as invokeArgs.UserState in
            ' the handler.
            Me.InvokeAsync("GetUpdateEXE_v001", New Object() {HardwareCode, HardwareOptionalCode, HardwareHostName, HardwareUserName, ProductID, ActiveVersion}, Me.GetUpdateEXE_v001OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Failures and cancellation are not thrown here. They reach subscribers through the Error
        ''' and Cancelled values of the event arguments.
        ''' </summary>
        Private Sub OnGetUpdateEXE_v001OperationCompleted(ByVal arg As Object)
            ' GetUpdateEXE_v001CompletedEvent is the backing field VB declares for the event.
            ' Nothing means no subscribers, and the result is then dropped.
            If (Not (Me.GetUpdateEXE_v001CompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs, so this cast matches
                ' what the protocol supplies. Any other object would make CType throw.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed to the typed arguments in the
                ' order their constructor takes them. RaiseEvent runs the subscribers
                ' synchronously on the thread that received the posted callback.
                RaiseEvent GetUpdateEXE_v001Completed(Me, New GetUpdateEXE_v001CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends the local web path and database connection values for one product on one machine,
        ''' which the two hardware codes identify. The Integer the server returns is passed back to
        ''' the caller unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://update.vendor.example/setLocalBatchData_v001", RequestNamespace:="http://update.vendor.example/", ResponseNamespace:="http://update.vendor.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function setLocalBatchData_v001(ByVal HardwareCode As String, ByVal HardwareOptionalCode As String, ByVal ProductID As Integer, ByVal LocalWebPath As String, ByVal DatabaseServer As String, ByVal DatabaseName As String, ByVal DatabaseUsername As String, ByVal DatabasePassword As String) As Integer
            ' Eight values in declared order. Swapping two string arguments still compiles but
            ' sends each value under the wrong element name.
            Dim results() As Object = Me.Invoke("setLocalBatchData_v001", New Object() {HardwareCode, HardwareOptionalCode, ProductID, LocalWebPath, DatabaseServer, DatabaseName, DatabaseUsername, DatabasePassword})
            ' In VB, CType(Nothing, Integer) yields 0, so a missing return value could not be told
            ' apart from a real 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Same eight values as the blocking call, with Nothing as userState.
        ''' </summary>
        Public Overloads Sub setLocalBatchData_v001Async(ByVal HardwareCode As String, ByVal HardwareOptionalCode As String, ByVal ProductID As Integer, ByVal LocalWebPath As String, ByVal DatabaseServer As String, ByVal DatabaseName As String, ByVal DatabaseUsername As String, ByVal DatabasePassword As String)
            Me.setLocalBatchData_v001Async(HardwareCode, HardwareOptionalCode, ProductID, LocalWebPath, DatabaseServer, DatabaseName, DatabaseUsername, DatabasePassword, Nothing)
        End Sub
        
        ''' <summary>
        ''' The eight values here and the eight in the blocking method are listed separately. Both
        ''' lists must keep the same order, or the async form would send values under different
        ''' element names than the blocking form.
        ''' </summary>
        Public Overloads Sub setLocalBatchData_v001Async(ByVal HardwareCode As String, ByVal HardwareOptionalCode As String, ByVal ProductID As Integer, ByVal LocalWebPath As String, ByVal DatabaseServer As String, ByVal DatabaseName As String, ByVal DatabaseUsername As String, ByVal DatabasePassword As String, ByVal userState As Object)
            If (Me.setLocalBatchData_v001OperationCompleted Is Nothing) Then
                Me.setLocalBatchData_v001OperationCompleted = AddressOf Me.OnsetLocalBatchData_v001OperationCompleted
            End If
            ' userState comes last and stays on the client; only the eight operation values are
            ' placed in the request array.
            Me.InvokeAsync("setLocalBatchData_v001", New Object() {HardwareCode, HardwareOptionalCode, ProductID, LocalWebPath, DatabaseServer, DatabaseName, DatabaseUsername, DatabasePassword}, Me.setLocalBatchData_v001OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' With no subscriber, the completion is dropped, and any error is dropped with it, since
        ''' nothing is thrown here.
        ''' </summary>
        Private Sub OnsetLocalBatchData_v001OperationCompleted(ByVal arg As Object)
            If (Not (Me.setLocalBatchData_v001CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent setLocalBatchData_v001Completed(Me, New setLocalBatchData_v001CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns no value, but Invoke still waits for the server's reply and throws on a SOAP
        ''' fault.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://update.vendor.example/SetUpdateCompleted_v001", RequestNamespace:="http://update.vendor.example/", ResponseNamespace:="http://update.vendor.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SetUpdateCompleted_v001(ByVal HardwareCode As String, ByVal HardwareOptionalCode As String, ByVal ProductID As Integer, ByVal NewVersion As String)
            ' Invoke's result array is ignored, because the operation declares no return value.
            Me.Invoke("SetUpdateCompleted_v001", New Object() {HardwareCode, HardwareOptionalCode, ProductID, NewVersion})
        End Sub
        
        ''' <summary>
        ''' Without a subscriber to SetUpdateCompleted_v001Completed, a server failure on this call
        ''' goes unseen, because the handler drops completions when no one is listening.
        ''' </summary>
        Public Overloads Sub SetUpdateCompleted_v001Async(ByVal HardwareCode As String, ByVal HardwareOptionalCode As String, ByVal ProductID As Integer, ByVal NewVersion As String)
            Me.SetUpdateCompleted_v001Async(HardwareCode, HardwareOptionalCode, ProductID, NewVersion, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState identifies this report in the completion event and is the value CancelAsync
        ''' matches against.
        ''' </summary>
        Public Overloads Sub SetUpdateCompleted_v001Async(ByVal HardwareCode As String, ByVal HardwareOptionalCode As String, ByVal ProductID As Integer, ByVal NewVersion As String, ByVal userState As Object)
            If (Me.SetUpdateCompleted_v001OperationCompleted Is Nothing) Then
                Me.SetUpdateCompleted_v001OperationCompleted = AddressOf Me.OnSetUpdateCompleted_v001OperationCompleted
            End If
            ' Sends two hardware codes, the product ID and the new version text, in the same order
            ' as the blocking method.
            Me.InvokeAsync("SetUpdateCompleted_v001", New Object() {HardwareCode, HardwareOptionalCode, ProductID, NewVersion}, Me.SetUpdateCompleted_v001OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Unlike the result-returning handlers, this one passes nothing from Results to its event.
        ''' </summary>
        Private Sub OnSetUpdateCompleted_v001OperationCompleted(ByVal arg As Object)
            If (Not (Me.SetUpdateCompleted_v001CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No result to carry, so the plain AsyncCompletedEventArgs is used instead of a
                ' typed class.
                RaiseEvent SetUpdateCompleted_v001Completed(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Identifies the machine by HardwareCode and HardwareOptionalCode alone, with no product
        ''' or version.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://update.vendor.example/GetUpdateBatchData_v002", RequestNamespace:="http://update.vendor.example/", ResponseNamespace:="http://update.vendor.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUpdateBatchData_v002(ByVal HardwareCode As String, ByVal HardwareOptionalCode As String) As UpdateBatchData_v002
            Dim results() As Object = Me.Invoke("GetUpdateBatchData_v002", New Object() {HardwareCode, HardwareOptionalCode})
            ' Nothing in results(0) comes back to the caller as Nothing.
            Return CType(results(0),UpdateBatchData_v002)
        End Function
        
        Public Overloads Sub GetUpdateBatchData_v002Async(ByVal HardwareCode As String, ByVal HardwareOptionalCode As String)
            Me.GetUpdateBatchData_v002Async(HardwareCode, HardwareOptionalCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion goes to GetUpdateBatchData_v002Completed. Calls to
        ''' GetUpdateBatchData_v003Async never land on that event.
        ''' </summary>
        Public Overloads Sub GetUpdateBatchData_v002Async(ByVal HardwareCode As String, ByVal HardwareOptionalCode As String, ByVal userState As Object)
            If (Me.GetUpdateBatchData_v002OperationCompleted Is Nothing) Then
                Me.GetUpdateBatchData_v002OperationCompleted = AddressOf Me.OnGetUpdateBatchData_v002OperationCompleted
            End If
            ' A two-element array: HardwareCode first, then HardwareOptionalCode.
            Me.InvokeAsync("GetUpdateBatchData_v002", New Object() {HardwareCode, HardwareOptionalCode}, Me.GetUpdateBatchData_v002OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUpdateBatchData_v002OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUpdateBatchData_v002CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array goes to GetUpdateBatchData_v002CompletedEventArgs, not to the
                ' v003 class, even though the payload type is the same.
                RaiseEvent GetUpdateBatchData_v002Completed(Me, New GetUpdateBatchData_v002CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' IsNullable:=false means array items are written without nil markers. The returned array
        ''' itself can still be Nothing or empty, so check it before indexing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://update.vendor.example/GetDownloadFileList_v001", RequestNamespace:="http://update.vendor.example/", ResponseNamespace:="http://update.vendor.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDownloadFileList_v001(ByVal HardwareProductVersionID As Integer) As <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> DownloadFile_v001()
            ' HardwareProductVersionID is the only value sent, as a single integer element named
            ' after the parameter.
            Dim results() As Object = Me.Invoke("GetDownloadFileList_v001", New Object() {HardwareProductVersionID})
            ' The cast succeeds only for a DownloadFile_v001 array. A Nothing result passes
            ' through as Nothing.
            Return CType(results(0),DownloadFile_v001())
        End Function
        
        Public Overloads Sub GetDownloadFileList_v001Async(ByVal HardwareProductVersionID As Integer)
            Me.GetDownloadFileList_v001Async(HardwareProductVersionID, Nothing)
        End Sub
        
        ''' <summary>
        ''' The Completed event for this call carries the same DownloadFile_v001 array that the
        ''' blocking method returns, inside GetDownloadFileList_v001CompletedEventArgs.
        ''' </summary>
        Public Overloads Sub GetDownloadFileList_v001Async(ByVal HardwareProductVersionID As Integer, ByVal userState As Object)
            If (Me.GetDownloadFileList_v001OperationCompleted Is Nothing) Then
                Me.GetDownloadFileList_v001OperationCompleted = AddressOf Me.OnGetDownloadFileList_v001OperationCompleted
            End If
            ' The integer is boxed into a one-element array; the blocking and async forms send the
            ' same single value.
            Me.InvokeAsync("GetDownloadFileList_v001", New Object() {HardwareProductVersionID}, Me.GetDownloadFileList_v001OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDownloadFileList_v001OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDownloadFileList_v001CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDownloadFileList_v001Completed(Me, New GetDownloadFileList_v001CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike GetUpdateEXE_v001, this operation sends no HardwareOptionalCode.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://update.vendor.example/CheckVersionAndGetInstaller_v001", RequestNamespace:="http://update.vendor.example/", ResponseNamespace:="http://update.vendor.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckVersionAndGetInstaller_v001(ByVal HardwareCode As String, ByVal HardwareHostName As String, ByVal HardwareUserName As String, ByVal ProductID As Integer, ByVal ActiveVersion As String) As VersionAndInstaller_v001
            ' Five values go out: hardware code, host name, user name, product ID and active
            ' version.
            Dim results() As Object = Me.Invoke("CheckVersionAndGetInstaller_v001", New Object() {HardwareCode, HardwareHostName, HardwareUserName, ProductID, ActiveVersion})
            ' One VersionAndInstaller_v001 object or Nothing; this operation does not return an
            ' array.
            Return CType(results(0),VersionAndInstaller_v001)
        End Function
        
        Public Overloads Sub CheckVersionAndGetInstaller_v001Async(ByVal HardwareCode As String, ByVal HardwareHostName As String, ByVal HardwareUserName As String, ByVal ProductID As Integer, ByVal ActiveVersion As String)
            Me.CheckVersionAndGetInstaller_v001Async(HardwareCode, HardwareHostName, HardwareUserName, ProductID, ActiveVersion, Nothing)
        End Sub
        
        ''' <summary>
        ''' Argument order here must match the blocking method's five values, since the request is
        ''' built by position.
        ''' </summary>
        Public Overloads Sub CheckVersionAndGetInstaller_v001Async(ByVal HardwareCode As String, ByVal HardwareHostName As String, ByVal HardwareUserName As String, ByVal ProductID As Integer, ByVal ActiveVersion As String, ByVal userState As Object)
            If (Me.CheckVersionAndGetInstaller_v001OperationCompleted Is Nothing) Then
                Me.CheckVersionAndGetInstaller_v001OperationCompleted = AddressOf Me.OnCheckVersionAndGetInstaller_v001OperationCompleted
            End If
            ' userState is kept on the client for the Completed event and for CancelAsync; it is
            ' not part of the five sent values.
            Me.InvokeAsync("CheckVersionAndGetInstaller_v001", New Object() {HardwareCode, HardwareHostName, HardwareUserName, ProductID, ActiveVersion}, Me.CheckVersionAndGetInstaller_v001OperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckVersionAndGetInstaller_v001OperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckVersionAndGetInstaller_v001CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is handed over whole to
                ' CheckVersionAndGetInstaller_v001CompletedEventArgs.
                RaiseEvent CheckVersionAndGetInstaller_v001Completed(Me, New CheckVersionAndGetInstaller_v001CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a single LicenseKey_v001; GetLicenseKeyByHardwareCode_v001 below returns an
        ''' array of the same type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://update.vendor.example/CheckLicenseKeyByHardwareCode_v001", RequestNamespace:="http://update.vendor.example/", ResponseNamespace:="http://update.vendor.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckLicenseKeyByHardwareCode_v001(ByVal HardwareCode As String, ByVal HardwareOptionalCode As String, ByVal HardwareHostName As String, ByVal HardwareUserName As String, ByVal strLicenseKey As String) As LicenseKey_v001
            ' strLicenseKey is the key text to check. It goes out as the fifth value, after the
            ' host and user names.
            Dim results() As Object = Me.Invoke("CheckLicenseKeyByHardwareCode_v001", New Object() {HardwareCode, HardwareOptionalCode, HardwareHostName, HardwareUserName, strLicenseKey})
            ' One LicenseKey_v001, or Nothing when results(0) is Nothing.
            Return CType(results(0),LicenseKey_v001)
        End Function
        
        Public Overloads Sub CheckLicenseKeyByHardwareCode_v001Async(ByVal HardwareCode As String, ByVal HardwareOptionalCode As String, ByVal HardwareHostName As String, ByVal HardwareUserName As String, ByVal strLicenseKey As String)
            Me.CheckLicenseKeyByHardwareCode_v001Async(HardwareCode, HardwareOptionalCode, HardwareHostName, HardwareUserName, strLicenseKey, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is reported on CheckLicenseKeyByHardwareCode_v001Completed, not on the event
        ''' of the array lookup.
        ''' </summary>
        Public Overloads Sub CheckLicenseKeyByHardwareCode_v001Async(ByVal HardwareCode As String, ByVal HardwareOptionalCode As String, ByVal HardwareHostName As String, ByVal HardwareUserName As String, ByVal strLicenseKey As String, ByVal userState As Object)
            If (Me.CheckLicenseKeyByHardwareCode_v001OperationCompleted Is Nothing) Then
                Me.CheckLicenseKeyByHardwareCode_v001OperationCompleted = AddressOf Me.OnCheckLicenseKeyByHardwareCode_v001OperationCompleted
            End If
            ' Five strings in the same order as the blocking call. Only userState is added outside
            ' the array.
            Me.InvokeAsync("CheckLicenseKeyByHardwareCode_v001", New Object() {HardwareCode, HardwareOptionalCode, HardwareHostName, HardwareUserName, strLicenseKey}, Me.CheckLicenseKeyByHardwareCode_v001OperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckLicenseKeyByHardwareCode_v001OperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckLicenseKeyByHardwareCode_v001CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckLicenseKeyByHardwareCode_v001Completed(Me, New CheckLicenseKeyByHardwareCode_v001CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends the host name where the v002 operation sends the optional code. It returns the
        ''' same UpdateBatchData_v002 type, so both results can be handled by the same code.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://update.vendor.example/GetUpdateBatchData_v003", RequestNamespace:="http://update.vendor.example/", ResponseNamespace:="http://update.vendor.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUpdateBatchData_v003(ByVal HardwareCode As String, ByVal HardwareHostName As String) As UpdateBatchData_v002
            ' A two-element array: HardwareCode, then HardwareHostName.
            Dim results() As Object = Me.Invoke("GetUpdateBatchData_v003", New Object() {HardwareCode, HardwareHostName})
            Return CType(results(0),UpdateBatchData_v002)
        End Function
        
        Public Overloads Sub GetUpdateBatchData_v003Async(ByVal HardwareCode As String, ByVal HardwareHostName As String)
            Me.GetUpdateBatchData_v003Async(HardwareCode, HardwareHostName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion lands on GetUpdateBatchData_v003Completed, whose argument class differs from
        ''' the v002 one.
        ''' </summary>
        Public Overloads Sub GetUpdateBatchData_v003Async(ByVal HardwareCode As String, ByVal HardwareHostName As String, ByVal userState As Object)
            If (Me.GetUpdateBatchData_v003OperationCompleted Is Nothing) Then
                Me.GetUpdateBatchData_v003OperationCompleted = AddressOf Me.OnGetUpdateBatchData_v003OperationCompleted
            End If
            Me.InvokeAsync("GetUpdateBatchData_v003", New Object() {HardwareCode, HardwareHostName}, Me.GetUpdateBatchData_v003OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUpdateBatchData_v003OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUpdateBatchData_v003CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps Results in GetUpdateBatchData_v003CompletedEventArgs.
                RaiseEvent GetUpdateBatchData_v003Completed(Me, New GetUpdateBatchData_v003CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameters as CheckVersionList_v001 below, except that this one sends a single
        ''' ProductID instead of a list.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://update.vendor.example/CheckVersionListTest_v001", RequestNamespace:="http://update.vendor.example/", ResponseNamespace:="http://update.vendor.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckVersionListTest_v001(ByVal HardwareCode As String, ByVal HardwareHostName As String, ByVal HardwareUserName As String, ByVal ProductID As Integer) As <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> Version_v001()
            ' Four values, the last of them a single ProductID as an Integer.
            Dim results() As Object = Me.Invoke("CheckVersionListTest_v001", New Object() {HardwareCode, HardwareHostName, HardwareUserName, ProductID})
            ' The result is still an array of Version_v001, which may hold zero, one or several
            ' entries, or may be Nothing.
            Return CType(results(0),Version_v001())
        End Function
        
        Public Overloads Sub CheckVersionListTest_v001Async(ByVal HardwareCode As String, ByVal HardwareHostName As String, ByVal HardwareUserName As String, ByVal ProductID As Integer)
            Me.CheckVersionListTest_v001Async(HardwareCode, HardwareHostName, HardwareUserName, ProductID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion goes to CheckVersionListTest_v001Completed with its own argument class.
        ''' </summary>
        Public Overloads Sub CheckVersionListTest_v001Async(ByVal HardwareCode As String, ByVal HardwareHostName As String, ByVal HardwareUserName As String, ByVal ProductID As Integer, ByVal userState As Object)
            If (Me.CheckVersionListTest_v001OperationCompleted Is Nothing) Then
                Me.CheckVersionListTest_v001OperationCompleted = AddressOf Me.OnCheckVersionListTest_v001OperationCompleted
            End If
            Me.InvokeAsync("CheckVersionListTest_v001", New Object() {HardwareCode, HardwareHostName, HardwareUserName, ProductID}, Me.CheckVersionListTest_v001OperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckVersionListTest_v001OperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckVersionListTest_v001CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckVersionListTest_v001Completed(Me, New CheckVersionListTest_v001CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ProductIDList is serialized as an XML array in the request. One call returns a
        ''' Version_v001 array; check it for Nothing or empty before indexing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://update.vendor.example/CheckVersionList_v001", RequestNamespace:="http://update.vendor.example/", ResponseNamespace:="http://update.vendor.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckVersionList_v001(ByVal HardwareCode As String, ByVal HardwareHostName As String, ByVal HardwareUserName As String, ByVal ProductIDList() As Integer) As <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> Version_v001()
            ' Example: a ProductIDList holding two IDs is serialized as one element containing an
            ' int item for each entry. An empty array yields no items.
            Dim results() As Object = Me.Invoke("CheckVersionList_v001", New Object() {HardwareCode, HardwareHostName, HardwareUserName, ProductIDList})
            ' The cast requires a Version_v001 array. A Nothing result comes back as Nothing.
            Return CType(results(0),Version_v001())
        End Function
        
        Public Overloads Sub CheckVersionList_v001Async(ByVal HardwareCode As String, ByVal HardwareHostName As String, ByVal HardwareUserName As String, ByVal ProductIDList() As Integer)
            Me.CheckVersionList_v001Async(HardwareCode, HardwareHostName, HardwareUserName, ProductIDList, Nothing)
        End Sub
        
        ''' <summary>
        ''' The ProductIDList array is passed on with the three strings; userState is not sent.
        ''' </summary>
        Public Overloads Sub CheckVersionList_v001Async(ByVal HardwareCode As String, ByVal HardwareHostName As String, ByVal HardwareUserName As String, ByVal ProductIDList() As Integer, ByVal userState As Object)
            If (Me.CheckVersionList_v001OperationCompleted Is Nothing) Then
                Me.CheckVersionList_v001OperationCompleted = AddressOf Me.OnCheckVersionList_v001OperationCompleted
            End If
            Me.InvokeAsync("CheckVersionList_v001", New Object() {HardwareCode, HardwareHostName, HardwareUserName, ProductIDList}, Me.CheckVersionList_v001OperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckVersionList_v001OperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckVersionList_v001CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps Results in CheckVersionList_v001CompletedEventArgs, a class separate from
                ' the test operation's.
                RaiseEvent CheckVersionList_v001Completed(Me, New CheckVersionList_v001CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Identifies the record by one HardwareProductVersionID, where SetUpdateCompleted_v001
        ''' sends hardware codes, product and version.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://update.vendor.example/SetUpdateCompleted_v002", RequestNamespace:="http://update.vendor.example/", ResponseNamespace:="http://update.vendor.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SetUpdateCompleted_v002(ByVal HardwareProductVersionID As Integer)
            ' Sends one integer, and the reply array is ignored because there is no return value.
            Me.Invoke("SetUpdateCompleted_v002", New Object() {HardwareProductVersionID})
        End Sub
        
        Public Overloads Sub SetUpdateCompleted_v002Async(ByVal HardwareProductVersionID As Integer)
            Me.SetUpdateCompleted_v002Async(HardwareProductVersionID, Nothing)
        End Sub
        
        ''' <summary>
        ''' The Completed event for this call carries no result; Error and Cancelled are its only
        ''' outcome values.
        ''' </summary>
        Public Overloads Sub SetUpdateCompleted_v002Async(ByVal HardwareProductVersionID As Integer, ByVal userState As Object)
            If (Me.SetUpdateCompleted_v002OperationCompleted Is Nothing) Then
                Me.SetUpdateCompleted_v002OperationCompleted = AddressOf Me.OnSetUpdateCompleted_v002OperationCompleted
            End If
            ' Only HardwareProductVersionID is sent, boxed into a one-element array.
            Me.InvokeAsync("SetUpdateCompleted_v002", New Object() {HardwareProductVersionID}, Me.SetUpdateCompleted_v002OperationCompleted, userState)
        End Sub
        
        Private Sub OnSetUpdateCompleted_v002OperationCompleted(ByVal arg As Object)
            If (Not (Me.SetUpdateCompleted_v002CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Uses AsyncCompletedEventArgs directly, like the v001 report, because there is
                ' nothing to return.
                RaiseEvent SetUpdateCompleted_v002Completed(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same result type as GetDownloadFileList_v001, but the parameter is named
        ''' ProductVersionID. With literal wrapped style, that name becomes the request element, so
        ''' the two cannot be swapped.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://update.vendor.example/GetDownloadFileList_v002", RequestNamespace:="http://update.vendor.example/", ResponseNamespace:="http://update.vendor.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDownloadFileList_v002(ByVal ProductVersionID As Integer) As <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> DownloadFile_v001()
            ' Same single-integer request shape as v001, but sent with the v002 SOAP action and
            ' operation name.
            Dim results() As Object = Me.Invoke("GetDownloadFileList_v002", New Object() {ProductVersionID})
            ' Cast to the same DownloadFile_v001 array type that v001 returns.
            Return CType(results(0),DownloadFile_v001())
        End Function
        
        Public Overloads Sub GetDownloadFileList_v002Async(ByVal ProductVersionID As Integer)
            Me.GetDownloadFileList_v002Async(ProductVersionID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion goes to GetDownloadFileList_v002Completed, so a v001 subscriber does not see
        ''' it.
        ''' </summary>
        Public Overloads Sub GetDownloadFileList_v002Async(ByVal ProductVersionID As Integer, ByVal userState As Object)
            If (Me.GetDownloadFileList_v002OperationCompleted Is Nothing) Then
                Me.GetDownloadFileList_v002OperationCompleted = AddressOf Me.OnGetDownloadFileList_v002OperationCompleted
            End If
            Me.InvokeAsync("GetDownloadFileList_v002", New Object() {ProductVersionID}, Me.GetDownloadFileList_v002OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDownloadFileList_v002OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDownloadFileList_v002CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps Results in GetDownloadFileList_v002CompletedEventArgs.
                RaiseEvent GetDownloadFileList_v002Completed(Me, New GetDownloadFileList_v002CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Array result with non-nillable items; an empty or Nothing result must be handled before
        ''' indexing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://update.vendor.example/GetLicenseKeyByHardwareCode_v001", RequestNamespace:="http://update.vendor.example/", ResponseNamespace:="http://update.vendor.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLicenseKeyByHardwareCode_v001(ByVal HardwareCode As String, ByVal HardwareOptionalCode As String) As <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> LicenseKey_v001()
            ' Only the two hardware codes are sent. Host and user names, which
            ' CheckLicenseKeyByHardwareCode_v001 sends, are not part of this lookup.
            Dim results() As Object = Me.Invoke("GetLicenseKeyByHardwareCode_v001", New Object() {HardwareCode, HardwareOptionalCode})
            ' CType checks only that the result is a LicenseKey_v001 array; what the array holds
            ' is whatever came back in the response.
            Return CType(results(0),LicenseKey_v001())
        End Function
        
        Public Overloads Sub GetLicenseKeyByHardwareCode_v001Async(ByVal HardwareCode As String, ByVal HardwareOptionalCode As String)
            Me.GetLicenseKeyByHardwareCode_v001Async(HardwareCode, HardwareOptionalCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion arrives on GetLicenseKeyByHardwareCode_v001Completed, separate from the
        ''' single-key check's event.
        ''' </summary>
        Public Overloads Sub GetLicenseKeyByHardwareCode_v001Async(ByVal HardwareCode As String, ByVal HardwareOptionalCode As String, ByVal userState As Object)
            If (Me.GetLicenseKeyByHardwareCode_v001OperationCompleted Is Nothing) Then
                Me.GetLicenseKeyByHardwareCode_v001OperationCompleted = AddressOf Me.OnGetLicenseKeyByHardwareCode_v001OperationCompleted
            End If
            Me.InvokeAsync("GetLicenseKeyByHardwareCode_v001", New Object() {HardwareCode, HardwareOptionalCode}, Me.GetLicenseKeyByHardwareCode_v001OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLicenseKeyByHardwareCode_v001OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLicenseKeyByHardwareCode_v001CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLicenseKeyByHardwareCode_v001Completed(Me, New GetLicenseKeyByHardwareCode_v001CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes an integer customer number and a URL instead of hardware codes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://update.vendor.example/GeiArjhdqvPcwUsLikOMC_s415", RequestNamespace:="http://update.vendor.example/", ResponseNamespace:="http://update.vendor.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLicenseKeyByWebURL_v001(ByVal CustomerNumber As Integer, ByVal WebURL As String) As LicenseKey_v001
            ' CustomerNumber goes first as an integer element, and WebURL second as text.
            Dim results() As Object = Me.Invoke("GeiArjhdqvPcwUsLikOMC_s415", New Object() {CustomerNumber, WebURL})
            ' One LicenseKey_v001, or Nothing when results(0) is Nothing.
            Return CType(results(0),LicenseKey_v001)
        End Function
        
        Public Overloads Sub GetLicenseKeyByWebURL_v001Async(ByVal CustomerNumber As Integer, ByVal WebURL As String)
            Me.GetLicenseKeyByWebURL_v001Async(CustomerNumber, WebURL, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion goes to GetLicenseKeyByWebURL_v001Completed.
        ''' </summary>
        Public Overloads Sub GetLicenseKeyByWebURL_v001Async(ByVal CustomerNumber As Integer, ByVal WebURL As String, ByVal userState As Object)
            If (Me.GetLicenseKeyByWebURL_v001OperationCompleted Is Nothing) Then
                Me.GetLicenseKeyByWebURL_v001OperationCompleted = AddressOf Me.OnGetLicenseKeyByWebURL_v001OperationCompleted
            End If
            ' Two values in the same order as the blocking call; userState stays on the client.
            Me.InvokeAsync("GeiArjhdqvPcwUsLikOMC_s415", New Object() {CustomerNumber, WebURL}, Me.GetLicenseKeyByWebURL_v001OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLicenseKeyByWebURL_v001OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLicenseKeyByWebURL_v001CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLicenseKeyByWebURL_v001Completed(Me, New GetLicenseKeyByWebURL_v001CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The LicenseKeyReNew_v001 argument is serialized by XmlSerializer from its public
        ''' members.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://update.vendor.example/SetNewLicenseKeyByRequest_v001", RequestNamespace:="http://update.vendor.example/", ResponseNamespace:="http://update.vendor.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetNewLicenseKeyByRequest_v001(ByVal LicenseKeyReNew As LicenseKeyReNew_v001, ByVal WebURL As String) As LicenseKey_v001
            ' The renewal object is sent first and WebURL second. The object's public members
            ' become child elements of the first argument.
            Dim results() As Object = Me.Invoke("SetNewLicenseKeyByRequest_v001", New Object() {LicenseKeyReNew, WebURL})
            ' The answer is a LicenseKey_v001, the same type that the check and lookup operations
            ' return.
            Return CType(results(0),LicenseKey_v001)
        End Function
        
        Public Overloads Sub SetNewLicenseKeyByRequest_v001Async(ByVal LicenseKeyReNew As LicenseKeyReNew_v001, ByVal WebURL As String)
            Me.SetNewLicenseKeyByRequest_v001Async(LicenseKeyReNew, WebURL, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion arrives on SetNewLicenseKeyByRequest_v001Completed with that call's Results.
        ''' </summary>
        Public Overloads Sub SetNewLicenseKeyByRequest_v001Async(ByVal LicenseKeyReNew As LicenseKeyReNew_v001, ByVal WebURL As String, ByVal userState As Object)
            If (Me.SetNewLicenseKeyByRequest_v001OperationCompleted Is Nothing) Then
                Me.SetNewLicenseKeyByRequest_v001OperationCompleted = AddressOf Me.OnSetNewLicenseKeyByRequest_v001OperationCompleted
            End If
            ' The LicenseKeyReNew_v001 object is placed in the argument array with WebURL;
            ' userState is not sent.
            Me.InvokeAsync("SetNewLicenseKeyByRequest_v001", New Object() {LicenseKeyReNew, WebURL}, Me.SetNewLicenseKeyByRequest_v001OperationCompleted, userState)
        End Sub
        
        Private Sub OnSetNewLicenseKeyByRequest_v001OperationCompleted(ByVal arg As Object)
            If (Not (Me.SetNewLicenseKeyByRequest_v001CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SetNewLicenseKeyByRequest_v001Completed(Me, New SetNewLicenseKeyByRequest_v001CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Makes the base CancelAsync public. It cancels the outstanding call started with the same
        ''' userState, whose Completed event then reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Shadowing here changes only who can call the method; the cancelling itself is done
            ' by the base method. To cancel one particular call, start it with its own distinct
            ' userState object.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' True only for a URL whose host is the text "localhost" in any letter case and whose port
        ''' is 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing, or the String.Empty instance itself, returns False before any parsing is
            ' tried.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' Returning False here also keeps the Url setter's drop branch from firing while
                ' the base URL is still unset.
                Return false
            End If
            ' New Uri throws UriFormatException for a relative or malformed URL. Because the
            ' constructor calls this method, a bad settings value makes object creation fail.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Uri.Port reports the scheme default when no port is written. A localhost URL without
            ' a port therefore gets 80 over http or 443 over https, both below 1024, and the
            ' method returns False.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' Example: localhost on port 8080 passes both tests. A numeric loopback address
                ' fails the host test, because only the host name text is compared.
                Return true
            End If
            ' Reached for a remote host, or for localhost on a port below 1024.
            Return false
        End Function
    End Class
    
End Namespace
