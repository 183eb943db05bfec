' Wraps a SOAP update service so the program can call it as ordinary methods. lorlaRoApp sends
' requests for version and installer checks, connection-config and license lookups, product
' version lists, completion reports and download file lists, and the remaining classes carry the
' XML request and response payloads. Each operation has a blocking form built on Invoke, which
' returns the first element of the response array. It also has async overloads built on
' InvokeAsync, whose shared per-operation callback raises a Completed event with an event-args
' object that rethrows any failure when Result is read. Url and UseDefaultCredentials are shadowed
' so that credentials turned on implicitly for a localhost endpoint are turned off again when the
' client moves to another host.
Namespace ProductUpdate

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="lorlaRoAppSoap", [Namespace]:="http://update.vendor.example/")>  _
    Public Class lorlaRoApp
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' This and the next five fields each hold the completion callback for one async operation;
        ''' each stays Nothing until the first async call of its operation, which creates it once
        ''' and reuses it for every later call.
        ''' </summary>
        Private CheckVersionAndGetInstaller_v001OperationCompleted As System.Threading.SendOrPostCallback

        Private GetWebConnectionConfigBySystemCode_v001OperationCompleted As System.Threading.SendOrPostCallback

        Private CheckLicenseBySystemCodeAndHardwareCode_v001OperationCompleted As System.Threading.SendOrPostCallback

        Private CheckProductVersionList_v001OperationCompleted As System.Threading.SendOrPostCallback

        Private SetUpdateCompleted_v002OperationCompleted As System.Threading.SendOrPostCallback

        Private GetDownloadFileList_v002OperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' False only right after the constructor has enabled default credentials on its own for a
        ''' localhost URL; a remote URL in the constructor, or any assignment through the shadowed
        ''' UseDefaultCredentials, makes it True, and the Url setter then leaves credentials alone.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        Public Sub New()
            MyBase.New
            ' The endpoint comes from application settings, and assigning it through the shadowed
            ' Url property runs that setter once with an empty base URL, which never matches the
            ' local test.
            Me.Url = Global.WinInstaller.My.MySettings.Default.WinInstaller_ProductUpdate_Update
            ' A localhost URL on port 1024 or above counts as local, so the client sends the
            ' current Windows credentials there without being asked.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' The shadowed UseDefaultCredentials setter just set this flag to True, so
                ' resetting it must come after that assignment; in the other order the flag would
                ' stay True and a later move away from localhost would keep sending default
                ' credentials.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A remote starting URL is treated as an explicit choice, so later Url changes
                ' never alter the credentials setting.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' Shadows the base Url so a change of endpoint can undo credentials that were enabled
        ''' implicitly; code holding the object as the base type bypasses this logic.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' The old URL is tested before the new value is stored, and all three conditions
                ' must hold: the old URL is local, credentials were enabled implicitly, and the
                ' new URL is not local. For example, a client built for localhost on port 8080 has
                ' credentials True and the flag False, and moving it to a remote host turns
                ' credentials off. A malformed new value throws from the Uri constructor here,
                ' before anything is changed, but only when the first two conditions already hold.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property

        ''' <summary>
        ''' Any assignment, including False, counts as explicit, so after it the Url setter no
        ''' longer touches credentials.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        ''' <summary>
        ''' Each of these six events is raised, through the matching private callback, when an async
        ''' call of the same operation finishes, whether it succeeded, failed or was cancelled.
        ''' </summary>
        Public Event CheckVersionAndGetInstaller_v001Completed As CheckVersionAndGetInstaller_v001CompletedEventHandler

        Public Event GetWebConnectionConfigBySystemCode_v001Completed As GetWebConnectionConfigBySystemCode_v001CompletedEventHandler

        Public Event CheckLicenseBySystemCodeAndHardwareCode_v001Completed As CheckLicenseBySystemCodeAndHardwareCode_v001CompletedEventHandler

        Public Event CheckProductVersionList_v001Completed As CheckProductVersionList_v001CompletedEventHandler

        Public Event SetUpdateCompleted_v002Completed As SetUpdateCompleted_v002CompletedEventHandler

        Public Event GetDownloadFileList_v002Completed As GetDownloadFileList_v002CompletedEventHandler

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://update.vendor.example/CheckVersionAndGetInstaller_v001", RequestNamespace:="http://update.vendor.example/", ResponseNamespace:="http://update.vendor.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckVersionAndGetInstaller_v001(ByVal HardwareCode As String, ByVal HardwareHostName As String, ByVal HardwareUserName As String, ByVal ProductID As Integer, ByVal ActiveVersion As String) As VersionAndInstaller_v001
            ' Invoke blocks until the response arrives and maps the array to the request elements
            ' by position, so the array order must match the parameter order in the signature; a
            ' SOAP fault surfaces as an exception from this call.
            Dim results() As Object = Me.Invoke("CheckVersionAndGetInstaller_v001", New Object() {HardwareCode, HardwareHostName, HardwareUserName, ProductID, ActiveVersion})
            Return CType(results(0),VersionAndInstaller_v001)
        End Function

        Public Overloads Sub CheckVersionAndGetInstaller_v001Async(ByVal HardwareCode As String, ByVal HardwareHostName As String, ByVal HardwareUserName As String, ByVal ProductID As Integer, ByVal ActiveVersion As String)
            ' The short overload passes Nothing as userState, so such a call cannot be singled out
            ' later through CancelAsync.
            Me.CheckVersionAndGetInstaller_v001Async(HardwareCode, HardwareHostName, HardwareUserName, ProductID, ActiveVersion, Nothing)
        End Sub

        Public Overloads Sub CheckVersionAndGetInstaller_v001Async(ByVal HardwareCode As String, ByVal HardwareHostName As String, ByVal HardwareUserName As String, ByVal ProductID As Integer, ByVal ActiveVersion As String, ByVal userState As Object)
            ' The delegate is built on the first async call only and then reused, so every call of
            ' this operation ends in the same handler.
            If (Me.CheckVersionAndGetInstaller_v001OperationCompleted Is Nothing) Then
                Me.CheckVersionAndGetInstaller_v001OperationCompleted = AddressOf Me.OnCheckVersionAndGetInstaller_v001OperationCompleted
            End If
            ' InvokeAsync returns at once; when the call finishes, the stored callback runs with
            ' an InvokeCompletedEventArgs that carries the results, error, cancel flag and
            ' userState.
            Me.InvokeAsync("CheckVersionAndGetInstaller_v001", New Object() {HardwareCode, HardwareHostName, HardwareUserName, ProductID, ActiveVersion}, Me.CheckVersionAndGetInstaller_v001OperationCompleted, userState)
        End Sub

        Private Sub OnCheckVersionAndGetInstaller_v001OperationCompleted(ByVal arg As Object)
            ' With no subscribers the outcome is discarded, including any error, so callers of the
            ' async form must attach a handler first to learn about failures.
            If (Not (Me.CheckVersionAndGetInstaller_v001CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw results array is handed over unread; if the call failed it may hold
                ' nothing usable, and the event args only throw when Result is read.
                RaiseEvent CheckVersionAndGetInstaller_v001Completed(Me, New CheckVersionAndGetInstaller_v001CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://update.vendor.example/GetWebConnectionConfigBySystemCode_v001", RequestNamespace:="http://update.vendor.example/", ResponseNamespace:="http://update.vendor.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWebConnectionConfigBySystemCode_v001(ByVal SystemCode As String) As WebConnectionConfig_v001
            ' A single string is sent, and the first response element is cast to
            ' WebConnectionConfig_v001.
            Dim results() As Object = Me.Invoke("GetWebConnectionConfigBySystemCode_v001", New Object() {SystemCode})
            Return CType(results(0),WebConnectionConfig_v001)
        End Function

        Public Overloads Sub GetWebConnectionConfigBySystemCode_v001Async(ByVal SystemCode As String)
            ' Passes Nothing as userState, as the other short async overloads do.
            Me.GetWebConnectionConfigBySystemCode_v001Async(SystemCode, Nothing)
        End Sub

        Public Overloads Sub GetWebConnectionConfigBySystemCode_v001Async(ByVal SystemCode As String, ByVal userState As Object)
            ' Same lazy, once-only callback creation as the other operations.
            If (Me.GetWebConnectionConfigBySystemCode_v001OperationCompleted Is Nothing) Then
                Me.GetWebConnectionConfigBySystemCode_v001OperationCompleted = AddressOf Me.OnGetWebConnectionConfigBySystemCode_v001OperationCompleted
            End If
            Me.InvokeAsync("GetWebConnectionConfigBySystemCode_v001", New Object() {SystemCode}, Me.GetWebConnectionConfigBySystemCode_v001OperationCompleted, userState)
        End Sub

        Private Sub OnGetWebConnectionConfigBySystemCode_v001OperationCompleted(ByVal arg As Object)
            ' Raises the event only when a handler is attached; otherwise the outcome is lost.
            If (Not (Me.GetWebConnectionConfigBySystemCode_v001CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetWebConnectionConfigBySystemCode_v001Completed(Me, New GetWebConnectionConfigBySystemCode_v001CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://update.vendor.example/CheckLicenseBySystemCodeAndHardwareCode_v001", RequestNamespace:="http://update.vendor.example/", ResponseNamespace:="http://update.vendor.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckLicenseBySystemCodeAndHardwareCode_v001(ByVal HardwareCode As String, ByVal HardwareOptionalCode As String, ByVal HardwareHostName As String, ByVal HardwareUserName As String, ByVal SystemCode As String) As WebConnectionConfig_v001
            ' Sends five strings in the signature order and returns the same
            ' WebConnectionConfig_v001 shape as the config lookup, so both calls yield a SystemURL
            ' and an OnPremise flag.
            Dim results() As Object = Me.Invoke("CheckLicenseBySystemCodeAndHardwareCode_v001", New Object() {HardwareCode, HardwareOptionalCode, HardwareHostName, HardwareUserName, SystemCode})
            Return CType(results(0),WebConnectionConfig_v001)
        End Function

        Public Overloads Sub CheckLicenseBySystemCodeAndHardwareCode_v001Async(ByVal HardwareCode As String, ByVal HardwareOptionalCode As String, ByVal HardwareHostName As String, ByVal HardwareUserName As String, ByVal SystemCode As String)
            Me.CheckLicenseBySystemCodeAndHardwareCode_v001Async(HardwareCode, HardwareOptionalCode, HardwareHostName, HardwareUserName, SystemCode, Nothing)
        End Sub

        Public Overloads Sub CheckLicenseBySystemCodeAndHardwareCode_v001Async(ByVal HardwareCode As String, ByVal HardwareOptionalCode As String, ByVal HardwareHostName As String, ByVal HardwareUserName As String, ByVal SystemCode As String, ByVal userState As Object)
            ' The callback is created on first use and shared by later calls of this operation.
            If (Me.CheckLicenseBySystemCodeAndHardwareCode_v001OperationCompleted Is Nothing) Then
                Me.CheckLicenseBySystemCodeAndHardwareCode_v001OperationCompleted = AddressOf Me.OnCheckLicenseBySystemCodeAndHardwareCode_v001OperationCompleted
            End If
            Me.InvokeAsync("CheckLicenseBySystemCodeAndHardwareCode_v001", New Object() {HardwareCode, HardwareOptionalCode, HardwareHostName, HardwareUserName, SystemCode}, Me.CheckLicenseBySystemCodeAndHardwareCode_v001OperationCompleted, userState)
        End Sub

        Private Sub OnCheckLicenseBySystemCodeAndHardwareCode_v001OperationCompleted(ByVal arg As Object)
            ' Skips the cast and the event when nothing is subscribed.
            If (Not (Me.CheckLicenseBySystemCodeAndHardwareCode_v001CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckLicenseBySystemCodeAndHardwareCode_v001Completed(Me, New CheckLicenseBySystemCodeAndHardwareCode_v001CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://update.vendor.example/CheckProductVersionList_v001", RequestNamespace:="http://update.vendor.example/", ResponseNamespace:="http://update.vendor.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckProductVersionList_v001(ByVal HardwareCode As String, ByVal HardwareHostName As String, ByVal HardwareUserName As String, ByVal ProductIDList() As Integer) As <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ProductVersion_v001()
            ' The integer array travels as a wrapped list of elements inside the request; the
            ' response items are not marked nillable, per the XmlArrayItem setting on the return
            ' type.
            Dim results() As Object = Me.Invoke("CheckProductVersionList_v001", New Object() {HardwareCode, HardwareHostName, HardwareUserName, ProductIDList})
            ' The first response element is cast straight to the array type, so a response of
            ' another shape fails here with an InvalidCastException.
            Return CType(results(0),ProductVersion_v001())
        End Function

        Public Overloads Sub CheckProductVersionList_v001Async(ByVal HardwareCode As String, ByVal HardwareHostName As String, ByVal HardwareUserName As String, ByVal ProductIDList() As Integer)
            Me.CheckProductVersionList_v001Async(HardwareCode, HardwareHostName, HardwareUserName, ProductIDList, Nothing)
        End Sub

        Public Overloads Sub CheckProductVersionList_v001Async(ByVal HardwareCode As String, ByVal HardwareHostName As String, ByVal HardwareUserName As String, ByVal ProductIDList() As Integer, ByVal userState As Object)
            ' Lazily creates this operation's completion callback, as the other async overloads
            ' do.
            If (Me.CheckProductVersionList_v001OperationCompleted Is Nothing) Then
                Me.CheckProductVersionList_v001OperationCompleted = AddressOf Me.OnCheckProductVersionList_v001OperationCompleted
            End If
            Me.InvokeAsync("CheckProductVersionList_v001", New Object() {HardwareCode, HardwareHostName, HardwareUserName, ProductIDList}, Me.CheckProductVersionList_v001OperationCompleted, userState)
        End Sub

        Private Sub OnCheckProductVersionList_v001OperationCompleted(ByVal arg As Object)
            ' No subscribers means the callback does nothing with the finished call.
            If (Not (Me.CheckProductVersionList_v001CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckProductVersionList_v001Completed(Me, New CheckProductVersionList_v001CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://update.vendor.example/SetUpdateCompleted_v002", RequestNamespace:="http://update.vendor.example/", ResponseNamespace:="http://update.vendor.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SetUpdateCompleted_v002(ByVal HardwareProductVersionID As Integer)
            ' The operation has no return value, so the array returned by Invoke is ignored;
            ' success is only the absence of an exception.
            Me.Invoke("SetUpdateCompleted_v002", New Object() {HardwareProductVersionID})
        End Sub

        Public Overloads Sub SetUpdateCompleted_v002Async(ByVal HardwareProductVersionID As Integer)
            Me.SetUpdateCompleted_v002Async(HardwareProductVersionID, Nothing)
        End Sub

        Public Overloads Sub SetUpdateCompleted_v002Async(ByVal HardwareProductVersionID As Integer, ByVal userState As Object)
            ' Created once, on the first async call of this operation.
            If (Me.SetUpdateCompleted_v002OperationCompleted Is Nothing) Then
                Me.SetUpdateCompleted_v002OperationCompleted = AddressOf Me.OnSetUpdateCompleted_v002OperationCompleted
            End If
            Me.InvokeAsync("SetUpdateCompleted_v002", New Object() {HardwareProductVersionID}, Me.SetUpdateCompleted_v002OperationCompleted, userState)
        End Sub

        Private Sub OnSetUpdateCompleted_v002OperationCompleted(ByVal arg As Object)
            If (Not (Me.SetUpdateCompleted_v002CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' With nothing to return, the plain AsyncCompletedEventArgs is used, so handlers
                ' inspect only Error, Cancelled and UserState.
                RaiseEvent SetUpdateCompleted_v002Completed(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://update.vendor.example/GetDownloadFileList_v002", RequestNamespace:="http://update.vendor.example/", ResponseNamespace:="http://update.vendor.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDownloadFileList_v002(ByVal ProductVersionID As Integer) As <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> DownloadFile_v001()
            ' Takes one integer and casts the first response element to an array of
            ' DownloadFile_v001, each with its file bytes already decoded from base64.
            Dim results() As Object = Me.Invoke("GetDownloadFileList_v002", New Object() {ProductVersionID})
            Return CType(results(0),DownloadFile_v001())
        End Function

        Public Overloads Sub GetDownloadFileList_v002Async(ByVal ProductVersionID As Integer)
            Me.GetDownloadFileList_v002Async(ProductVersionID, Nothing)
        End Sub

        Public Overloads Sub GetDownloadFileList_v002Async(ByVal ProductVersionID As Integer, ByVal userState As Object)
            ' The same lazily built, reused callback pattern as the other operations.
            If (Me.GetDownloadFileList_v002OperationCompleted Is Nothing) Then
                Me.GetDownloadFileList_v002OperationCompleted = AddressOf Me.OnGetDownloadFileList_v002OperationCompleted
            End If
            Me.InvokeAsync("GetDownloadFileList_v002", New Object() {ProductVersionID}, Me.GetDownloadFileList_v002OperationCompleted, userState)
        End Sub

        Private Sub OnGetDownloadFileList_v002OperationCompleted(ByVal arg As Object)
            ' Raises the event only if a handler is attached.
            If (Not (Me.GetDownloadFileList_v002CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDownloadFileList_v002Completed(Me, New GetDownloadFileList_v002CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Passes the userState straight to the base class, which cancels the pending call started
        ''' with that same userState object.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

    ''' <summary>
    ''' Holds the answer to a version-and-installer check: whether the hardware was found, the
    ''' version text, a force flag, and the installer's file name and bytes; the XmlSerializer fills
    ''' it through the public properties.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://update.vendor.example/")>  _
    Public Class VersionAndInstaller_v001

        ''' <summary>
        ''' Backing fields for the public properties below; Boolean fields default to False and the
        ''' others to Nothing when the response omits the element.
        ''' </summary>
        Private errorHardwareNotFoundField As Boolean

        Private productVersionTextField As String

        Private hardwareProductVersionForceField As Boolean

        Private installerFileNameField As String

        Private installerContentField() As Byte

        Public Property ErrorHardwareNotFound() As Boolean
            Get
                Return Me.errorHardwareNotFoundField
            End Get
            Set
                Me.errorHardwareNotFoundField = value
            End Set
        End Property

        Public Property ProductVersionText() As String
            Get
                Return Me.productVersionTextField
            End Get
            Set
                Me.productVersionTextField = value
            End Set
        End Property

        Public Property HardwareProductVersionForce() As Boolean
            Get
                Return Me.hardwareProductVersionForceField
            End Get
            Set
                Me.hardwareProductVersionForceField = value
            End Set
        End Property

        Public Property InstallerFileName() As String
            Get
                Return Me.installerFileNameField
            End Get
            Set
                Me.installerFileNameField = value
            End Set
        End Property

        ''' <summary>
        ''' The bytes are sent as base64 text, which is about a third larger than the raw data; for
        ''' example, 3 bytes become 4 characters, so a 3 MB installer arrives as about 4 MB of XML
        ''' text.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Property InstallerContent() As Byte()
            Get
                Return Me.installerContentField
            End Get
            Set
                Me.installerContentField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Describes one file of a download list, with its name, a subfolder string and its contents;
    ''' instances come back from the download file list operation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://update.vendor.example/")>  _
    Public Class DownloadFile_v001

        Private fileNameField As String

        Private subFolderField As String

        Private contentField() As Byte

        Public Property FileName() As String
            Get
                Return Me.fileNameField
            End Get
            Set
                Me.fileNameField = value
            End Set
        End Property

        Public Property SubFolder() As String
            Get
                Return Me.subFolderField
            End Get
            Set
                Me.subFolderField = value
            End Set
        End Property

        ''' <summary>
        ''' The contents are base64-encoded in the XML and decoded into this array, so the whole
        ''' file is held in memory at once.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Property Content() As Byte()
            Get
                Return Me.contentField
            End Get
            Set
                Me.contentField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One row of the product version list: identifiers, display texts and a download size.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://update.vendor.example/")>  _
    Public Class ProductVersion_v001

        ''' <summary>
        ''' HardwareProductVersionID has the same name and Integer type as the parameter of the
        ''' update-completed report operation.
        ''' </summary>
        Private hardwareProductVersionIDField As Integer

        Private productIDField As Integer

        Private productTextField As String

        Private productVersionIDField As Integer

        Private productVersionTextField As String

        Private downloadSizeField As Long

        Public Property HardwareProductVersionID() As Integer
            Get
                Return Me.hardwareProductVersionIDField
            End Get
            Set
                Me.hardwareProductVersionIDField = value
            End Set
        End Property

        Public Property ProductID() As Integer
            Get
                Return Me.productIDField
            End Get
            Set
                Me.productIDField = value
            End Set
        End Property

        Public Property ProductText() As String
            Get
                Return Me.productTextField
            End Get
            Set
                Me.productTextField = value
            End Set
        End Property

        Public Property ProductVersionID() As Integer
            Get
                Return Me.productVersionIDField
            End Get
            Set
                Me.productVersionIDField = value
            End Set
        End Property

        Public Property ProductVersionText() As String
            Get
                Return Me.productVersionTextField
            End Get
            Set
                Me.productVersionTextField = value
            End Set
        End Property

        ''' <summary>
        ''' The size is a Long, so values above Integer's limit of 2147483647 still fit.
        ''' </summary>
        Public Property DownloadSize() As Long
            Get
                Return Me.downloadSizeField
            End Get
            Set
                Me.downloadSizeField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Returned by both the config lookup and the license check, and carries a URL string and an
    ''' on-premise flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://update.vendor.example/")>  _
    Public Class WebConnectionConfig_v001

        Private systemURLField As String

        Private onPremiseField As Boolean

        Public Property SystemURL() As String
            Get
                Return Me.systemURLField
            End Get
            Set
                Me.systemURLField = value
            End Set
        End Property

        Public Property OnPremise() As Boolean
            Get
                Return Me.onPremiseField
            End Get
            Set
                Me.onPremiseField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Delivers the outcome of an async config lookup to the Completed event handler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetWebConnectionConfigBySystemCode_v001CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Only code in this assembly can create it; the results array is stored as given and read
        ''' only when Result is accessed.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As WebConnectionConfig_v001
            Get
                ' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error if
                ' the call failed, or an InvalidOperationException if it was cancelled, so the
                ' cast below runs only after success.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),WebConnectionConfig_v001)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Handler signature for the config-lookup completion event; sender is the client that ran the
    ''' call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetWebConnectionConfigBySystemCode_v001CompletedEventHandler(ByVal sender As Object, ByVal e As GetWebConnectionConfigBySystemCode_v001CompletedEventArgs)

    ''' <summary>
    ''' Same role as the config-lookup event args, but for an async license check, which yields the
    ''' same result type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CheckLicenseBySystemCodeAndHardwareCode_v001CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As WebConnectionConfig_v001
            Get
                ' Rethrows a stored failure or cancellation before the first results element is
                ' cast.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),WebConnectionConfig_v001)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Handler signature for the license-check completion event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub CheckLicenseBySystemCodeAndHardwareCode_v001CompletedEventHandler(ByVal sender As Object, ByVal e As CheckLicenseBySystemCodeAndHardwareCode_v001CompletedEventArgs)

    ''' <summary>
    ''' Delivers the product version array from an async version-list call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CheckProductVersionList_v001CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As ProductVersion_v001()
            Get
                ' As in the other event args, reading Result after a failure or cancellation
                ' throws instead of returning.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ProductVersion_v001())
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Handler signature for the version-list completion event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub CheckProductVersionList_v001CompletedEventHandler(ByVal sender As Object, ByVal e As CheckProductVersionList_v001CompletedEventArgs)

End Namespace
