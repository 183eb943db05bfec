Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ProductUpdate
    
    ''' <summary>
    ''' This is the response shape of GetUpdateEXE_v001. The XmlType namespace must match the
    ''' service's namespace; if it does not, elements are not matched and every property keeps its
    ''' default. Serializable allows binary serialization, which records the private field names, so
    ''' renaming a field breaks data stored that way.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://update.vendor.example/")>  _
    Public Class UpdateEXE_v001
        
        ''' <summary>
        ''' XmlSerializer reads and writes only the public properties below, so these private fields
        ''' serve purely as storage and their names never appear in the XML exchanged with the
        ''' service.
        ''' </summary>
        Private errorHardwareNotFoundField As Boolean
        
        ''' <summary>
        ''' As with each String field here, this stays Nothing when its element is missing from the
        ''' response but becomes an empty String when the element is present and empty, so the two
        ''' cases remain distinguishable.
        ''' </summary>
        Private productFTPPathUpdateEXEField As String
        
        Private productFTPPathField As String
        
        Private productFTPUsernameField As String
        
        Private productFTPPasswordField As String
        
        Private productTextField As String
        
        Private productVersionTextField As String
        
        ''' <summary>
        ''' A Boolean element accepts only "true", "false", "1" or "0", with surrounding whitespace
        ''' allowed; other text such as "True" or "yes" makes reading the whole response fail, not
        ''' just this property.
        ''' </summary>
        Private hardwareProductVersionForceField As Boolean
        
        ''' <summary>
        ''' Element text must fit Integer, from -2,147,483,648 to 2,147,483,647; a value like
        ''' 3000000000 makes the response fail to deserialize instead of wrapping around.
        ''' </summary>
        Private hardwareProductVersionIDField As Integer
        
        Private returnField As String
        
        Private targetPathField As String
        
        Private targetFileField As String
        
        Private versionField As String
        
        ''' <summary>
        ''' The property name is used as the XML element name and is matched case-sensitively, so
        ''' renaming it breaks the exchange with the service. Because a Boolean defaults to False, a
        ''' response without this element reads the same as one that found the hardware.
        ''' </summary>
        Public Property ErrorHardwareNotFound() As Boolean
            Get
                Return Me.errorHardwareNotFoundField
            End Get
            Set
                ' Setters store the value given with no check; the serializer calls them while
                ' reading a response, and any caller can overwrite a value afterwards without the
                ' service knowing.
                Me.errorHardwareNotFoundField = value
            End Set
        End Property
        
        ''' <summary>
        ''' ProductFTPPathUpdateEXE and ProductFTPPath are independent elements; this class keeps
        ''' both and never derives one from the other, so either can be set while the other is
        ''' Nothing.
        ''' </summary>
        Public Property ProductFTPPathUpdateEXE() As String
            Get
                Return Me.productFTPPathUpdateEXEField
            End Get
            Set
                Me.productFTPPathUpdateEXEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Version_v001 and UpdateBatchDataProductVersion_v002 carry their own ProductFTPPath; each
        ''' object holds its own copy and nothing links them.
        ''' </summary>
        Public Property ProductFTPPath() As String
            Get
                Return Me.productFTPPathField
            End Get
            Set
                Me.productFTPPathField = value
            End Set
        End Property
        
        ''' <summary>
        ''' ProductFTPUsername and ProductFTPPassword are filled separately, each only when its
        ''' element arrives, so one can be present without the other.
        ''' </summary>
        Public Property ProductFTPUsername() As String
            Get
                Return Me.productFTPUsernameField
            End Get
            Set
                Me.productFTPUsernameField = value
            End Set
        End Property
        
        Public Property ProductFTPPassword() As String
            Get
                Return Me.productFTPPasswordField
            End Get
            Set
                Me.productFTPPasswordField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Version_v001 also names this ProductText, but UpdateBatchDataProduct_v002 calls its
        ''' counterpart ProductProductText, so code copying between these types must map that name
        ''' by hand.
        ''' </summary>
        Public Property ProductText() As String
            Get
                Return Me.productTextField
            End Get
            Set
                Me.productTextField = value
            End Set
        End Property
        
        ''' <summary>
        ''' ProductVersionText sits beside the separate Version property; the class does not check
        ''' that the two agree.
        ''' </summary>
        Public Property ProductVersionText() As String
            Get
                Return Me.productVersionTextField
            End Get
            Set
                Me.productVersionTextField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This defaults to False when the element is absent, so a missing value reads as "not
        ''' forced".
        ''' </summary>
        Public Property HardwareProductVersionForce() As Boolean
            Get
                Return Me.hardwareProductVersionForceField
            End Get
            Set
                Me.hardwareProductVersionForceField = value
            End Set
        End Property
        
        ''' <summary>
        ''' An Integer that reads 0 when the element is absent, so 0 cannot be told apart from a
        ''' missing ID.
        ''' </summary>
        Public Property HardwareProductVersionID() As Integer
            Get
                Return Me.hardwareProductVersionIDField
            End Get
            Set
                Me.hardwareProductVersionIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Return is a Visual Basic keyword, so the property name is escaped with brackets; the
        ''' brackets are not part of the name, and the XML element is named Return.
        ''' </summary>
        Public Property [Return]() As String
            Get
                Return Me.returnField
            End Get
            Set
                Me.returnField = value
            End Set
        End Property
        
        ''' <summary>
        ''' TargetPath and TargetFile arrive as separate strings and nothing here joins them; a
        ''' caller combining them must supply any separator itself, for example through
        ''' IO.Path.Combine.
        ''' </summary>
        Public Property TargetPath() As String
            Get
                Return Me.targetPathField
            End Get
            Set
                Me.targetPathField = value
            End Set
        End Property
        
        Public Property TargetFile() As String
            Get
                Return Me.targetFileField
            End Get
            Set
                Me.targetFileField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Version is kept as text and never parsed here, so comparing two versions as Strings puts
        ''' "1.10" before "1.9"; parse them first where order matters.
        ''' </summary>
        Public Property Version() As String
            Get
                Return Me.versionField
            End Get
            Set
                Me.versionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The thirteen UserModul counts are separate Integer elements named by their three-digit
    ''' suffix. Each one reads 0 when its element is absent, so a count of 0 and a missing count
    ''' look the same.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://update.vendor.example/")>  _
    Public Class LicenseKeyReNew_v001
        
        Private customerLicenseCodeExistField As String
        
        ''' <summary>
        ''' Each count has its own field rather than an array slot, so each maps to its own element;
        ''' a further count needs a new field and property pair and a matching element in the
        ''' response.
        ''' </summary>
        Private userModul001Field As Integer
        
        Private userModul002Field As Integer
        
        Private userModul003Field As Integer
        
        Private userModul004Field As Integer
        
        Private userModul005Field As Integer
        
        Private userModul006Field As Integer
        
        Private userModul007Field As Integer
        
        Private userModul008Field As Integer
        
        Private userModul009Field As Integer
        
        Private userModul010Field As Integer
        
        Private userModul011Field As Integer
        
        Private userModul012Field As Integer
        
        Private userModul013Field As Integer
        
        ''' <summary>
        ''' This is a String, not a Boolean, and it is Nothing when the element is absent. Test for
        ''' Nothing before comparing it.
        ''' </summary>
        Public Property CustomerLicenseCodeExist() As String
            Get
                Return Me.customerLicenseCodeExistField
            End Get
            Set
                Me.customerLicenseCodeExistField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The suffix is zero-padded to three digits: the element must be named UserModul001, and
        ''' an element named UserModul1 would not match, leaving this count at 0.
        ''' </summary>
        Public Property UserModul001() As Integer
            Get
                Return Me.userModul001Field
            End Get
            Set
                Me.userModul001Field = value
            End Set
        End Property
        
        Public Property UserModul002() As Integer
            Get
                Return Me.userModul002Field
            End Get
            Set
                Me.userModul002Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' No range is enforced; a negative count from the service is stored exactly as received.
        ''' </summary>
        Public Property UserModul003() As Integer
            Get
                Return Me.userModul003Field
            End Get
            Set
                Me.userModul003Field = value
            End Set
        End Property
        
        Public Property UserModul004() As Integer
            Get
                Return Me.userModul004Field
            End Get
            Set
                Me.userModul004Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' Setting a count from code changes only this object in memory.
        ''' </summary>
        Public Property UserModul005() As Integer
            Get
                Return Me.userModul005Field
            End Get
            Set
                Me.userModul005Field = value
            End Set
        End Property
        
        Public Property UserModul006() As Integer
            Get
                Return Me.userModul006Field
            End Get
            Set
                Me.userModul006Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' UserModul007 has no link to the other counts; the class keeps no total and does not
        ''' check the counts against one another.
        ''' </summary>
        Public Property UserModul007() As Integer
            Get
                Return Me.userModul007Field
            End Get
            Set
                Me.userModul007Field = value
            End Set
        End Property
        
        Public Property UserModul008() As Integer
            Get
                Return Me.userModul008Field
            End Get
            Set
                Me.userModul008Field = value
            End Set
        End Property
        
        Public Property UserModul009() As Integer
            Get
                Return Me.userModul009Field
            End Get
            Set
                Me.userModul009Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' Counts from the tenth on follow the same padding, so this element is UserModul010, not
        ''' UserModul0010.
        ''' </summary>
        Public Property UserModul010() As Integer
            Get
                Return Me.userModul010Field
            End Get
            Set
                Me.userModul010Field = value
            End Set
        End Property
        
        Public Property UserModul011() As Integer
            Get
                Return Me.userModul011Field
            End Get
            Set
                Me.userModul011Field = value
            End Set
        End Property
        
        Public Property UserModul012() As Integer
            Get
                Return Me.userModul012Field
            End Get
            Set
                Me.userModul012Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' UserModul013 is the last count; reading all thirteen means naming each property, since
        ''' the class offers no indexed access and no count of its own.
        ''' </summary>
        Public Property UserModul013() As Integer
            Get
                Return Me.userModul013Field
            End Get
            Set
                Me.userModul013Field = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Version_v001 is the element type of the arrays returned by both CheckVersionList_v001 and
    ''' CheckVersionListTest_v001. A change here alters both results.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://update.vendor.example/")>  _
    Public Class Version_v001
        
        Private hardwareProductVersionIDField As Integer
        
        Private productIDField As Integer
        
        Private productTextField As String
        
        Private productVersionIDField As Integer
        
        Private productVersionTextField As String
        
        ''' <summary>
        ''' DownloadType is free text with no list of allowed values; a comparison with = under the
        ''' default Option Compare Binary must match the service's spelling and case exactly.
        ''' </summary>
        Private downloadTypeField As String
        
        ''' <summary>
        ''' DownloadSize is a Long because a download can exceed Integer.MaxValue, which is
        ''' 2,147,483,647 bytes. A 3,000,000,000 byte package only fits in a Long, and narrowing it
        ''' to Integer overflows.
        ''' </summary>
        Private downloadSizeField As Long
        
        Private productFTPPathField As String
        
        ''' <summary>
        ''' UpdateEXE_v001 and UpdateBatchDataProduct_v002 each have a HardwareProductVersionID too;
        ''' every class holds its own Integer and none is checked against the others.
        ''' </summary>
        Public Property HardwareProductVersionID() As Integer
            Get
                Return Me.hardwareProductVersionIDField
            End Get
            Set
                Me.hardwareProductVersionIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' ProductID is 0 when its element is absent, so 0 cannot be told apart from a missing
        ''' product.
        ''' </summary>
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
        
        ''' <summary>
        ''' ProductVersionID and HardwareProductVersionID are separate Integers. Each is 0 when its
        ''' element is absent.
        ''' </summary>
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
        
        Public Property DownloadType() As String
            Get
                Return Me.downloadTypeField
            End Get
            Set
                Me.downloadTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A value above Long's maximum of 9,223,372,036,854,775,807 fails deserialization;
        ''' negative sizes are stored unchecked, so guard before using one as a length.
        ''' </summary>
        Public Property DownloadSize() As Long
            Get
                Return Me.downloadSizeField
            End Get
            Set
                Me.downloadSizeField = value
            End Set
        End Property
        
        Public Property ProductFTPPath() As String
            Get
                Return Me.productFTPPathField
            End Get
            Set
                Me.productFTPPathField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' LicenseKey_v001 is returned alone by CheckLicenseKeyByHardwareCode_v001,
    ''' GetLicenseKeyByWebURL_v001 and SetNewLicenseKeyByRequest_v001.
    ''' GetLicenseKeyByHardwareCode_v001 returns it as an array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://update.vendor.example/")>  _
    Public Class LicenseKey_v001
        
        Private customerLicenseCodeField As String
        
        Private customerLicenseWebURLField As String
        
        Private customerLicenseMobileURLField As String
        
        Private customerLicenseConnectURLField As String
        
        Private customerLicenseCustomerPortalURLField As String
        
        Private customerLicenseOnPremiseField As Boolean
        
        ''' <summary>
        ''' CustomerLicenseCode and the URL strings are Nothing when their elements are absent, and
        ''' they are passed on exactly as the service sent them.
        ''' </summary>
        Public Property CustomerLicenseCode() As String
            Get
                ' InstallLicense copies this code into its text box when a combo entry is chosen;
                ' assigning a Nothing code there leaves the box empty.
                Return Me.customerLicenseCodeField
            End Get
            Set
                Me.customerLicenseCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' InstallLicense labels each combo entry "License-Key: " &amp; this URL; the &amp;
        ''' operator treats Nothing as an empty string, so a missing URL shows just "License-Key: ".
        ''' </summary>
        Public Property CustomerLicenseWebURL() As String
            Get
                Return Me.customerLicenseWebURLField
            End Get
            Set
                Me.customerLicenseWebURLField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The mobile, connect and customer-portal URLs are independent elements; any subset may be
        ''' present, and absent ones read Nothing.
        ''' </summary>
        Public Property CustomerLicenseMobileURL() As String
            Get
                Return Me.customerLicenseMobileURLField
            End Get
            Set
                Me.customerLicenseMobileURLField = value
            End Set
        End Property
        
        Public Property CustomerLicenseConnectURL() As String
            Get
                Return Me.customerLicenseConnectURLField
            End Get
            Set
                Me.customerLicenseConnectURLField = value
            End Set
        End Property
        
        Public Property CustomerLicenseCustomerPortalURL() As String
            Get
                Return Me.customerLicenseCustomerPortalURLField
            End Get
            Set
                Me.customerLicenseCustomerPortalURLField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This reads False when the element is absent.
        ''' </summary>
        Public Property CustomerLicenseOnPremise() As Boolean
            Get
                Return Me.customerLicenseOnPremiseField
            End Get
            Set
                Me.customerLicenseOnPremiseField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Each item in UpdateBatchDataProduct_v002.UpdateBatchDataProductVersionList has this type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://update.vendor.example/")>  _
    Public Class UpdateBatchDataProductVersion_v002
        
        ''' <summary>
        ''' A version entry has no ProductID or HardwareProductVersionID of its own; those live on
        ''' the owning UpdateBatchDataProduct_v002, so a lone entry cannot be traced back to its
        ''' product.
        ''' </summary>
        Private productVersionIDField As Integer
        
        Private productVersionTextField As String
        
        Private productFTPPathField As String
        
        Private downloadTypeField As String
        
        Private downloadSizeField As Long
        
        ''' <summary>
        ''' ProductVersionID is 0 when absent, the same default as Version_v001.ProductVersionID.
        ''' </summary>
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
        ''' The FTP path is held per version, while the FTP username and password exist only on the
        ''' owning UpdateBatchDataProduct_v002.
        ''' </summary>
        Public Property ProductFTPPath() As String
            Get
                Return Me.productFTPPathField
            End Get
            Set
                Me.productFTPPathField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DownloadType is free text here too; nothing checks it against Version_v001.DownloadType.
        ''' </summary>
        Public Property DownloadType() As String
            Get
                Return Me.downloadTypeField
            End Get
            Set
                Me.downloadTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This has the same Long width as Version_v001.DownloadSize, and sizes above 2,147,483,647
        ''' bytes need it. Keep both classes in step.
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
    ''' This is one product entry in UpdateBatchData_v002, with its versions nested in
    ''' UpdateBatchDataProductVersionList.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://update.vendor.example/")>  _
    Public Class UpdateBatchDataProduct_v002
        
        Private productIDField As Integer
        
        ''' <summary>
        ''' ProductProductText is the element name as the service sends it; shortening the property
        ''' to ProductText would stop the element from matching and leave the value Nothing.
        ''' </summary>
        Private productProductTextField As String
        
        Private productFTPUsernameField As String
        
        Private productFTPPasswordField As String
        
        Private productCumulativeVersionField As Boolean
        
        ''' <summary>
        ''' The local install path and local web path are separate Strings, each Nothing when
        ''' absent; neither is checked for being absolute or existing.
        ''' </summary>
        Private hardwareProductLocalInstallPathField As String
        
        Private hardwareProductLocalWebPathField As String
        
        ''' <summary>
        ''' Server, database name, user name and password arrive as four separate elements; nothing
        ''' here assembles them into a connection string, and any one may be Nothing.
        ''' </summary>
        Private hardwareProductDatabaseServerField As String
        
        Private hardwareProductDatabaseNameField As String
        
        Private hardwareProductDatabaseUserNameField As String
        
        Private hardwareProductDatabasePasswordField As String
        
        Private hardwareProductVersionIDField As Integer
        
        Private updateBatchDataProductVersionListField() As UpdateBatchDataProductVersion_v002
        
        ''' <summary>
        ''' ProductID reads 0 when absent, which cannot be told from a real 0.
        ''' </summary>
        Public Property ProductID() As Integer
            Get
                Return Me.productIDField
            End Get
            Set
                Me.productIDField = value
            End Set
        End Property
        
        Public Property ProductProductText() As String
            Get
                Return Me.productProductTextField
            End Get
            Set
                Me.productProductTextField = value
            End Set
        End Property
        
        Public Property ProductFTPUsername() As String
            Get
                Return Me.productFTPUsernameField
            End Get
            Set
                Me.productFTPUsernameField = value
            End Set
        End Property
        
        Public Property ProductFTPPassword() As String
            Get
                Return Me.productFTPPasswordField
            End Get
            Set
                Me.productFTPPasswordField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads False when the element is absent.
        ''' </summary>
        Public Property ProductCumulativeVersion() As Boolean
            Get
                Return Me.productCumulativeVersionField
            End Get
            Set
                Me.productCumulativeVersionField = value
            End Set
        End Property
        
        Public Property HardwareProductLocalInstallPath() As String
            Get
                Return Me.hardwareProductLocalInstallPathField
            End Get
            Set
                Me.hardwareProductLocalInstallPathField = value
            End Set
        End Property
        
        Public Property HardwareProductLocalWebPath() As String
            Get
                Return Me.hardwareProductLocalWebPathField
            End Get
            Set
                Me.hardwareProductLocalWebPathField = value
            End Set
        End Property
        
        Public Property HardwareProductDatabaseServer() As String
            Get
                Return Me.hardwareProductDatabaseServerField
            End Get
            Set
                Me.hardwareProductDatabaseServerField = value
            End Set
        End Property
        
        Public Property HardwareProductDatabaseName() As String
            Get
                Return Me.hardwareProductDatabaseNameField
            End Get
            Set
                Me.hardwareProductDatabaseNameField = value
            End Set
        End Property
        
        Public Property HardwareProductDatabaseUserName() As String
            Get
                Return Me.hardwareProductDatabaseUserNameField
            End Get
            Set
                Me.hardwareProductDatabaseUserNameField = value
            End Set
        End Property
        
        Public Property HardwareProductDatabasePassword() As String
            Get
                Return Me.hardwareProductDatabasePasswordField
            End Get
            Set
                Me.hardwareProductDatabasePasswordField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads 0 when the element is absent.
        ''' </summary>
        Public Property HardwareProductVersionID() As Integer
            Get
                Return Me.hardwareProductVersionIDField
            End Get
            Set
                Me.hardwareProductVersionIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With IsNullable false, items are written without xsi:nil, and a Nothing entry in the
        ''' array is left out instead of being sent as an empty item. The property itself is Nothing
        ''' when the list element is absent, so callers must handle Nothing as well as a zero-length
        ''' array.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property UpdateBatchDataProductVersionList() As UpdateBatchDataProductVersion_v002()
            Get
                ' The getter hands back the stored array itself, not a copy, so changing an
                ' element through it changes this object too.
                Return Me.updateBatchDataProductVersionListField
            End Get
            Set
                ' The setter keeps the array passed in, so later changes the caller makes to that
                ' array show through this property.
                Me.updateBatchDataProductVersionListField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' UpdateBatchData_v002 is the top-level result of both GetUpdateBatchData operations.
    ''' ErrorHardwareNotFound defaults to False, and the product list can be Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://update.vendor.example/")>  _
    Public Class UpdateBatchData_v002
        
        Private errorHardwareNotFoundField As Boolean
        
        Private updateBatchDataProductListField() As UpdateBatchDataProduct_v002
        
        ''' <summary>
        ''' This ErrorHardwareNotFound is a separate element from
        ''' UpdateEXE_v001.ErrorHardwareNotFound; each response type reads only its own.
        ''' </summary>
        Public Property ErrorHardwareNotFound() As Boolean
            Get
                Return Me.errorHardwareNotFoundField
            End Get
            Set
                Me.errorHardwareNotFoundField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The list follows the same IsNullable rule as the nested version list. Before iterating,
        ''' test for Nothing, because For Each over Nothing throws NullReferenceException.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property UpdateBatchDataProductList() As UpdateBatchDataProduct_v002()
            Get
                ' Items are written and read as elements named after UpdateBatchDataProduct_v002,
                ' because the XmlArrayItem attribute sets no ElementName.
                Return Me.updateBatchDataProductListField
            End Get
            Set
                Me.updateBatchDataProductListField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' This carries the result of GetUpdateBatchData's sibling call, GetUpdateEXE_v001, to its
    ''' completion handler in the event-based async pattern.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetUpdateEXE_v001CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Filled once by the constructor; only index 0 is ever read, so any further entries are
        ''' ignored.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The constructor is Friend, so only code in this assembly creates these arguments. The
        ''' results array is kept by reference.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' MyBase.New keeps exception, cancelled and userState, which surface as Error,
            ' Cancelled and UserState; UserState lets a handler tell apart overlapping calls that
            ' passed different state objects.
            MyBase.New(exception, cancelled, userState)
            ' The array is stored as given; nothing checks its length or contents until Result
            ' reads index 0.
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' ReadOnly, so a handler can read the result but cannot replace it for other handlers of
        ''' the same event.
        ''' </summary>
        Public ReadOnly Property Result() As UpdateEXE_v001
            Get
                ' RaiseExceptionIfNecessary must run before results is read. It throws
                ' InvalidOperationException for a cancelled call and a TargetInvocationException
                ' wrapping Error for a failed one. So Result never hands back a value from a call
                ' that did not complete.
                Me.RaiseExceptionIfNecessary
                ' Index 0 holds the operation's return value. CType throws InvalidCastException if
                ' the object is of another type, and it returns Nothing if the service sent no
                ' value.
                Return CType(Me.results(0),UpdateEXE_v001)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' This is the completion argument for setLocalBatchData_v001, whose result is a single
    ''' Integer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class setLocalBatchData_v001CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Because Result is a value type, a handler cannot test it for Nothing; check e.Error and
        ''' e.Cancelled instead.
        ''' </summary>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' In Visual Basic, CType of Nothing to Integer gives 0. An empty return value
                ' therefore reads as 0 here instead of throwing, so 0 cannot show whether the
                ' service sent a value.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for GetUpdateBatchData_v002; Result can be Nothing, so test it before
    ''' reading ErrorHardwareNotFound or the product list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetUpdateBatchData_v002CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As UpdateBatchData_v002
            Get
                Me.RaiseExceptionIfNecessary
                ' Reading results(0) throws NullReferenceException if results is Nothing and
                ' IndexOutOfRangeException if it is empty; an object of another type surfaces as
                ' InvalidCastException.
                Return CType(Me.results(0),UpdateBatchData_v002)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for GetDownloadFileList_v001; the v002 arguments below return the same
    ''' DownloadFile_v001 array type, so the logic that processes the files can be shared.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetDownloadFileList_v001CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' A caller that wants a List can wrap this array the way ProductUpdateManager.ToList does,
        ''' which turns Nothing into an empty list.
        ''' </summary>
        Public ReadOnly Property Result() As DownloadFile_v001()
            Get
                Me.RaiseExceptionIfNecessary
                ' Nothing stays Nothing through the cast, so check before iterating over the
                ' files.
                Return CType(Me.results(0),DownloadFile_v001())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for CheckVersionAndGetInstaller_v001, whose Result is a single
    ''' VersionAndInstaller_v001 that reads Nothing when the service sent none.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CheckVersionAndGetInstaller_v001CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As VersionAndInstaller_v001
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),VersionAndInstaller_v001)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for CheckLicenseKeyByHardwareCode_v001; Result is one LicenseKey_v001,
    ''' so a handler reads its properties directly after checking it is not Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CheckLicenseKeyByHardwareCode_v001CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' A failed or cancelled call throws here instead of returning Nothing, so a Nothing result
        ''' only means the service sent no key.
        ''' </summary>
        Public ReadOnly Property Result() As LicenseKey_v001
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),LicenseKey_v001)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for GetUpdateBatchData_v003; the fields and constructor mirror the v002
    ''' class, but the two are distinct types, each tied to its own delegate below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetUpdateBatchData_v003CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The v003 operation returns the same UpdateBatchData_v002 shape as
        ''' GetUpdateBatchData_v002. Any change to that class affects both callbacks and both
        ''' operations.
        ''' </summary>
        Public ReadOnly Property Result() As UpdateBatchData_v002
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),UpdateBatchData_v002)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for CheckVersionListTest_v001, carrying an array of Version_v001
    ''' entries.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CheckVersionListTest_v001CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Version_v001()
            Get
                Me.RaiseExceptionIfNecessary
                ' Nothing passes through the cast, so an empty answer has to be checked for before
                ' looping.
                Return CType(Me.results(0),Version_v001())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for CheckVersionList_v001; each array entry carries both a
    ''' ProductVersionID and a HardwareProductVersionID.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CheckVersionList_v001CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Version_v001()
            Get
                Me.RaiseExceptionIfNecessary
                ' CheckVersionList_v001 uses the same Version_v001 array as the test operation.
                ' Handle Nothing and zero-length results alike.
                Return CType(Me.results(0),Version_v001())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for GetDownloadFileList_v002. ProductUpdateManager's synchronous
    ''' GetDownloadFileList_v002 wraps a Nothing array into an empty list through ToList; a handler
    ''' of this event gets the raw array with no such wrapping.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetDownloadFileList_v002CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As DownloadFile_v001()
            Get
                Me.RaiseExceptionIfNecessary
                ' This behaves the same as the v001 file list: Nothing passes through the cast
                ' unchanged.
                Return CType(Me.results(0),DownloadFile_v001())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for GetLicenseKeyByHardwareCode_v001. ProductUpdateManager handles this
    ''' event: it reads Result only when Error is Nothing, turns the array into a List through
    ''' ToList, and raises its own GetLicenseKeyByHardwareCodeCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetLicenseKeyByHardwareCode_v001CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' This operation returns an array, unlike CheckLicenseKeyByHardwareCode_v001, which
        ''' returns a single key. The array can be Nothing.
        ''' </summary>
        Public ReadOnly Property Result() As LicenseKey_v001()
            Get
                Me.RaiseExceptionIfNecessary
                ' If results(0) held a single LicenseKey_v001 instead of an array, this cast would
                ' throw InvalidCastException; the array and single-key operations are not
                ' interchangeable.
                Return CType(Me.results(0),LicenseKey_v001())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for GetLicenseKeyByWebURL_v001; Result is one LicenseKey_v001, or
    ''' Nothing when the service returns no key.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetLicenseKeyByWebURL_v001CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As LicenseKey_v001
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),LicenseKey_v001)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for SetNewLicenseKeyByRequest_v001; its Result has the same single
    ''' LicenseKey_v001 type as the web-URL lookup.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SetNewLicenseKeyByRequest_v001CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As LicenseKey_v001
            Get
                Me.RaiseExceptionIfNecessary
                ' The key returned is the object held in results(0), so reading Result twice gives
                ' the same instance.
                Return CType(Me.results(0),LicenseKey_v001)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' A handler attached to the matching Completed event must have exactly this signature. Read
    ''' e.Result only after checking e.Error and e.Cancelled, because Result throws in those cases.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub CheckLicenseKeyByHardwareCode_v001CompletedEventHandler(ByVal sender As Object, ByVal e As CheckLicenseKeyByHardwareCode_v001CompletedEventArgs)
    
    ''' <summary>
    ''' Handlers receive CheckVersionAndGetInstaller_v001CompletedEventArgs, so Result arrives typed
    ''' as VersionAndInstaller_v001 with no cast needed in the handler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub CheckVersionAndGetInstaller_v001CompletedEventHandler(ByVal sender As Object, ByVal e As CheckVersionAndGetInstaller_v001CompletedEventArgs)
    
    ''' <summary>
    ''' CheckVersionListTest_v001 handlers get an array-typed Result; test it for Nothing before a
    ''' For Each, since a zero-length array loops zero times but Nothing does not.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub CheckVersionListTest_v001CompletedEventHandler(ByVal sender As Object, ByVal e As CheckVersionListTest_v001CompletedEventArgs)
    
    ''' <summary>
    ''' CheckVersionList_v001 handlers get the same Version_v001 array type as the test operation's
    ''' handlers, but through a separate delegate type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub CheckVersionList_v001CompletedEventHandler(ByVal sender As Object, ByVal e As CheckVersionList_v001CompletedEventArgs)
    
    ''' <summary>
    ''' GetDownloadFileList_v001 handlers find the files in e.Result as an array of
    ''' DownloadFile_v001 entries.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetDownloadFileList_v001CompletedEventHandler(ByVal sender As Object, ByVal e As GetDownloadFileList_v001CompletedEventArgs)
    
    ''' <summary>
    ''' The v002 file-list delegate differs from v001 only in its arguments class; Result has the
    ''' same array type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetDownloadFileList_v002CompletedEventHandler(ByVal sender As Object, ByVal e As GetDownloadFileList_v002CompletedEventArgs)
    
    ''' <summary>
    ''' ProductUpdateManager attaches to this event with Handles on its WithEvents field, so its
    ''' handler is wired as soon as that field is assigned.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetLicenseKeyByHardwareCode_v001CompletedEventHandler(ByVal sender As Object, ByVal e As GetLicenseKeyByHardwareCode_v001CompletedEventArgs)
    
    ''' <summary>
    ''' GetLicenseKeyByWebURL_v001 handlers receive a single key, not an array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetLicenseKeyByWebURL_v001CompletedEventHandler(ByVal sender As Object, ByVal e As GetLicenseKeyByWebURL_v001CompletedEventArgs)
    
    ''' <summary>
    ''' GetUpdateBatchData_v002 handlers receive UpdateBatchData_v002, whose product list needs a
    ''' Nothing check before looping.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetUpdateBatchData_v002CompletedEventHandler(ByVal sender As Object, ByVal e As GetUpdateBatchData_v002CompletedEventArgs)
    
    ''' <summary>
    ''' The v003 delegate is a separate type from the v002 one even though both deliver
    ''' UpdateBatchData_v002.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetUpdateBatchData_v003CompletedEventHandler(ByVal sender As Object, ByVal e As GetUpdateBatchData_v003CompletedEventArgs)
    
    ''' <summary>
    ''' GetUpdateEXE_v001 handlers receive UpdateEXE_v001, which carries the hardware-not-found flag
    ''' together with the target path and file.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetUpdateEXE_v001CompletedEventHandler(ByVal sender As Object, ByVal e As GetUpdateEXE_v001CompletedEventArgs)
    
    ''' <summary>
    ''' SetNewLicenseKeyByRequest_v001 handlers receive the new key as a single LicenseKey_v001.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub SetNewLicenseKeyByRequest_v001CompletedEventHandler(ByVal sender As Object, ByVal e As SetNewLicenseKeyByRequest_v001CompletedEventArgs)
    
    ''' <summary>
    ''' The SetUpdateCompleted operations return no value. Their handlers therefore get plain
    ''' AsyncCompletedEventArgs with only Error, Cancelled and UserState, and Error is the only sign
    ''' that the call failed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub SetUpdateCompleted_v001CompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' The v002 SetUpdateCompleted delegate has the same plain argument type as v001, so one method
    ''' with this signature can handle either event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub SetUpdateCompleted_v002CompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' The lower-case s is part of the declared name, but Visual Basic ignores case in identifiers,
    ''' so SetLocalBatchData_v001CompletedEventHandler refers to this same delegate.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub setLocalBatchData_v001CompletedEventHandler(ByVal sender As Object, ByVal e As setLocalBatchData_v001CompletedEventArgs)
    
End Namespace
