Imports System.Globalization
Imports System.Threading

Public Class Install
    Private _InstallLicense As InstallLicense
    Private _InstallApplication As InstallApplication
    Private _InstallServer As InstallServer
    Private _SummaryControl As SummaryControl
    Private _DownloadControl As DownloadControl
    Private _FTPDownloadConfigList As List(Of FTPDownloadConfig)

    Private Structure FTPDownloadConfig
        Dim intProductID As Integer
        Dim intProductVersionID As Integer
        Dim intHardwareProductVersionID As Integer
        Dim strApplicationName As String
        Dim strApplicationVersion As String
        Dim strDestinationPath As String
        Dim strStartupPath As String
        Dim strStartupParameter As String
        Dim blnExitAfterDownload As Boolean
        Dim strDesktopLinkExePath As String
        Dim strStartMenueLinkExePath As String
        Dim strUninstallExePath As String
        Dim lngDownloadSize As Long
    End Structure

    Private Sub Install_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Gerneral Screens
        _InstallLicense = New InstallLicense()
        Me.pnlContent.Controls.Add(_InstallLicense)
        _InstallLicense.Visible = False
        _InstallApplication = New InstallApplication()
        Me.pnlContent.Controls.Add(_InstallApplication)
        _InstallApplication.Visible = False
        _InstallServer = New InstallServer()
        Me.pnlContent.Controls.Add(_InstallServer)
        _InstallServer.Visible = False
        _SummaryControl = New SummaryControl()
        Me.pnlContent.Controls.Add(_SummaryControl)
        _SummaryControl.Visible = False

        _DownloadControl = New DownloadControl()
        Me.pnlContent.Controls.Add(_DownloadControl)
        _InstallServer.Visible = False

        cmdBack.Visible = False
        cmdNext.Visible = False
        cmdInstall.Visible = False
        cmdExit.Visible = False

        ' Commandoline Parameter:
        'installer.exe /ProductId:18 /uninstall
        'installer.exe /ProductId:18 /LicenseKey:ABC
        'installer.exe /ProductId:18 /LicenseKey:ABC /InstallPath:"PATH"
        'installer.exe "RUN"
        'installer.exe /checkversion
        'uninstall?product_id=6 &
        Dim strArgs() As String = Environment.GetCommandLineArgs()
        Dim udtDownloadConfig As New FTPDownloadConfig
        Dim blnUninstall As Boolean = False
        Dim blnCheckVersion As Boolean = False
        If strArgs IsNot Nothing Then
            Dim intProductID As Integer = 0
            Dim strLicenseKey As String = String.Empty
            udtDownloadConfig.strDestinationPath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
            For i = 0 To strArgs.Length - 1
                If InStr(strArgs(i).ToLower, "/productid:") > 0 AndAlso IsNumeric(strArgs(i).Substring(11)) Then
                    intProductID = CInt(strArgs(i).Substring(11))
                End If
                If InStr(strArgs(i).ToLower, "/licensekey:") > 0 Then
                    strLicenseKey = strArgs(i).Substring(12)
                End If
                If InStr(strArgs(i).ToLower, "/installpath:") > 0 Then
                    If strArgs(i).Substring(13).EndsWith("\") Then
                        udtDownloadConfig.strDestinationPath = IO.Path.GetDirectoryName(strArgs(i).Substring(13))
                    Else
                        udtDownloadConfig.strDestinationPath = IO.Path.GetDirectoryName(strArgs(i).Substring(13) & "\")
                    End If
                End If
                If InStr(strArgs(i).ToLower, "/uninstall") > 0 Then
                    blnUninstall = True
                End If

                If InStr(strArgs(i).ToLower, "/checkversion") > 0 Then
                    blnCheckVersion = True
                    udtDownloadConfig.blnExitAfterDownload = True
                End If

                'Parameter path start application 
                If (InStr(strArgs(i), ":\") > 0 Or InStr(strArgs(i), ".exe") > 0) And InStr(strArgs(i), "vshost.exe") <= 0 And InStr(strArgs(i).ToLower, IO.Path.GetFileName(Application.ExecutablePath).ToLower) <= 0 Then
                    udtDownloadConfig.strStartupPath = strArgs(i)
                    udtDownloadConfig.blnExitAfterDownload = True
                End If
            Next
            If intProductID > 0 Then
                'Confirm Hardware Code
                Dim udtProductUpdateManager As New ProductUpdateManager
                If Not String.IsNullOrEmpty(strLicenseKey) Then
                    udtProductUpdateManager.CheckLicenseKeyByHardwareCode_v001(strLicenseKey)
                End If

                'Read Update File list
                Dim intProductIDList As New List(Of Integer)
                intProductIDList.Add(intProductID)
                Dim udtHardwareProductVersionIDList As List(Of ProductUpdate.Version_v001) = udtProductUpdateManager.CheckVersionList_v001(intProductIDList)

                udtDownloadConfig.intProductID = intProductID
                If udtHardwareProductVersionIDList.Count = 0 Then
                    _InstallLicense.pnlWarningHardwareNotFound.Visible = True
                Else
                    Dim blnInstall As Boolean = True
                    If blnCheckVersion Then
                        'Reg Version READ
                        Dim udtRegistryManager As New RegistryManager
                        Dim udtUninstallInformation As RegistryManager.UninstallInformation = udtRegistryManager.getUninstallInformation("ems Product " & intProductID.ToString, False)
                        'Version in Registry
                        If Not String.IsNullOrEmpty(udtUninstallInformation.DisplayName) AndAlso udtUninstallInformation.DisplayVersion = udtHardwareProductVersionIDList(0).ProductVersionText Then
                            blnInstall = False
                        End If
                    End If

                    If blnInstall Then
                        udtDownloadConfig.intHardwareProductVersionID = udtHardwareProductVersionIDList(0).HardwareProductVersionID
                        udtDownloadConfig.intProductVersionID = udtHardwareProductVersionIDList(0).ProductVersionID
                        udtDownloadConfig.strApplicationName = udtHardwareProductVersionIDList(0).ProductText
                        udtDownloadConfig.strApplicationVersion = udtHardwareProductVersionIDList(0).ProductVersionText
                        udtDownloadConfig.lngDownloadSize = udtHardwareProductVersionIDList(0).DownloadSize
                        udtDownloadConfig.strUninstallExePath = Application.ExecutablePath & " /productid:" & intProductID & " /uninstall"
                    End If
                End If
            End If
        End If
        If udtDownloadConfig.intProductID > 0 And blnUninstall Then
            _DownloadControl.Visible = True
            _DownloadControl.txtDownloadStatus.Visible = True
            _DownloadControl.ProgressBar1.Visible = True
            _FTPDownloadConfigList = New List(Of FTPDownloadConfig)
            _FTPDownloadConfigList.Add(udtDownloadConfig)
            Dim thrUnInstall As New Threading.Thread(AddressOf UnInstallThread)
            thrUnInstall.Start()
        ElseIf udtDownloadConfig.lngDownloadSize > 0 And Not String.IsNullOrEmpty(udtDownloadConfig.strDestinationPath) Then
            _DownloadControl.Visible = True
            _DownloadControl.txtDownloadStatus.Visible = True
            _DownloadControl.ProgressBar1.Visible = True
            _FTPDownloadConfigList = New List(Of FTPDownloadConfig)
            _FTPDownloadConfigList.Add(udtDownloadConfig)
            Dim thrDownload As New Threading.Thread(AddressOf DownloadDataThread)
            thrDownload.Start()
        ElseIf udtDownloadConfig.blnExitAfterDownload Then
            If Not String.IsNullOrEmpty(udtDownloadConfig.strStartupPath) Then
                Dim udtFileManager As New FileManager
                udtFileManager.StartUpApplication(udtDownloadConfig.strStartupPath, String.Empty)
            End If
            Application.Exit()
            Exit Sub
        Else
            _InstallLicense.Visible = True
            cmdNext.Visible = True

            Dim udtRegistryManager As New RegistryManager
            If Not String.IsNullOrEmpty(udtRegistryManager.getUninstallInformation("ems Product 6", False).DisplayName) Then
                _InstallApplication.chkEMSClient.Checked = True
            End If
            If Not String.IsNullOrEmpty(udtRegistryManager.getUninstallInformation("ems Product 5", False).DisplayName) Then
                _InstallApplication.chkEMSPos.Checked = True
            Else
                _InstallApplication.chkEMSPos.Checked = False
            End If
            If Not String.IsNullOrEmpty(udtRegistryManager.getUninstallInformation("ems Product 7", False).DisplayName) Then
                _InstallApplication.chkEMSServerTool.Checked = True
            Else
                _InstallApplication.chkEMSServerTool.Checked = False
            End If
        End If
        setLanguage()
    End Sub
    Private Sub imgDEENFRITRU_Click(sender As Object, e As EventArgs) Handles imgDE.Click, imgEN.Click, imgFR.Click, imgIT.Click, imgRU.Click
        Dim strPictureName As String = CType(sender, PictureBox).Name
        Select Case strPictureName
            Case "imgEN"
                System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("en-GB")
            Case "imgFR"
                System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("fr-FR")
            Case "imgIT"
                System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("it-IT")
            Case "imgRU"
                System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("ru-RU")
            Case Else
                System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("de-CH")
        End Select
        setLanguage()
    End Sub

    ''' <summary>
    ''' Conrol back button events
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdBack_Click(sender As Object, e As EventArgs) Handles cmdBack.Click
        If Not _InstallApplication Is Nothing AndAlso _InstallApplication.Visible Then
            _InstallLicense.Visible = True
            _InstallApplication.Visible = False
            _InstallServer.Visible = False
            _DownloadControl.Visible = False
            cmdBack.Visible = False
        ElseIf Not _InstallServer Is Nothing AndAlso _InstallServer.Visible Then
            _InstallLicense.Visible = False
            _InstallApplication.Visible = True
            _InstallServer.Visible = False
            _DownloadControl.Visible = False
        ElseIf Not _SummaryControl Is Nothing AndAlso _SummaryControl.Visible Then
            If _InstallLicense.CheckLisenceKey = InstallLicense.enuLisenceKeyStatus.ValidOnPremise Then
                _InstallLicense.Visible = False
                _InstallApplication.Visible = False
                _InstallServer.Visible = True
                _DownloadControl.Visible = False
            Else
                _InstallLicense.Visible = False
                _InstallApplication.Visible = True
                _InstallServer.Visible = False
                _DownloadControl.Visible = False
            End If
        End If
        cmdNext.Visible = True
        cmdInstall.Visible = False
    End Sub

    ''' <summary>
    ''' Conrol next button events
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdNext_Click(sender As Object, e As EventArgs) Handles cmdNext.Click
        Dim blnStartLoadSummaryThread As Boolean = False
        If Not _InstallLicense Is Nothing AndAlso _InstallLicense.Visible Then
            If _InstallLicense.CheckLisenceKey <> InstallLicense.enuLisenceKeyStatus.NoValidKey Then
                _InstallLicense.Visible = False
                _InstallApplication.Visible = True
                _InstallServer.Visible = False
                _DownloadControl.Visible = False
                cmdBack.Visible = True
            End If
        ElseIf Not _InstallApplication Is Nothing AndAlso _InstallApplication.Visible Then
            If _InstallApplication.CheckInstallFolder Then
                If _InstallLicense.CheckLisenceKey = InstallLicense.enuLisenceKeyStatus.ValidOnPremise Then
                    _InstallLicense.Visible = False
                    _InstallApplication.Visible = False
                    _InstallServer.Visible = True
                    _DownloadControl.Visible = False
                Else
                    _InstallLicense.Visible = False
                    _InstallApplication.Visible = False
                    _InstallServer.Visible = False
                    blnStartLoadSummaryThread = True
                    _DownloadControl.Visible = False
                    cmdNext.Visible = False
                End If
            End If
        ElseIf Not _InstallServer Is Nothing AndAlso _InstallServer.Visible Then
            If _InstallServer.CheckInstallFolder Then
                _InstallLicense.Visible = False
                _InstallApplication.Visible = False
                _InstallServer.Visible = False
                blnStartLoadSummaryThread = True
                _DownloadControl.Visible = False
                cmdNext.Visible = False
            End If
        End If
        If blnStartLoadSummaryThread Then
            cmdBack.Visible = False
            cmdInstall.Visible = False
            _SummaryControl.Visible = True
            _FTPDownloadConfigList = New List(Of FTPDownloadConfig)
            _SummaryControl.txtSummaryList.Text = ""
            _SummaryControl.ProgressBar1.Visible = True
            Dim UpdateListThread As New Threading.Thread(AddressOf LoadSummaryThread)
            UpdateListThread.Start()
        Else
            _SummaryControl.Visible = False
        End If
    End Sub

    ''' <summary>
    '''    Conrol Install Button
    '''    Start Downloadthread
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdInstall_Click(sender As Object, e As EventArgs) Handles cmdInstall.Click
        cmdBack.Visible = False
        cmdNext.Visible = False
        cmdInstall.Visible = False
        _DownloadControl.Visible = True
        _DownloadControl.txtDownloadStatus.Visible = True
        _DownloadControl.ProgressBar1.Visible = True

        If _FTPDownloadConfigList.Count = 0 Then
            _InstallLicense.Visible = False
            _InstallApplication.Visible = False
            _InstallServer.Visible = False
            _SummaryControl.Visible = False
            _DownloadControl.Visible = False
            FinishDownload(False)
        Else
            _InstallLicense.Visible = False
            _InstallApplication.Visible = False
            _InstallServer.Visible = False
            _SummaryControl.Visible = False
            _DownloadControl.Visible = True
            Dim thrDownload As New Threading.Thread(AddressOf DownloadDataThread)
            thrDownload.Start()
        End If
    End Sub

    ''' <summary>
    ''' Conrol Exit Button
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Init Language Ressources from Controls
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub setLanguage()
        setLanguageText(Me.pnlFooter.Controls)

        setLanguageText(Me._InstallLicense.Controls)
        setLanguageText(Me._InstallLicense.pnlWarningHardwareNotFound.Controls)
        setLanguageText(Me._InstallLicense.pnlWarningLicenseKey.Controls)

        setLanguageText(Me._InstallApplication.Controls)
        setLanguageText(Me._InstallApplication.pnlInfoAdminRights.Controls)
        setLanguageText(Me._InstallApplication.pnlWarningInstallPath.Controls)

        setLanguageText(Me._InstallServer.Controls)
        setLanguageText(Me._InstallServer.pnlInstallServerOptions.Controls)
        setLanguageText(Me._InstallServer.pnlInfoAdminRights.Controls)
        setLanguageText(Me._InstallServer.pnlWarningInstallSQLServer.Controls)
        setLanguageText(Me._InstallServer.pnlWarningInstallPathWeb.Controls)

        setLanguageText(Me._SummaryControl.Controls)

        setLanguageText(Me._DownloadControl.Controls)
    End Sub
    Private Sub setLanguageText(ByVal myControlCollection As System.Windows.Forms.Control.ControlCollection)
        For Each myControl As Control In myControlCollection
            If myControl.GetType Is GetType(System.Windows.Forms.Label) Or myControl.GetType Is GetType(System.Windows.Forms.Button) Or myControl.GetType Is GetType(System.Windows.Forms.CheckBox) Then
                Dim strRessourceName As String = ""
                If myControl.Parent Is Nothing Then
                    strRessourceName = myControl.Name & System.Threading.Thread.CurrentThread.CurrentUICulture.TwoLetterISOLanguageName.ToUpper
                Else
                    strRessourceName = myControl.Parent.Name & myControl.Name & System.Threading.Thread.CurrentThread.CurrentUICulture.TwoLetterISOLanguageName.ToUpper
                End If
                Dim strLanguageText As String = My.Resources.Content.ResourceManager.GetString(strRessourceName)
                If Not String.IsNullOrEmpty(strLanguageText) Then
                    myControl.Text = strLanguageText
                End If
            End If
        Next
    End Sub

    Private Function getLanguageText(ByVal strRessourceNameWithoutISOCode As String, Optional ByVal strReplaceText As String = "")
        Dim strRessourceName As String = ""
        strRessourceName = "NoControl" & strRessourceNameWithoutISOCode & System.Threading.Thread.CurrentThread.CurrentUICulture.TwoLetterISOLanguageName.ToUpper
        Dim strLanguageText As String = My.Resources.Content.ResourceManager.GetString(strRessourceName)
        If Not String.IsNullOrEmpty(strLanguageText) Then
            strLanguageText = strLanguageText.Replace("{ReplaceText}", strReplaceText)
            getLanguageText = strLanguageText
        Else
            getLanguageText = strRessourceNameWithoutISOCode
        End If
    End Function

    ''' <summary>
    '''    Create Downloadlist
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadSummaryThread()
        Dim udtProductUpdateManager As New ProductUpdateManager
        Dim blnReturn As Boolean = False
        Dim FTPDownloadConfigList As New List(Of FTPDownloadConfig)
        Try
            Dim _WriteSummary As New WriteSummaryDelegate(AddressOf WriteSummary)

            'EMS Client
            If _InstallApplication.chkEMSClient.Checked Then
                Dim udtFTPDownloadConfig As New FTPDownloadConfig
                udtFTPDownloadConfig.intProductID = 6
                udtFTPDownloadConfig.strDestinationPath = _InstallApplication.txtInstallPathApp.Text & "\ems Client"
                If _InstallApplication.chkCreateDesktopShortcut.Checked Then
                    udtFTPDownloadConfig.strDesktopLinkExePath = _InstallApplication.txtInstallPathApp.Text & "\ems Client\EMS_ContactCenter.exe"
                End If
                If _InstallApplication.chkCreateStartmenuShortcut.Checked Then
                    udtFTPDownloadConfig.strStartMenueLinkExePath = _InstallApplication.txtInstallPathApp.Text & "\ems Client\EMS_ContactCenter.exe"
                End If
                udtFTPDownloadConfig.strUninstallExePath = _InstallApplication.txtInstallPathApp.Text & "\ems Client\EMS_ContactCenter.exe /uninstall"
                udtFTPDownloadConfig.strStartupPath = _InstallApplication.txtInstallPathApp.Text & "\ems Client\EMS_ContactCenter.exe"
                FTPDownloadConfigList.Add(udtFTPDownloadConfig)
            End If

            'EMS POS
            If _InstallApplication.chkEMSPos.Checked Then
                Dim udtFTPDownloadConfig As New FTPDownloadConfig
                udtFTPDownloadConfig.intProductID = 5
                udtFTPDownloadConfig.strDestinationPath = _InstallApplication.txtInstallPathApp.Text & "\ems Pos"
                If _InstallApplication.chkCreateDesktopShortcut.Checked Then
                    udtFTPDownloadConfig.strDesktopLinkExePath = _InstallApplication.txtInstallPathApp.Text & "\ems Pos\EMSPos.exe"
                End If
                If _InstallApplication.chkCreateStartmenuShortcut.Checked Then
                    udtFTPDownloadConfig.strStartMenueLinkExePath = _InstallApplication.txtInstallPathApp.Text & "\ems Pos\EMSPos.exe"
                End If
                udtFTPDownloadConfig.strUninstallExePath = _InstallApplication.txtInstallPathApp.Text & "\ems Pos\EMSPos.exe /uninstall"
                udtFTPDownloadConfig.strStartupPath = _InstallApplication.txtInstallPathApp.Text & "\ems Pos\EMSPos.exe"
                FTPDownloadConfigList.Add(udtFTPDownloadConfig)
            End If

            'EMS ServerTool
            If _InstallApplication.chkEMSServerTool.Checked Or _InstallApplication.chkEMSServerToolService.Checked Then
                Dim udtFTPDownloadConfig As New FTPDownloadConfig
                udtFTPDownloadConfig.intProductID = 7
                udtFTPDownloadConfig.strDestinationPath = _InstallApplication.txtInstallPathApp.Text & "\ems Server Tool"
                If _InstallApplication.chkCreateDesktopShortcut.Checked Then
                    udtFTPDownloadConfig.strDesktopLinkExePath = _InstallApplication.txtInstallPathApp.Text & "\ems Server Tool\EMSClientToolGUI.exe"
                End If
                If _InstallApplication.chkCreateStartmenuShortcut.Checked Then
                    udtFTPDownloadConfig.strStartMenueLinkExePath = _InstallApplication.txtInstallPathApp.Text & "\ems Server Tool\EMSClientToolGUI.exe"
                End If
                udtFTPDownloadConfig.strUninstallExePath = _InstallApplication.txtInstallPathApp.Text & "\ems Server Tool\EMSClientToolGUI.exe /uninstall"
                If _InstallApplication.chkEMSServerToolService.Checked Then
                    udtFTPDownloadConfig.strStartupPath = _InstallApplication.txtInstallPathApp.Text & "\ems Server Tool\InstallService.cmd"
                    udtFTPDownloadConfig.strStartupParameter = """" & _InstallApplication.txtInstallPathApp.Text & "\ems Server Tool\EMSClientToolService.exe"""
                End If
                FTPDownloadConfigList.Add(udtFTPDownloadConfig)
            End If

            'DB
            If _InstallServer.chkEMSDatabase.Checked Then
                Dim udtFTPDownloadConfig As New FTPDownloadConfig
                udtFTPDownloadConfig.intProductID = 18
                udtFTPDownloadConfig.strDestinationPath = My.Computer.FileSystem.SpecialDirectories.Temp & "\ems\MasterEmptyDB"
                FTPDownloadConfigList.Add(udtFTPDownloadConfig)
            End If

            'WEB
            If _InstallServer.chkEMSWeb.Checked Then
                Dim udtFTPDownloadConfig As New FTPDownloadConfig
                udtFTPDownloadConfig.intProductID = 2

                udtFTPDownloadConfig.strDestinationPath = _InstallServer.txtInstallPathWeb.Text & "\emsWeb"
                FTPDownloadConfigList.Add(udtFTPDownloadConfig)
            End If

            'MOBILE
            If _InstallServer.chkEMSMobile.Checked Then
                Dim udtFTPDownloadConfig As New FTPDownloadConfig
                udtFTPDownloadConfig.intProductID = 3
                udtFTPDownloadConfig.strDestinationPath = _InstallServer.txtInstallPathWeb.Text & "\emsMobile"
                FTPDownloadConfigList.Add(udtFTPDownloadConfig)
            End If

            'EMS Connect API
            If _InstallServer.chkEMSConnect.Checked Then
                Dim udtFTPDownloadConfig As New FTPDownloadConfig
                udtFTPDownloadConfig.intProductID = 8

                udtFTPDownloadConfig.strDestinationPath = _InstallServer.txtInstallPathWeb.Text & "\emsConnect"
                FTPDownloadConfigList.Add(udtFTPDownloadConfig)
            End If

            'Bon drucker
            If _InstallServer.chkEMSPrint.Checked Then
                Dim udtFTPDownloadConfig As New FTPDownloadConfig
                udtFTPDownloadConfig.intProductID = 4
                udtFTPDownloadConfig.strDestinationPath = _InstallServer.txtInstallPathWeb.Text & "\emsPrint"
                FTPDownloadConfigList.Add(udtFTPDownloadConfig)
            End If

            'Pos for Net
            If _InstallApplication.chkPos4Net.Checked Then
                Dim udtFTPDownloadConfig As New FTPDownloadConfig
                udtFTPDownloadConfig.intProductID = 15
                udtFTPDownloadConfig.strDestinationPath = My.Computer.FileSystem.SpecialDirectories.Temp & "\ems\Pos for net"
                udtFTPDownloadConfig.strStartupPath = My.Computer.FileSystem.SpecialDirectories.Temp & "\ems\Pos for net\PosForDotNet-1.14.1.msi"
                FTPDownloadConfigList.Add(udtFTPDownloadConfig)
            End If

            'SQLEXPR
            If _InstallServer.chkSQLServer2014Exp.Checked Then
                Dim udtFTPDownloadConfig As New FTPDownloadConfig
                If IntPtr.Size = 8 Then
                    udtFTPDownloadConfig.intProductID = 17
                    udtFTPDownloadConfig.strDestinationPath = My.Computer.FileSystem.SpecialDirectories.Temp & "\ems\SQL Server"
                    udtFTPDownloadConfig.strStartupPath = My.Computer.FileSystem.SpecialDirectories.Temp & "\ems\SQL Server\SQLEXPR_x64_ENU.exe"
                Else
                    udtFTPDownloadConfig.intProductID = 16
                    udtFTPDownloadConfig.strDestinationPath = My.Computer.FileSystem.SpecialDirectories.Temp & "\ems\SQL Server"
                    udtFTPDownloadConfig.strStartupPath = My.Computer.FileSystem.SpecialDirectories.Temp & "\ems\SQL Server\SQLEXPR_x86_ENU.exe"
                End If
                FTPDownloadConfigList.Add(udtFTPDownloadConfig)
            End If

            'Crystal Reports
            If _InstallApplication.chkCrystalReports.Checked Or _InstallServer.chkCrystalReports.Checked Then
                Dim udtFTPDownloadConfig As New FTPDownloadConfig
                If IntPtr.Size = 8 Then
                    udtFTPDownloadConfig.intProductID = 13
                    udtFTPDownloadConfig.strDestinationPath = My.Computer.FileSystem.SpecialDirectories.Temp & "\ems\Crystal Reports"
                    udtFTPDownloadConfig.strStartupPath = My.Computer.FileSystem.SpecialDirectories.Temp & "\ems\Crystal Reports\CR13SP32MSI64_0-80007712.MSI"
                Else
                    udtFTPDownloadConfig.intProductID = 12
                    udtFTPDownloadConfig.strDestinationPath = My.Computer.FileSystem.SpecialDirectories.Temp & "\ems\Crystal Reports"
                    udtFTPDownloadConfig.strStartupPath = My.Computer.FileSystem.SpecialDirectories.Temp & "\ems\Crystal Reports\CR13SP32MSI32_0-80007712.MSI"
                End If
                FTPDownloadConfigList.Add(udtFTPDownloadConfig)
            End If

            Dim intProductIDList As New List(Of Integer)
            For Each udtFTPDownloadConfig In FTPDownloadConfigList.FindAll(Function(x) x.intProductID > 0)
                intProductIDList.Add(udtFTPDownloadConfig.intProductID)
            Next
            Dim udtVersion_v001List As List(Of ProductUpdate.Version_v001) = udtProductUpdateManager.CheckVersionList_v001(intProductIDList)
            For Each udtFTPDownloadConfig In FTPDownloadConfigList
                If udtFTPDownloadConfig.intProductID > 0 Then
                    Dim udtVersion_v001 As ProductUpdate.Version_v001 = udtVersion_v001List.Find(Function(x) x.ProductID = udtFTPDownloadConfig.intProductID)
                    If Not udtVersion_v001 Is Nothing Then
                        udtFTPDownloadConfig.intHardwareProductVersionID = udtVersion_v001.HardwareProductVersionID
                        udtFTPDownloadConfig.intProductVersionID = udtVersion_v001.ProductVersionID
                        udtFTPDownloadConfig.strApplicationName = udtVersion_v001.ProductText
                        udtFTPDownloadConfig.strApplicationVersion = udtVersion_v001.ProductVersionText
                        udtFTPDownloadConfig.lngDownloadSize = udtVersion_v001.DownloadSize

                        Me.Invoke(_WriteSummary, udtFTPDownloadConfig.intProductID.ToString("00") & " - " & udtFTPDownloadConfig.strApplicationName)
                        Me.Invoke(_WriteSummary, "    Version " & udtFTPDownloadConfig.strApplicationVersion & " (" & (udtFTPDownloadConfig.lngDownloadSize / 1000).ToString("0") & "kB)")
                        Me.Invoke(_WriteSummary, "    HTTPS > " & udtFTPDownloadConfig.strDestinationPath)

                        _FTPDownloadConfigList.Add(udtFTPDownloadConfig)
                    End If
                End If
                Me.Invoke(_WriteSummary, "-----------------------------------------------------------------------------")
            Next
            blnReturn = True
        Catch ex As Exception
            Dim _WriteSummary As New WriteSummaryDelegate(AddressOf WriteSummary)
            Me.Invoke(_WriteSummary, "ERROR: " & ex.Message)
        End Try
        Dim _FinishSummary As New FinishSummaryDelegate(AddressOf FinishSummary)
        Me.Invoke(_FinishSummary, blnReturn)
    End Sub

    ''' <summary>
    '''    Uninstall configured products
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub UnInstallThread()
        Dim blnExit As Boolean = False
        Dim udtRegistryManager As New RegistryManager
        Dim udtFileManager As New FileManager

        For Each udtFTPDownloadConfig In _FTPDownloadConfigList
            Dim udtUninstallInformation As RegistryManager.UninstallInformation = udtRegistryManager.getUninstallInformation("ems Product " & udtFTPDownloadConfig.intProductID.ToString, True)
            Dim _WriteStatus As New WriteStatusDelegate(AddressOf WriteStatus)
            If Not String.IsNullOrEmpty(udtUninstallInformation.InstallLocation) Then
                Me.Invoke(_WriteStatus, "Uninstall: " & udtUninstallInformation.DisplayName & " " & udtUninstallInformation.DisplayVersion)
                Me.Invoke(_WriteStatus, "-----------------------------------------------------------------------------")
                Try
                    If System.IO.Directory.Exists(udtUninstallInformation.InstallLocation) Then
                        System.IO.Directory.Delete(udtUninstallInformation.InstallLocation, True)
                        Me.Invoke(_WriteStatus, udtUninstallInformation.InstallLocation)
                    End If
                Catch ex As Exception
                    Me.Invoke(_WriteStatus, "Fehler: " & ex.Message)
                End Try
            Else
                Me.Invoke(_WriteStatus, "Uninstall: Keine Informationen zur deinstallation vorhanden!")
                Me.Invoke(_WriteStatus, "-----------------------------------------------------------------------------")
            End If
        Next
        Dim _FinishDownload As New FinishDownloadDelegate(AddressOf FinishDownload)
        Me.Invoke(_FinishDownload, blnExit)
    End Sub

    ''' <summary>
    '''    Download and install configured products
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DownloadDataThread()
        Dim blnExit As Boolean = False
        Dim udtProductUpdateManager As New ProductUpdateManager
        For Each udtFTPDownloadConfig In _FTPDownloadConfigList
            Dim _WriteStatus As New WriteStatusDelegate(AddressOf WriteStatus)
            Me.Invoke(_WriteStatus, udtFTPDownloadConfig.strApplicationName & " " & udtFTPDownloadConfig.strApplicationVersion)
            Me.Invoke(_WriteStatus, "-----------------------------------------------------------------------------")
            If DownloadDataHTTPS(udtFTPDownloadConfig.intProductVersionID, udtFTPDownloadConfig.lngDownloadSize, udtFTPDownloadConfig.strDestinationPath, udtFTPDownloadConfig.strStartupPath, udtFTPDownloadConfig.strStartupParameter, udtProductUpdateManager) Then
                If udtFTPDownloadConfig.intHardwareProductVersionID > 0 Then
                    udtProductUpdateManager.SetUpdateCompleted(udtFTPDownloadConfig.intHardwareProductVersionID)
                End If
                If udtFTPDownloadConfig.intProductID > 0 Then
                    Try
                        Dim udtRegistryManager As New RegistryManager
                        udtRegistryManager.setUninstallInformation("ems Product " & udtFTPDownloadConfig.intProductID.ToString, udtFTPDownloadConfig.strApplicationName, udtFTPDownloadConfig.strApplicationVersion, "BELDELIO GmbH", udtFTPDownloadConfig.strDestinationPath, udtFTPDownloadConfig.strUninstallExePath)
                    Catch ex As Exception

                    End Try
                End If

            End If
            blnExit = udtFTPDownloadConfig.blnExitAfterDownload
        Next

        If _FTPDownloadConfigList.Exists(Function(x) Not String.IsNullOrEmpty(x.strDesktopLinkExePath)) Or _FTPDownloadConfigList.Exists(Function(x) Not String.IsNullOrEmpty(x.strStartMenueLinkExePath)) Then
            Dim _CreateShortCut As New CreateShortCutDelegate(AddressOf CreateShortCut)
            Me.Invoke(_CreateShortCut, blnExit)
        Else
            Dim _FinishDownload As New FinishDownloadDelegate(AddressOf FinishDownload)
            Me.Invoke(_FinishDownload, blnExit)
        End If
    End Sub

    ''' <summary>
    '''    Downloads Data 
    ''' </summary>
    ''' <param name="intProductVersionID"></param>
    ''' <param name="lngDownloadSize"></param>
    ''' <param name="strDestinationPath"></param>
    ''' <param name="strStartupPath"></param>
    ''' <param name="strStartupParameter"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function DownloadDataHTTPS(ByVal intProductVersionID As Integer, ByVal lngDownloadSize As Long, ByVal strDestinationPath As String, ByVal strStartupPath As String, ByVal strStartupParameter As String, ByRef udtProductUpdateManager As ProductUpdateManager) As Boolean
        Dim blnReturn As Boolean = True ' Alles gut e.g. laufender Download
        Dim _WriteStatus As New WriteStatusDelegate(AddressOf WriteStatus)
        Dim udtFileManager As New FileManager
        Me.Invoke(_WriteStatus, " " & getLanguageText("DownloadStart", lngDownloadSize.ToString))

        Try
            Dim udtDownloadFileList As List(Of ProductUpdate.DownloadFile_v001) = udtProductUpdateManager.GetDownloadFileList_v002(intProductVersionID)

            'Delete Backup
            If System.IO.Directory.Exists(strDestinationPath) Then
                udtFileManager.DeleteAllOldFiles(strDestinationPath)
            End If

            Me.Invoke(_WriteStatus, " " & getLanguageText("WiteFilesystem", udtDownloadFileList.Count.ToString))

            For Each udtFtpDownloadFile As ProductUpdate.DownloadFile_v001 In udtDownloadFileList
                Dim strFolderToCreate As String = GetPathInDestination(strDestinationPath, udtFtpDownloadFile.SubFolder)
                If Not System.IO.Directory.Exists(strFolderToCreate) Then
                    System.IO.Directory.CreateDirectory(strFolderToCreate)
                End If
                Dim strFiletoCreate As String = GetPathInDestination(strDestinationPath, udtFtpDownloadFile.SubFolder & "\" & udtFtpDownloadFile.FileName)
                If Not udtFileManager.RenameFileForUpdate(strFiletoCreate) Then
                    blnReturn = False
                End If
            Next
            If blnReturn Then
                For Each udtFTPDownloadFile As ProductUpdate.DownloadFile_v001 In udtDownloadFileList
                    Dim strFiletoCreate As String = GetPathInDestination(strDestinationPath, udtFTPDownloadFile.SubFolder & "\" & udtFTPDownloadFile.FileName)
                    Dim udtFileStream As New System.IO.FileStream(strFiletoCreate, System.IO.FileMode.Create)
                    udtFileStream.Write(udtFTPDownloadFile.Content, 0, udtFTPDownloadFile.Content.Length)
                    udtFileStream.Flush()
                    udtFileStream.Close()
                Next
                If Not udtFileManager.DeleteAllOldFiles(strDestinationPath) Then
                    Me.Invoke(_WriteStatus, " " & getLanguageText("StillInAccess"))
                End If
            End If
        Catch ex As Exception
            blnReturn = False
            Me.Invoke(_WriteStatus, " " & getLanguageText("DownloadAbort"))
        End Try

        If blnReturn Then
            If Not String.IsNullOrEmpty(strStartupPath) Then
                System.Threading.Thread.Sleep(2000)
                Try
                    udtFileManager.StartUpApplication(strStartupPath, strStartupParameter)
                Catch ex As Exception
                    Me.Invoke(_WriteStatus, " " & getLanguageText("ApplicationStartAbort"))
                End Try
            End If
        Else
            udtFileManager.RollbackRenameFile(strDestinationPath)
        End If
        Me.Invoke(_WriteStatus, "*****************************************************************************")
        Return blnReturn
    End Function

    Private Function GetPathInDestination(ByVal strDestinationPath As String, ByVal strRelativePath As String) As String
        Dim strBase As String = System.IO.Path.GetFullPath(strDestinationPath).TrimEnd(System.IO.Path.DirectorySeparatorChar, System.IO.Path.AltDirectorySeparatorChar)
        Dim strFull As String = System.IO.Path.GetFullPath(strDestinationPath & strRelativePath)
        If Not String.Equals(strFull.TrimEnd(System.IO.Path.DirectorySeparatorChar, System.IO.Path.AltDirectorySeparatorChar), strBase, StringComparison.OrdinalIgnoreCase) AndAlso Not strFull.StartsWith(strBase & System.IO.Path.DirectorySeparatorChar, StringComparison.OrdinalIgnoreCase) Then
            Throw New System.IO.IOException("Path outside of destination folder: " & strRelativePath)
        End If
        Return strFull
    End Function

    ''' <summary>
    '''    Create Shortcut File to Destinationpath
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CreateShortCut(ByVal blnExit As Boolean)
        Dim udtFileManager As New FileManager
        For Each udtFTPDownloadConfig In _FTPDownloadConfigList
            If Not String.IsNullOrEmpty(udtFTPDownloadConfig.strDesktopLinkExePath) Then
                udtFileManager.CreateDesktopShortCut(udtFTPDownloadConfig.strDesktopLinkExePath, udtFTPDownloadConfig.strApplicationName)
            End If
            If Not String.IsNullOrEmpty(udtFTPDownloadConfig.strStartMenueLinkExePath) Then
                udtFileManager.CreateStartmenueShortCut(udtFTPDownloadConfig.strStartMenueLinkExePath, udtFTPDownloadConfig.strApplicationName)
            End If
        Next
        Dim _WriteStatus As New WriteStatusDelegate(AddressOf WriteStatus)
        Me.Invoke(_WriteStatus, " " & getLanguageText("ShortCutCreated"))
        Me.Invoke(_WriteStatus, "-----------------------------------------------------------------------------")

        Dim _FinishDownload As New FinishDownloadDelegate(AddressOf FinishDownload)
        Me.Invoke(_FinishDownload, blnExit)
    End Sub

    ''' <summary>
    '''    After Download
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FinishDownload(ByVal blnExit As Boolean)
        cmdExit.Visible = True
        If Not _DownloadControl Is Nothing Then
            _DownloadControl.ProgressBar1.Visible = False
        End If
        If blnExit Then
            System.Threading.Thread.Sleep(1000)
            Me.Close()
        End If
    End Sub

    ''' <summary>
    '''    After Summary
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FinishSummary(ByVal blnInstallReady As Boolean)
        cmdBack.Visible = True
        cmdInstall.Visible = blnInstallReady
        If Not _SummaryControl Is Nothing Then
            _SummaryControl.ProgressBar1.Visible = False
        End If
    End Sub

    ''' <summary>
    '''    Add Text to Summary Elements
    ''' </summary>
    ''' <param name="strStatus"></param>
    ''' <remarks></remarks>
    Private Sub WriteSummary(ByVal strStatus As String)
        If Not String.IsNullOrEmpty(_SummaryControl.txtSummaryList.Text) Then
            _SummaryControl.txtSummaryList.AppendText(vbCrLf & strStatus)
        Else
            _SummaryControl.txtSummaryList.AppendText(strStatus)
        End If
    End Sub

    ''' <summary>
    '''    Add Text to Download Elements
    ''' </summary>
    ''' <param name="strStatus"></param>
    ''' <remarks></remarks>
    Private Sub WriteStatus(ByVal strStatus As String)
        If Not String.IsNullOrEmpty(_DownloadControl.txtDownloadStatus.Text) Then
            _DownloadControl.txtDownloadStatus.AppendText(vbCrLf & strStatus)
        Else
            _DownloadControl.txtDownloadStatus.AppendText(strStatus)
        End If
        _DownloadControl.txtDownloadStatus.Select(_DownloadControl.txtDownloadStatus.Text.Length, 0)
        _DownloadControl.txtDownloadStatus.ScrollToCaret()
    End Sub

    ''' <summary>
    '''    Add Text to Download Elements
    '''    Replace if Last Statustext starts with strStatus 
    ''' </summary>
    ''' <param name="strStatus"></param>
    ''' <remarks></remarks>
    Private Sub UpdateStatus(ByVal strStatus As String)
        If Not String.IsNullOrEmpty(_DownloadControl.txtDownloadStatus.Text) Then
            _DownloadControl.txtDownloadStatus.Text = _DownloadControl.txtDownloadStatus.Text.Substring(0, InStrRev(_DownloadControl.txtDownloadStatus.Text, vbCrLf))
            _DownloadControl.txtDownloadStatus.AppendText(vbCrLf & strStatus)
            _DownloadControl.txtDownloadStatus.Select(_DownloadControl.txtDownloadStatus.Text.Length, 0)
            _DownloadControl.txtDownloadStatus.ScrollToCaret()
        End If
    End Sub

    Public Delegate Sub WriteSummaryDelegate(ByVal strStatus As String)
    Public Delegate Sub FinishSummaryDelegate(ByVal blnInstallReady As Boolean)
    Public Delegate Sub WriteStatusDelegate(ByVal strStatus As String)
    Public Delegate Sub UpdateStatusDelegate(ByVal strStatus As String)
    Public Delegate Sub CreateShortCutDelegate(ByVal blnExit As Boolean)
    Public Delegate Sub FinishDownloadDelegate(ByVal blnExit As Boolean)
End Class
