Namespace ProductUpdate

    ''' <summary>
    ''' The program's calls to the update service. Every operation that takes them gets this
    ''' machine's hardware codes, host name and user name, read once when the manager is made.
    ''' </summary>
    Public Class ProductUpdateManager

        ''' <summary>
        ''' Raised on the thread that called GetLicenseKeyByHardwareCode_v001. result is Nothing
        ''' when the call failed, and udtEx tells why.
        ''' </summary>
        Public Event GetLicenseKeyByHardwareCodeCompleted(ByVal result As List(Of LicenseKey_v001), ByVal udtEx As Exception)

        Private _lorlaRoApp As New lorlaRoApp
        Private WithEvents _Update As New Update

        Private _HardwareCode As String = ""
        Private _HardwareOptionalCode As String = ""
        Private _HardwareHostName As String = ""
        Private _HardwareUserName As String = ""

        Public Sub New()
            Dim sWorkgroup As String = "", s64bit As String = "", sActionTab As String = "", sCPU As String = "", sUsage As String = "", sCountCPU As String = ""

            GetComputerInformation(_HardwareCode, _HardwareOptionalCode, _HardwareHostName, sWorkgroup, s64bit, sActionTab, sCPU, sUsage, sCountCPU)
            _HardwareUserName = Environment.UserDomainName & "\" & Environment.UserName
        End Sub

        Public Function CheckLicenseKeyByHardwareCode_v001(ByVal strSystemCode As String) As WebConnectionConfig_v001
            Return _lorlaRoApp.CheckLicenseBySystemCodeAndHardwareCode_v001(_HardwareCode, _HardwareOptionalCode, _HardwareHostName, _HardwareUserName, strSystemCode)
        End Function

        Public Function CheckVersionList_v001(ByVal intProductIDList As List(Of Integer)) As List(Of ProductVersion_v001)
            Return ToList(_lorlaRoApp.CheckProductVersionList_v001(_HardwareCode, _HardwareHostName, _HardwareUserName, intProductIDList.ToArray()))
        End Function

        Public Function GetDownloadFileList_v002(ByVal intProductVersionID As Integer) As List(Of DownloadFile_v001)
            Return ToList(_lorlaRoApp.GetDownloadFileList_v002(intProductVersionID))
        End Function

        Public Sub SetUpdateCompleted(ByVal intHardwareProductVersionID As Integer)
            _lorlaRoApp.SetUpdateCompleted_v002(intHardwareProductVersionID)
        End Sub

        Public Sub GetLicenseKeyByHardwareCode_v001()
            _Update.GetLicenseKeyByHardwareCode_v001Async(_HardwareCode, _HardwareOptionalCode)
        End Sub

        Public Function GetHardwareCode() As String
            Return _HardwareCode & ";" & _HardwareOptionalCode
        End Function

        Private Sub _Update_GetLicenseKeyByHardwareCode_v001Completed(ByVal sender As Object, ByVal e As GetLicenseKeyByHardwareCode_v001CompletedEventArgs) Handles _Update.GetLicenseKeyByHardwareCode_v001Completed
            Dim result As List(Of LicenseKey_v001) = Nothing

            If e.Error Is Nothing Then result = ToList(e.Result)
            RaiseEvent GetLicenseKeyByHardwareCodeCompleted(result, e.Error)
        End Sub

        ' The service may leave an empty list out of its answer.
        Private Shared Function ToList(Of T)(ByVal udtItems() As T) As List(Of T)
            If udtItems Is Nothing Then Return New List(Of T)
            Return New List(Of T)(udtItems)
        End Function

    End Class

End Namespace
