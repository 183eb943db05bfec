' Asks a remote update service whether a newer installer exists and records where to get it.
' CheckUpdate and CheckUpdateHost both call CheckProductUpdate. CheckProductUpdate gathers this
' machine's identity through GetComputerInformation, queries the service and writes the returned
' path, file and version. The wrappers copy the path and file into sURL and sUpdateFile only when
' they return True, so those two fields are meaningful only after a True result.
Option Strict Off
Option Explicit On

Imports System.Reflection
Imports WinInstaller.ProductUpdate

Public Module InstallProduct

    ' Where the newer installer lies: set by CheckProductUpdate (sUpdateURL), handed on by
    ' CheckUpdate and CheckUpdateHost (sURL, sUpdateFile).
    Public sURL As String = ""
    Public sUpdateFile As String = ""
    Public sUpdateURL As String = ""

    ''' <summary>
    ''' Returns True only when the service answers OK and its version string differs from
    ''' sCurrentVersion. The test is plain string inequality, so "1.2" against "1.2.0", or a server
    ''' version older than the current one, also counts as an update.
    ''' </summary>
    Public Function CheckUpdate(ByVal sCurrentVersion As String) As Boolean
        Dim sInstallerVersion As String, sDownloadEXE As String

        CheckUpdate = False

        sDownloadEXE = ""
        sInstallerVersion = ""

        ' Lets pending window messages run before the blocking service call.
        Application.DoEvents()
        If CheckProductUpdate(sDownloadEXE, sInstallerVersion, False) = False Then Exit Function

        If sCurrentVersion <> sInstallerVersion Then

            sURL = sUpdateURL
            sUpdateFile = sDownloadEXE
            CheckUpdate = True

        End If


    End Function


    ''' <summary>
    ''' Unlike CheckUpdate, this never compares versions. It returns True whenever the service
    ''' answers OK, and sCurrentVersion is not used.
    ''' </summary>
    Public Function CheckUpdateHost(ByVal sCurrentVersion As String) As Boolean
        Dim sInstallerVersion As String, sDownloadEXE As String

        CheckUpdateHost = False

        sDownloadEXE = ""
        sInstallerVersion = ""

        Application.DoEvents()
        If CheckProductUpdate(sDownloadEXE, sInstallerVersion, True) = False Then Exit Function

        sURL = sUpdateURL
        sUpdateFile = sDownloadEXE
        CheckUpdateHost = True

    End Function


    ''' <summary>
    ''' sUpdateURL and the ByRef outputs are written from the response before its Return code is
    ''' checked, so they change even when this returns False.
    ''' </summary>
    Public Function CheckProductUpdate(Optional ByRef sDownloadEXE As String = "", Optional ByRef sActiveVersion As String = "", Optional ByVal bHost As Boolean = False) As Boolean
        Dim sActionTab As String = ""
        Dim sHardwareCode As String, sHardwareOptionalCode As String, sHardwareName As String, sHardwareWorkgroup As String, sHardware64bit As String, sHardwareCPU As String, sHardwareUsage As String, sHardwareCountCPU As String
        Dim sHardwareUsername As String, sHardwareSystemdrive As String, sHardwareUserdomain As String
        CheckProductUpdate = False

        GetComputerInformation(sHardwareCode, sHardwareOptionalCode, sHardwareName, sHardwareWorkgroup, sHardware64bit, sActionTab, sHardwareCPU, sHardwareUsage, sHardwareCountCPU)
        sHardwareUsername = Environment.UserName
        sHardwareUserdomain = Environment.UserDomainName
        sHardwareSystemdrive = Environment.CurrentDirectory

        Dim wws As New WinInstaller.ProductUpdate.Update
        Dim sResult As UpdateEXE_v001
        If bHost = False Then
            ' The fifth argument is 14 for a normal check and 12 for a host check. The user is
            ' sent as domain and name joined by a backslash.
            sResult = wws.GetUpdateEXE_v001(sHardwareCode, sHardwareOptionalCode, sHardwareName, sHardwareUserdomain & "\" & sHardwareUsername, 14, "")
        Else
            sResult = wws.GetUpdateEXE_v001(sHardwareCode, sHardwareOptionalCode, sHardwareName, sHardwareUserdomain & "\" & sHardwareUsername, 12, "")
        End If
        sUpdateURL = sResult.TargetPath
        sDownloadEXE = sResult.TargetFile
        sActiveVersion = sResult.Version

        ' Only the exact, case-sensitive text "OK" counts as success, and anything else yields
        ' False.
        Select Case sResult.Return
            Case "OK"
                CheckProductUpdate = True
            Case Else
                CheckProductUpdate = False
        End Select

    End Function

    ''' <summary>
    ''' Reads this machine's identity for the update service. The hardware codes are the
    ''' physical addresses of the first two network adapters that have one.
    ''' </summary>
    Public Sub GetComputerInformation(ByRef sHardwareCode As String, ByRef sHardwareOptionalCode As String, ByRef sHardwareName As String, ByRef sHardwareWorkgroup As String, ByRef sHardware64bit As String, ByRef sActionTab As String, ByRef sHardwareCPU As String, ByRef sHardwareUsage As String, ByRef sHardwareCountCPU As String)
        Dim sAddresses As New List(Of String)

        For Each udtAdapter As System.Net.NetworkInformation.NetworkInterface In System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
            Dim sAddress As String = udtAdapter.GetPhysicalAddress().ToString()
            ' Addresses that trim to nothing are skipped, such as an empty address or one of all
            ' zeros like "000000000000".
            If sAddress.Trim("0"c) <> "" Then sAddresses.Add(sAddress)
        Next

        ' The adapter order returned by GetAllNetworkInterfaces decides which address is primary.
        ' With a single address, the optional code is "".
        sHardwareCode = If(sAddresses.Count > 0, sAddresses(0), "")
        sHardwareOptionalCode = If(sAddresses.Count > 1, sAddresses(1), "")
        sHardwareName = Environment.MachineName
        sHardwareWorkgroup = Environment.UserDomainName
        sHardware64bit = Environment.Is64BitOperatingSystem.ToString()
        sActionTab = Environment.OSVersion.VersionString
        sHardwareCPU = If(Environment.GetEnvironmentVariable("PROCESSOR_IDENTIFIER"), "")
        ' WorkingSet is in bytes, and integer division gives kilobytes, so 52428800 bytes becomes
        ' "51200".
        sHardwareUsage = (Environment.WorkingSet \ 1024).ToString()
        sHardwareCountCPU = Environment.ProcessorCount.ToString()
    End Sub

End Module
