Imports Microsoft.Win32

''' <summary>
''' The installer's registry entries: the Uninstall key of each installed product, and the
''' defaults that the server page proposes from the keys of SQL Server and IIS.
''' </summary>
Public Class RegistryManager

    Private Const UninstallKeyPath As String = "Software\Microsoft\Windows\CurrentVersion\Uninstall\"

    Public Structure UninstallInformation
        Dim DisplayName As String
        Dim DisplayVersion As String
        Dim InstallLocation As String
    End Structure

    ''' <summary>
    ''' Reads the Uninstall entry strName; all values stay Nothing when there is none. With
    ''' blnRemoveEntry the entry is deleted once it is read.
    ''' </summary>
    Public Function getUninstallInformation(ByVal strName As String, ByVal blnRemoveEntry As Boolean) As UninstallInformation
        Dim udtUninstallInformation As New UninstallInformation

        Using udtKey As RegistryKey = Registry.CurrentUser.OpenSubKey(UninstallKeyPath & strName)
            If udtKey Is Nothing Then Return udtUninstallInformation

            udtUninstallInformation.DisplayName = CStr(udtKey.GetValue("DisplayName"))
            udtUninstallInformation.DisplayVersion = CStr(udtKey.GetValue("DisplayVersion"))
            udtUninstallInformation.InstallLocation = CStr(udtKey.GetValue("InstallLocation"))
        End Using

        If blnRemoveEntry Then Registry.CurrentUser.DeleteSubKeyTree(UninstallKeyPath & strName)

        Return udtUninstallInformation
    End Function

    Public Sub setUninstallInformation(ByVal strName As String, ByVal strDisplayName As String, ByVal strDisplayVersion As String, ByVal strPublisher As String, ByVal strInstallLocation As String, ByVal strUninstallString As String)
        Using udtKey As RegistryKey = Registry.CurrentUser.CreateSubKey(UninstallKeyPath & strName)
            udtKey.SetValue("DisplayName", strDisplayName)
            udtKey.SetValue("DisplayVersion", strDisplayVersion)
            udtKey.SetValue("Publisher", strPublisher)
            udtKey.SetValue("InstallLocation", strInstallLocation)
            udtKey.SetValue("UninstallString", If(strUninstallString, ""))
        End Using
    End Sub

    ''' <summary>
    ''' The first SQL Server instance on this machine as a data source ("" without SQL Server).
    ''' The default instance MSSQLSERVER is reached by the machine name alone.
    ''' </summary>
    Public Function getRegistryDatabaseDefaultData() As String
        Using udtKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Microsoft SQL Server\Instance Names\SQL")
            If udtKey IsNot Nothing Then
                For Each strInstance As String In udtKey.GetValueNames()
                    If strInstance = "MSSQLSERVER" Then Return Environment.MachineName
                    Return Environment.MachineName & "\" & strInstance
                Next
            End If
        End Using

        Return ""
    End Function

    ''' <summary>
    ''' The web root of IIS ("" without IIS).
    ''' </summary>
    Public Function getRegistryWebDefaultRoot() As String
        Using udtKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\InetStp")
            If udtKey IsNot Nothing Then Return CStr(udtKey.GetValue("PathWWWRoot", ""))
        End Using

        Return ""
    End Function

End Class
