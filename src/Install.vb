Imports System.Threading
Imports System.Reflection
Imports System.IO
Imports WinInstaller.ProductUpdate
Imports System.Diagnostics

Partial Public Class Install

    Private _InstallLicense As InstallLicense
    Private _InstallApplication As InstallApplication
    Private _InstallServer As InstallServer
    Private _SummaryControl As SummaryControl
    Private _DownloadControl As DownloadControl
    ''' <summary>
    ''' Work list shared between the UI thread and the worker threads. It is assigned on the UI
    ''' thread (in Install_Load or cmdNext_Click) before a worker starts and filled by
    ''' LoadSummaryThread. DownloadDataThread, UnInstallThread and CreateShortCut then read it. It
    ''' stays Nothing until one of those paths runs, so cmdInstall_Click relies on the summary step
    ''' having created it.
    ''' </summary>
    Private _FTPDownloadConfigList As List(Of FTPDownloadConfig)

    ''' <summary>
    ''' One product to fetch, install or remove. Because this is a Structure, every For Each over a
    ''' list of these yields a copy, and changes to the loop variable do not go back into the list.
    ''' For that reason LoadSummaryThread adds the filled-in copy to _FTPDownloadConfigList.
    ''' </summary>
    Private Structure FTPDownloadConfig
        Dim intProductID As Integer
        Dim intProductVersionID As Integer
        ''' <summary>
        ''' Zero means the service gave no hardware version ID. DownloadDataThread reports
        ''' completion to the update service only when this is above zero.
        ''' </summary>
        Dim intHardwareProductVersionID As Integer
        Dim strApplicationName As String
        Dim strApplicationVersion As String
        Dim strDestinationPath As String
        ''' <summary>
        ''' Program or installer file started after this entry downloads successfully, with
        ''' strStartupParameter as its arguments. On the command-line path it is also the program
        ''' started before exiting when nothing needs downloading.
        ''' </summary>
        Dim strStartupPath As String
        Dim strStartupParameter As String
        ''' <summary>
        ''' When set, the form closes after the work finishes. DownloadDataThread passes on only the
        ''' flag of the last entry it processed.
        ''' </summary>
        Dim blnExitAfterDownload As Boolean
        Dim strDesktopLinkExePath As String
        Dim strStartMenueLinkExePath As String
        ''' <summary>
        ''' Command line stored as the uninstall entry in the registry after a successful download.
        ''' </summary>
        Dim strUninstallExePath As String
        ''' <summary>
        ''' Size reported by the update service. The summary shows it divided by 1000 as kB. On the
        ''' command-line path, zero means there is nothing to download.
        ''' </summary>
        Dim lngDownloadSize As Long
    End Structure

    ''' <summary>
    ''' A worker thread passes each of these delegates to Me.Invoke so that the target method
    ''' touches the controls on the UI thread.
    ''' </summary>
    Public Delegate Sub CreateShortCutDelegate(blnExit As Boolean)
    Public Delegate Sub FinishDownloadDelegate(blnExit As Boolean)
    Public Delegate Sub FinishSummaryDelegate(blnInstallReady As Boolean)
    Public Delegate Sub UpdateStatusDelegate(strStatus As String)
    Public Delegate Sub WriteStatusDelegate(strStatus As String)
    Public Delegate Sub WriteSummaryDelegate(strStatus As String)

#Region "Form Load Handling"

    Private Sub Install_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim myAssemblyName As AssemblyName

        myAssemblyName = System.Reflection.Assembly.GetExecutingAssembly.GetName()

        ' The title shows Major.Minor.Build with Minor and Build padded to four digits, e.g.
        ' version 3.5.12 gives 3.0005.0012.
        If myAssemblyName IsNot Nothing Then
            Me.Text = "ems Installer X" & myAssemblyName.Version.Major.ToString() & "." & myAssemblyName.Version.Minor.ToString("0000") & "." & myAssemblyName.Version.Build.ToString("0000")

            myAssemblyName = Nothing
        End If

        ' All pages start hidden, and so do the footer buttons. The code below decides from the
        ' command line which page, if any, becomes visible.
        _InstallLicense = New InstallLicense
        pnlContent.Controls.Add(_InstallLicense)
        _InstallLicense.Visible = False

        _InstallApplication = New InstallApplication
        pnlContent.Controls.Add(_InstallApplication)
        _InstallApplication.Visible = False

        _InstallServer = New InstallServer
        pnlContent.Controls.Add(_InstallServer)
        _InstallServer.Visible = False

        _SummaryControl = New SummaryControl
        pnlContent.Controls.Add(_SummaryControl)
        _SummaryControl.Visible = False

        _DownloadControl = New DownloadControl
        pnlContent.Controls.Add(_DownloadControl)
        _DownloadControl.Visible = False

        cmdBack.Visible = False
        cmdNext.Visible = False
        cmdInstall.Visible = False
        cmdExit.Visible = False

        ' Element 0 is the installer's own path. The startup-path test below excludes it by its
        ' file name.
        Dim strArguments = System.Environment.GetCommandLineArgs()
        Dim ftpDownloadConfig As New FTPDownloadConfig

        Dim UninstallMode As Boolean = False
        Dim CheckVersion As Boolean = False

        If strArguments IsNot Nothing Then

            Dim strSystemCode As String = String.Empty
            Dim intProductID As Nullable(Of Integer)

            ' The default destination is the folder of the running installer unless /installpath:
            ' overrides it.
            ftpDownloadConfig.strDestinationPath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)

            For i As Integer = 0 To strArguments.Length - 1
                ' Prefixes are matched case-insensitively anywhere in the argument. The value is
                ' taken from a fixed offset equal to the prefix length: 11 for /productid:, 12 for
                ' /systemcode:, 13 for /installpath:. A non-numeric product ID is ignored and
                ' leaves intProductID without a value.
                If InStr(strArguments(i).ToLower, "/productid:") > 0 Then
                    If IsNumeric(strArguments(i).Substring(11)) Then
                        intProductID = CInt(strArguments(i).Substring(11))
                    End If
                End If

                If InStr(strArguments(i).ToLower, "/systemcode:") > 0 Then
                    strSystemCode = strArguments(i).Substring(12).ToUpper
                End If

                ' Path.GetDirectoryName drops whatever follows the last separator, so a trailing
                ' backslash is ensured first. "/installpath:C:\Apps" becomes "C:\Apps\" and then
                ' "C:\Apps", the same result as "/installpath:C:\Apps\".
                If InStr(strArguments(i).ToLower, "/installpath:") > 0 Then
                    If strArguments(i).Substring(13).EndsWith("\") Then
                        ftpDownloadConfig.strDestinationPath = System.IO.Path.GetDirectoryName(strArguments(i).Substring(13))
                    Else
                        ftpDownloadConfig.strDestinationPath = System.IO.Path.GetDirectoryName(strArguments(i).Substring(13) & "\")
                    End If
                End If

                If InStr(strArguments(i).ToLower, "/uninstall") > 0 Then
                    UninstallMode = True
                End If

                ' Checking a version implies that the form closes after the work, whether or not a
                ' download turns out to be needed.
                If InStr(strArguments(i).ToLower, "/checkversion") > 0 Then
                    CheckVersion = True
                    ftpDownloadConfig.blnExitAfterDownload = True
                End If

                ' Any other argument that contains ":\" or ".exe" is taken as the program to start
                ' afterwards. Three kinds of argument are excluded: any containing vshost.exe, the
                ' /installpath: argument, and the installer's own executable. Such an argument
                ' also makes the form exit when done.
                If (InStr(strArguments(i), ":\") > 0 Or InStr(strArguments(i), ".exe") > 0) And (InStr(strArguments(i), "vshost.exe") <= 0 And InStr(strArguments(i).ToLower, "/installpath:") <= 0 And InStr(strArguments(i).ToLower, System.IO.Path.GetFileName(System.Windows.Forms.Application.ExecutablePath).ToLower) <= 0) Then
                    ftpDownloadConfig.strStartupPath = strArguments(i)
                    ftpDownloadConfig.blnExitAfterDownload = True
                End If

            Next

            ' Without a valid /productid: argument, no update service call is made and the ID
            ' stays zero. Neither the uninstall branch nor the download branch below can then run.
            If intProductID.HasValue Then
                Dim udtProductUpdateManager As New ProductUpdateManager

                ' The call is made only when /systemcode: gave a non-empty code, and its return
                ' value is not used here.
                If Not String.IsNullOrEmpty(strSystemCode) Then
                    udtProductUpdateManager.CheckLicenseKeyByHardwareCode_v001(strSystemCode)
                End If

                Dim intProductIDList As New List(Of Integer)
                intProductIDList.Add(intProductID)

                ' Only the first returned entry is used below, since a single product ID is
                ' requested.
                Dim udtProductVersionList = udtProductUpdateManager.CheckVersionList_v001(intProductIDList)

                ' This is set before the version list is checked, so /uninstall still reaches its
                ' branch when the service returns no versions.
                ftpDownloadConfig.intProductID = intProductID

                ' An empty list shows the hardware-not-found warning on the license page. The
                ' download size stays zero, so unless /uninstall or exit-after-download applies,
                ' the wizard below opens with that warning.
                If udtProductVersionList.Count = 0 Then
                    _InstallLicense.pnlWarningHardwareNotFound.Visible = True
                Else

                    Dim DwnLoadProduct As Boolean = True

                    ' With /checkversion, the download is skipped when the registry's uninstall
                    ' entry for this product carries exactly the version text the service returns.
                    ' The download size then stays zero, and the exit-after-download branch below
                    ' starts the program, if one was given, and closes.
                    If CheckVersion Then
                        Dim udtRegistryManager As New RegistryManager
                        Dim udtUninstallInformation = udtRegistryManager.getUninstallInformation("ems Product " & intProductID.ToString, False)

                        If Not String.IsNullOrEmpty(udtUninstallInformation.DisplayName) Then
                            If udtUninstallInformation.DisplayVersion = udtProductVersionList(0).ProductVersionText Then
                                DwnLoadProduct = False
                            End If
                        End If

                        udtRegistryManager = Nothing
                    End If

                    If DwnLoadProduct Then

                        ftpDownloadConfig.intHardwareProductVersionID = udtProductVersionList(0).HardwareProductVersionID
                        ftpDownloadConfig.intProductVersionID = udtProductVersionList(0).ProductVersionID
                        ftpDownloadConfig.strApplicationName = udtProductVersionList(0).ProductText
                        ftpDownloadConfig.strApplicationVersion = udtProductVersionList(0).ProductVersionText
                        ftpDownloadConfig.lngDownloadSize = udtProductVersionList(0).DownloadSize

                        ' Uninstalling later reruns this installer with the same product ID and
                        ' /uninstall, which leads to the uninstall branch below.
                        ftpDownloadConfig.strUninstallExePath = System.Windows.Forms.Application.ExecutablePath & " /productid:" & intProductID & " /uninstall"

                    End If

                End If

            End If

            ' Uninstall takes priority over downloading. Both branches put the single command-line
            ' entry into the shared list before the worker thread is created.
            If ftpDownloadConfig.intProductID > 0 And UninstallMode Then
                _DownloadControl.Visible = True
                _DownloadControl.txtDownloadStatus.Visible = True
                _DownloadControl.ProgressBar1.Visible = True

                _FTPDownloadConfigList = New List(Of FTPDownloadConfig)
                _FTPDownloadConfigList.Add(ftpDownloadConfig)

                Dim ThreadObject As New System.Threading.Thread(AddressOf UnInstallThread)
                ' Started once Load is through: until then Mono runs the thread's Invoke calls on
                ' the thread itself, beside this one.
                Me.BeginInvoke(New MethodInvoker(AddressOf ThreadObject.Start))
            ElseIf ftpDownloadConfig.lngDownloadSize > 0 And Not String.IsNullOrEmpty(ftpDownloadConfig.strDestinationPath) Then

                _DownloadControl.Visible = True
                _DownloadControl.txtDownloadStatus.Visible = True
                _DownloadControl.ProgressBar1.Visible = True

                _FTPDownloadConfigList = New List(Of FTPDownloadConfig)
                _FTPDownloadConfigList.Add(ftpDownloadConfig)

                Dim ThreadObject As New System.Threading.Thread(AddressOf DownloadDataThread)
                ' Started once Load is through: until then Mono runs the thread's Invoke calls on
                ' the thread itself, beside this one.
                Me.BeginInvoke(New MethodInvoker(AddressOf ThreadObject.Start))
            Else

                ' This point is reached on the command-line path when nothing has to be
                ' downloaded. With /checkversion or a startup program given, that program is
                ' started if present, and the installer quits without showing the wizard. Exit Sub
                ' also skips the file-name licence check and setLanguage.
                If ftpDownloadConfig.blnExitAfterDownload Then
                    If Not String.IsNullOrEmpty(ftpDownloadConfig.strStartupPath) Then
                        Dim udtFileManager As New FileManager
                        udtFileManager.StartUpApplication(ftpDownloadConfig.strStartupPath, String.Empty)
                    End If

                    Application.Exit()
                    Exit Sub
                End If

                ' Interactive wizard: the license page is shown first, with Next as the only
                ' button.
                _InstallLicense.Visible = True
                cmdNext.Visible = True

                Dim udtRegistryManager As New RegistryManager
                Dim udtUninstallInformation As RegistryManager.UninstallInformation

                ' The application checkboxes are preselected from the uninstall entries this
                ' installer writes, so a rerun offers the products already registered. The entry
                ' for product ID 6 can only tick its box, while the entries for IDs 5 and 7 also
                ' untick theirs.
                udtUninstallInformation = udtRegistryManager.getUninstallInformation("ems Product 6", False)
                If Not String.IsNullOrEmpty(udtUninstallInformation.DisplayName) Then
                    _InstallApplication.chkEMSClient.Checked = True
                End If

                udtUninstallInformation = udtRegistryManager.getUninstallInformation("ems Product 5", False)
                If Not String.IsNullOrEmpty(udtUninstallInformation.DisplayName) Then
                    _InstallApplication.chkEMSPos.Checked = True
                Else
                    _InstallApplication.chkEMSPos.Checked = False
                End If

                udtUninstallInformation = udtRegistryManager.getUninstallInformation("ems Product 7", False)
                If Not String.IsNullOrEmpty(udtUninstallInformation.DisplayName) Then
                    _InstallApplication.chkEMSServerTool.Checked = True
                Else
                    _InstallApplication.chkEMSServerTool.Checked = False
                End If

                udtRegistryManager = Nothing

            End If

        End If

        ' If the installer's file name contains an underscore, the part before the first one
        ' becomes the system code, e.g. "ab12_setup.exe" gives "AB12". A nonzero licence status
        ' then skips the license page and opens the application page with Back visible.
        Dim strApplicationName As String = System.IO.Path.GetFileName(System.Windows.Forms.Application.ExecutablePath)

        If strApplicationName.Split("_").Length > 1 Then
            _InstallLicense.txtSystemCode.Text = strApplicationName.Split("_")(0).ToUpper

            Dim enuLisenceKeyStatus As InstallLicense.enuLisenceKeyStatus = _InstallLicense.CheckLisenceKey()

            ' The enum is converted to Boolean here, so any nonzero status counts as accepted, not
            ' just one particular member.
            If enuLisenceKeyStatus Then
                _InstallLicense.Visible = False
                _InstallApplication.Visible = True
                _InstallServer.Visible = False
                _DownloadControl.Visible = False

                cmdBack.Visible = True
            End If
        End If

        ' This runs last so that the texts of all pages, including any just made visible, follow
        ' the current UI culture.
        setLanguage()
    End Sub

    Private Sub imgDEENFRITRU_Click(sender As Object, e As EventArgs) Handles imgDE.Click, imgEN.Click, imgFR.Click, imgIT.Click, imgRU.Click
        ' The clicked picture box is identified by its Name, and imgDE falls to de-CH through Case
        ' Else. Only the UI thread's culture changes, and setLanguage then rewrites every page's
        ' texts.
        Select Case CType(sender, PictureBox).Name
            Case "imgEN"
                Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("en-GB")

            Case "imgFR"
                Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("fr-FR")

            Case "imgIT"
                Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("it-IT")

            Case "imgRU"
                Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("ru-RU")

            Case Else
                Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("de-CH")

        End Select

        setLanguage()
    End Sub

#End Region

#Region "Button Handling"

    ''' <summary>
    ''' Back moves the wizard one page towards the license page. The visible page decides the
    ''' target, checked in the order application, server, summary. From the summary, on-premise
    ''' licences return to the server page and all others to the application page.
    ''' </summary>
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
            If _InstallLicense.CheckLisenceKey() = InstallLicense.enuLisenceKeyStatus.ValidOnPremise Then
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

        ' Whatever page Back lands on, Next becomes available again and Install is hidden until a
        ' new summary is built.
        cmdNext.Visible = True
        cmdInstall.Visible = False
    End Sub

    ''' <summary>
    ''' Next advances the wizard. From the license page it goes to the application page, only for a
    ''' nonzero licence status. The application page goes, once its folder check passes, to the
    ''' server page for on-premise licences and to the summary otherwise. The server page goes to
    ''' the summary once its folder check passes. A failed check leaves the current page shown.
    ''' </summary>
    Private Sub cmdNext_Click(sender As Object, e As EventArgs) Handles cmdNext.Click
        Dim blnCreateSummary As Boolean = False

        If Not _InstallLicense Is Nothing AndAlso _InstallLicense.Visible Then
            Dim enuLisenceKeyStatus = _InstallLicense.CheckLisenceKey()

            If enuLisenceKeyStatus Then
                _InstallLicense.Visible = False
                _InstallApplication.Visible = True
                _InstallServer.Visible = False
                _DownloadControl.Visible = False

                cmdBack.Visible = True
            End If
        ElseIf Not _InstallApplication Is Nothing AndAlso _InstallApplication.Visible Then

            Dim blnInstallPathExists As Boolean = _InstallApplication.CheckInstallFolder()

            If blnInstallPathExists Then

                If _InstallLicense.CheckLisenceKey() = InstallLicense.enuLisenceKeyStatus.ValidOnPremise Then
                    _InstallLicense.Visible = False
                    _InstallApplication.Visible = False
                    _InstallServer.Visible = True
                    _DownloadControl.Visible = False
                Else
                    _InstallLicense.Visible = False
                    _InstallApplication.Visible = False
                    _InstallServer.Visible = False
                    blnCreateSummary = True
                    _DownloadControl.Visible = False
                    cmdNext.Visible = False
                End If

            End If
        ElseIf Not _InstallServer Is Nothing AndAlso _InstallServer.Visible Then
            If _InstallServer.CheckInstallFolder = True Then
                _InstallLicense.Visible = False
                _InstallApplication.Visible = False
                _InstallServer.Visible = False
                blnCreateSummary = True
                _DownloadControl.Visible = False
                cmdNext.Visible = False
            End If
        End If

        ' While LoadSummaryThread builds the summary, Back, Next and Install are all hidden.
        ' FinishSummary shows Back again and decides on Install.
        If blnCreateSummary Then
            cmdBack.Visible = False
            cmdInstall.Visible = False

            _SummaryControl.Visible = True
            ' A fresh list replaces any earlier one, so going back and forward does not accumulate
            ' entries. It must be created here, before the thread starts, because
            ' LoadSummaryThread adds to it without creating it.
            _FTPDownloadConfigList = New List(Of FTPDownloadConfig)

            _SummaryControl.txtSummaryList.Text = ""
            _SummaryControl.ProgressBar1.Visible = True

            Dim ThreadObject As New System.Threading.Thread(AddressOf LoadSummaryThread)
            ThreadObject.Start()
        Else
            _SummaryControl.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Install runs the list that the last summary built. An empty list (nothing selected, or no
    ''' selected product matched a version from the service) goes straight to FinishDownload, which
    ''' only offers Exit.
    ''' </summary>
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
            Exit Sub
        Else
            _InstallLicense.Visible = False
            _InstallApplication.Visible = False
            _InstallServer.Visible = False
            _SummaryControl.Visible = False
            _DownloadControl.Visible = True

            Dim ThreadObject As New System.Threading.Thread(AddressOf DownloadDataThread)
            ThreadObject.Start()

        End If

    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
#End Region

#Region "Multilanguage Handling"

    ''' <summary>
    ''' setLanguageText does not descend into nested containers, so every panel whose labels,
    ''' buttons or checkboxes need translating is listed here explicitly. A new panel must be added
    ''' to this list.
    ''' </summary>
    Private Sub setLanguage()
        setLanguageText(pnlFooter.Controls)

        setLanguageText(_InstallLicense.Controls)
        setLanguageText(_InstallLicense.pnlWarningHardwareNotFound.Controls)
        setLanguageText(_InstallLicense.pnlWarningLicenseKey.Controls)

        setLanguageText(_InstallApplication.Controls)
        setLanguageText(_InstallApplication.pnlInfoAdminRights.Controls)
        setLanguageText(_InstallApplication.pnlWarningInstallPath.Controls)

        setLanguageText(_InstallServer.Controls)
        setLanguageText(_InstallServer.pnlInstallServerOptions.Controls)
        setLanguageText(_InstallServer.pnlInfoAdminRights.Controls)
        setLanguageText(_InstallServer.pnlWarningInstallSQLServer.Controls)
        setLanguageText(_InstallServer.pnlWarningInstallPathWeb.Controls)

        setLanguageText(_SummaryControl.Controls)

        setLanguageText(_DownloadControl.Controls)
    End Sub

    ''' <summary>
    ''' Only controls whose exact type is Label, Button or CheckBox are translated; subclasses are
    ''' skipped. The resource key is the parent name plus the control name plus the upper-case
    ''' two-letter language. For example, cmdNext in pnlFooter under de-CH looks up
    ''' "pnlFootercmdNextDE". A missing key keeps the designer text and prints the key and its
    ''' language-less form to the debug output.
    ''' </summary>
    Private Sub setLanguageText(myControlCollection As Control.ControlCollection)
        For Each myControl As Control In myControlCollection
            If myControl.GetType = GetType(System.Windows.Forms.Label) Or myControl.GetType = GetType(System.Windows.Forms.Button) Or myControl.GetType = GetType(System.Windows.Forms.CheckBox) Then
                Dim strResourceName As String = ""

                If myControl.Parent Is Nothing Then
                    strResourceName = myControl.Name & Thread.CurrentThread.CurrentUICulture.TwoLetterISOLanguageName.ToUpper
                Else
                    strResourceName = myControl.Parent.Name & myControl.Name & Thread.CurrentThread.CurrentUICulture.TwoLetterISOLanguageName.ToUpper
                End If

                Dim strText As String = My.Resources.Content.ResourceManager.GetString(strResourceName)

                If Not String.IsNullOrEmpty(strText) Then
                    myControl.Text = strText
                Else
                    Debug.Print("Missing Text;" & strResourceName & ";" & myControl.Text & ";" & strResourceName.Substring(0, strResourceName.Length - 2))
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' The lookup key is "NoControl" plus the key plus the two-letter language, e.g.
    ''' "DownloadStart" under en-GB becomes "NoControlDownloadStartEN". Every "{ReplaceText}" in the
    ''' found text is replaced with strReplaceText. When no text exists, the bare key is returned so
    ''' the status box still shows something. The culture used is that of the calling thread.
    ''' </summary>
    Private Function getLanguageText(strRessourceNameWithoutISOCode As String, Optional strReplaceText As String = "") As String
        Dim strResourceName As String = ""

        strResourceName = "NoControl" & strRessourceNameWithoutISOCode & Thread.CurrentThread.CurrentUICulture.TwoLetterISOLanguageName.ToUpper

        Dim strText As String = My.Resources.Content.ResourceManager.GetString(strResourceName)

        If Not String.IsNullOrEmpty(strText) Then
            strText = strText.Replace("{ReplaceText}", strReplaceText)
            Return strText
        Else
            Debug.Print("Missing Text;" & strResourceName & ";NoControl;" & strResourceName.Substring(0, strResourceName.Length - 2))
            Return strRessourceNameWithoutISOCode
        End If

    End Function

#End Region

#Region "Summary Load Threading "

    ''' <summary>
    ''' Runs on a worker thread. It turns the checked options into download entries, asks the update
    ''' service once for the versions of all of them, and writes a summary block for each entry that
    ''' matched a version. Matched entries go into _FTPDownloadConfigList. The final FinishSummary
    ''' call enables Install only if no exception occurred.
    ''' </summary>
    Private Sub LoadSummaryThread()
        Dim udtProductUpdateManager As New ProductUpdateManager
        Dim blnInstallReady = False
        Dim udtFTPDownloadConfigList As New List(Of FTPDownloadConfig)

        Try
            Dim udtWriteSummmaryDelegate = New WriteSummaryDelegate(AddressOf WriteSummary)

            ' Version EMS Client
            If _InstallApplication.chkEMSClient.Checked Then
                Dim udtFTPDownloadConfig As New FTPDownloadConfig

                udtFTPDownloadConfig.intProductID = 6
                ' Application paths are the chosen install folder plus a fixed subfolder. Shortcut
                ' targets are set only when their checkbox is ticked, and DownloadDataThread
                ' creates shortcuts only for entries where these targets are non-empty.
                udtFTPDownloadConfig.strDestinationPath = _InstallApplication.txtInstallPathApp.Text & "\ems Client"

                If _InstallApplication.chkCreateDesktopShortcut.Checked Then
                    udtFTPDownloadConfig.strDesktopLinkExePath = _InstallApplication.txtInstallPathApp.Text & "\ems Client\EMS_ContactCenter.exe"
                End If

                If _InstallApplication.chkCreateStartmenuShortcut.Checked Then
                    udtFTPDownloadConfig.strStartMenueLinkExePath = _InstallApplication.txtInstallPathApp.Text & "\ems Client\EMS_ContactCenter.exe"
                End If

                udtFTPDownloadConfig.strUninstallExePath = _InstallApplication.txtInstallPathApp.Text & "\ems Client\EMS_ContactCenter.exe /uninstall"
                udtFTPDownloadConfig.strStartupPath = _InstallApplication.txtInstallPathApp.Text & "\ems Client\EMS_ContactCenter.exe"

                udtFTPDownloadConfigList.Add(udtFTPDownloadConfig)
            End If

            ' Version EMS POS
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

                udtFTPDownloadConfigList.Add(udtFTPDownloadConfig)
            End If

            ' Version EMS Server Tools
            If _InstallApplication.chkEMSServerTool.Checked Or _InstallApplication.chkEMSServerToolService.Checked Then
                ' One entry covers both checkboxes. Ticking the service box also makes
                ' InstallService.cmd run after the download, with the quoted service executable
                ' path as its argument.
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

                udtFTPDownloadConfigList.Add(udtFTPDownloadConfig)
            End If

            ' Version EMS Database
            If _InstallServer.chkEMSDatabase.Checked Then
                Dim udtFTPDownloadConfig As New FTPDownloadConfig

                udtFTPDownloadConfig.intProductID = 18
                ' The entries for product IDs 18, 15, 16 or 17, and 12 or 13 are downloaded below
                ' the temporary folder rather than the install folder. Those with a startup path
                ' run the downloaded file once everything is written.
                udtFTPDownloadConfig.strDestinationPath = My.Computer.FileSystem.SpecialDirectories.Temp & "\ems\MasterEmptyDB"

                udtFTPDownloadConfigList.Add(udtFTPDownloadConfig)
            End If

            ' Version emsWeb
            If _InstallServer.chkEMSWeb.Checked Then
                Dim udtFTPDownloadConfig As New FTPDownloadConfig

                udtFTPDownloadConfig.intProductID = 2
                udtFTPDownloadConfig.strDestinationPath = _InstallServer.txtInstallPathWeb.Text + "\emsWeb"

                udtFTPDownloadConfigList.Add(udtFTPDownloadConfig)
            End If

            ' Version emsMobile
            If _InstallServer.chkEMSMobile.Checked Then
                Dim udtFTPDownloadConfig As New FTPDownloadConfig

                udtFTPDownloadConfig.intProductID = 3
                udtFTPDownloadConfig.strDestinationPath = _InstallServer.txtInstallPathWeb.Text & "\emsMobile"

                udtFTPDownloadConfigList.Add(udtFTPDownloadConfig)
            End If

            ' Version emsConnect
            If _InstallServer.chkEMSConnect.Checked Then
                Dim udtFTPDownloadConfig As New FTPDownloadConfig

                udtFTPDownloadConfig.intProductID = 8
                udtFTPDownloadConfig.strDestinationPath = _InstallServer.txtInstallPathWeb.Text + "\emsConnect"

                udtFTPDownloadConfigList.Add(udtFTPDownloadConfig)
            End If

            ' Version emsPrint
            If _InstallServer.chkEMSPrint.Checked Then
                Dim udtFTPDownloadConfig As New FTPDownloadConfig

                udtFTPDownloadConfig.intProductID = 4
                udtFTPDownloadConfig.strDestinationPath = _InstallServer.txtInstallPathWeb.Text + "\emsPrint"

                udtFTPDownloadConfigList.Add(udtFTPDownloadConfig)
            End If

            ' Version POS for .NET
            If _InstallApplication.chkPos4Net.Checked Then
                Dim udtFTPDownloadConfig As New FTPDownloadConfig

                udtFTPDownloadConfig.intProductID = 15
                udtFTPDownloadConfig.strDestinationPath = My.Computer.FileSystem.SpecialDirectories.Temp & "\ems\Pos for net"
                udtFTPDownloadConfig.strStartupPath = My.Computer.FileSystem.SpecialDirectories.Temp & "\ems\Pos for net\PosForDotNet-1.14.1.msi"

                udtFTPDownloadConfigList.Add(udtFTPDownloadConfig)
            End If

            ' Version SQL Server Express
            If _InstallServer.chkSQLServer2014Exp.Checked Then
                Dim udtFTPDownloadConfig As New FTPDownloadConfig

                ' IntPtr.Size is 8 in a 64-bit process and 4 in a 32-bit one, so the choice
                ' follows the bitness of this installer process.
                If IntPtr.Size = 8 Then
                    udtFTPDownloadConfig.intProductID = 17
                    udtFTPDownloadConfig.strDestinationPath = My.Computer.FileSystem.SpecialDirectories.Temp & "\ems\SQL Server"
                    udtFTPDownloadConfig.strStartupPath = My.Computer.FileSystem.SpecialDirectories.Temp & "\ems\SQL Server\SQLEXPR_x64_ENU.exe"
                Else
                    udtFTPDownloadConfig.intProductID = 16
                    udtFTPDownloadConfig.strDestinationPath = My.Computer.FileSystem.SpecialDirectories.Temp & "\ems\SQL Server"
                    udtFTPDownloadConfig.strStartupPath = My.Computer.FileSystem.SpecialDirectories.Temp & "\ems\SQL Server\SQLEXPR_x86_ENU.exe"
                End If

                udtFTPDownloadConfigList.Add(udtFTPDownloadConfig)
            End If

            ' Version Crystal Reports
            If _InstallApplication.chkCrystalReports.Checked Or _InstallServer.chkCrystalReports.Checked Then
                ' A single entry is added when the box on either page is ticked, so these files
                ' are fetched only once.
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

                udtFTPDownloadConfigList.Add(udtFTPDownloadConfig)
            End If

            Dim udtProductIDList = New List(Of Integer)

            ' Every entry built above has a positive ID, so this filter passes them all. The whole
            ' list is sent in one service call.
            For Each udtFTPDownloadConfig In udtFTPDownloadConfigList.FindAll(Function(x) x.intProductID > 0)
                udtProductIDList.Add(udtFTPDownloadConfig.intProductID)
            Next

            Dim udtProductVersionList = udtProductUpdateManager.CheckVersionList_v001(udtProductIDList)

            For Each ftpDownloadConfig In udtFTPDownloadConfigList
                If ftpDownloadConfig.intProductID > 0 Then
                    Dim udtProductVersion As ProductVersion_v001

                    ' Entries are matched by product ID. An entry without a matching version is
                    ' left out of the work list and shows only the separator line in the summary.
                    udtProductVersion = udtProductVersionList.Find(Function(x) x.ProductID = ftpDownloadConfig.intProductID)

                    If Not udtProductVersion Is Nothing Then
                        ftpDownloadConfig.intHardwareProductVersionID = udtProductVersion.HardwareProductVersionID
                        ftpDownloadConfig.intProductVersionID = udtProductVersion.ProductVersionID
                        ftpDownloadConfig.strApplicationName = udtProductVersion.ProductText
                        ftpDownloadConfig.strApplicationVersion = udtProductVersion.ProductVersionText
                        ftpDownloadConfig.lngDownloadSize = udtProductVersion.DownloadSize

                        ' Example block for ID 6, version text "2.1" and DownloadSize 2,345,678.
                        ' The lines read "06 - <name>", then "    Version 2.1 (2346kB)", with the
                        ' bytes divided by 1000 and rounded, then the destination path.
                        Me.Invoke(udtWriteSummmaryDelegate, ftpDownloadConfig.intProductID.ToString("00") & " - " & ftpDownloadConfig.strApplicationName)
                        Me.Invoke(udtWriteSummmaryDelegate, "    Version " & ftpDownloadConfig.strApplicationVersion & " (" & (ftpDownloadConfig.lngDownloadSize / 1000).ToString("0") & "kB)")
                        Me.Invoke(udtWriteSummmaryDelegate, "    HTTPS > " & ftpDownloadConfig.strDestinationPath)

                        ' ftpDownloadConfig is a copy of the list element, so the enriched copy is
                        ' what goes into the shared work list. udtFTPDownloadConfigList keeps the
                        ' bare entries.
                        _FTPDownloadConfigList.Add(ftpDownloadConfig)
                    End If

                End If

                Me.Invoke(udtWriteSummmaryDelegate, "-----------------------------------------------------------------------------")
            Next

            blnInstallReady = True
        Catch ex As Exception
            ' Any failure, including the service call, ends the loop. Entries added before the
            ' failure stay in the work list, but blnInstallReady stays False, so Install is not
            ' offered.
            Dim udtWriteSummmaryDelegate = New WriteSummaryDelegate(AddressOf WriteSummary)
            Me.Invoke(udtWriteSummmaryDelegate, "ERROR: " & ex.Message)
        End Try

        ' This is called whether or not an exception occurred, so Back and the hidden progress bar
        ' are restored either way.
        Dim udtFinishSummmaryDelegate = New FinishSummaryDelegate(AddressOf FinishSummary)
        Me.Invoke(udtFinishSummmaryDelegate, blnInstallReady)

    End Sub


#End Region

#Region "UnInstall Threading"
    ''' <summary>
    ''' Runs on a worker thread for the /uninstall command line. For each entry it looks up the
    ''' registry uninstall entry written by DownloadDataThread and deletes the recorded install
    ''' folder with all its contents. A delete error is reported for that entry and does not stop
    ''' the loop. blnExit stays False, so the form stays open with Exit shown.
    ''' </summary>
    Private Sub UnInstallThread()
        Dim blnExit As Boolean = False
        Dim udtRegistryManager As New RegistryManager

        For Each udtFTPDownloadConfig In _FTPDownloadConfigList
            Dim udtUninstallInformation = udtRegistryManager.getUninstallInformation("ems Product " & udtFTPDownloadConfig.intProductID.ToString, True)
            Dim udtWriteStatusDelegate As New WriteStatusDelegate(AddressOf WriteStatus)

            ' Without a recorded install location nothing is deleted; only a fixed message is
            ' written.
            If Not String.IsNullOrEmpty(udtUninstallInformation.InstallLocation) Then
                Me.Invoke(udtWriteStatusDelegate, "Uninstall: " & udtUninstallInformation.DisplayName & " " & udtUninstallInformation.DisplayVersion)
                Me.Invoke(udtWriteStatusDelegate, "-----------------------------------------------------------------------------")

                Try

                    If System.IO.Directory.Exists(udtUninstallInformation.InstallLocation) Then
                        System.IO.Directory.Delete(udtUninstallInformation.InstallLocation, True)
                        Me.Invoke(udtWriteStatusDelegate, udtUninstallInformation.InstallLocation)
                    End If

                Catch ex As Exception
                    Me.Invoke(udtWriteStatusDelegate, "Fehler: " & ex.Message)
                End Try

            Else
                Me.Invoke(udtWriteStatusDelegate, "Uninstall: Keine Informationen zur deinstallation vorhanden!")
                Me.Invoke(udtWriteStatusDelegate, "-----------------------------------------------------------------------------")
            End If

        Next

        Dim udtFinishDownloadDelegate = New FinishDownloadDelegate(AddressOf FinishDownload)
        Me.Invoke(udtFinishDownloadDelegate, blnExit)
    End Sub

#End Region

#Region "Download Threading"

    ''' <summary>
    ''' Runs on a worker thread over the shared work list in order. Each entry is downloaded; on
    ''' success the update service is told and the uninstall entry is written to the registry. A
    ''' failure affects only its own entry. At the end, either CreateShortCut or FinishDownload is
    ''' marshalled to the UI thread, and both end in FinishDownload.
    ''' </summary>
    Private Sub DownloadDataThread()
        Dim blnExit As Boolean = False
        Dim udtProductUpdateManager As New ProductUpdateManager

        For Each ftpDownloadConfig In _FTPDownloadConfigList
            Dim udtWriteStatusDelegate As New WriteStatusDelegate(AddressOf WriteStatus)
            Me.Invoke(udtWriteStatusDelegate, ftpDownloadConfig.strApplicationName & " " & ftpDownloadConfig.strApplicationVersion)
            Me.Invoke(udtWriteStatusDelegate, "-----------------------------------------------------------------------------")

            Dim DownloadOK As Boolean = DownloadDataHTTPS(ftpDownloadConfig.intProductVersionID, ftpDownloadConfig.lngDownloadSize, ftpDownloadConfig.strDestinationPath, ftpDownloadConfig.strStartupPath, ftpDownloadConfig.strStartupParameter, udtProductUpdateManager)

            If DownloadOK Then
                ' A zero hardware version ID means the service gave none, so nothing is reported.
                If ftpDownloadConfig.intHardwareProductVersionID > 0 Then
                    udtProductUpdateManager.SetUpdateCompleted(ftpDownloadConfig.intHardwareProductVersionID)
                End If

                If ftpDownloadConfig.intProductID > 0 Then
                    Try
                        Dim udtRegistryManager As New RegistryManager
                        ' The key name matches the one Install_Load and UnInstallThread read, so
                        ' later /checkversion and /uninstall runs find this version and folder. A
                        ' registry failure is reported but does not undo the download.
                        udtRegistryManager.setUninstallInformation("ems Product " & ftpDownloadConfig.intProductID.ToString(), ftpDownloadConfig.strApplicationName, ftpDownloadConfig.strApplicationVersion, "BELDELIO GmbH", ftpDownloadConfig.strDestinationPath, ftpDownloadConfig.strUninstallExePath)

                        udtRegistryManager = Nothing

                    Catch ex As Exception
                        Me.Invoke(udtWriteStatusDelegate, "Fehler: " & ex.Message)
                    End Try
                End If

            End If

            ' This is overwritten on each pass, so the last entry's flag decides whether the form
            ' closes.
            blnExit = ftpDownloadConfig.blnExitAfterDownload

        Next

        ' Shortcuts for all entries are created in one pass on the UI thread, so the list is
        ' checked for any entry with either kind of shortcut target.
        If _FTPDownloadConfigList.Exists(Function(x) Not String.IsNullOrEmpty(x.strDesktopLinkExePath)) Or _FTPDownloadConfigList.Exists(Function(x) Not String.IsNullOrEmpty(x.strStartMenueLinkExePath)) Then
            Dim udtCreateShortCutDelegate = New CreateShortCutDelegate(AddressOf CreateShortCut)
            Me.Invoke(udtCreateShortCutDelegate, blnExit)
        Else
            Dim udtFinishDownloadDelegate = New FinishDownloadDelegate(AddressOf FinishDownload)
            Me.Invoke(udtFinishDownloadDelegate, blnExit)
        End If

    End Sub

    ''' <summary>
    ''' Fetches all files of a product version, with their contents in memory, then works in two
    ''' passes. The first pass checks each target path and calls RenameFileForUpdate for it. The
    ''' second pass writes the new contents, but only if every rename succeeded. On any failure
    ''' RollbackRenameFile is called for the destination. On success the startup program, if any,
    ''' runs after two seconds. Returns whether the files were written.
    ''' </summary>
    Private Function DownloadDataHTTPS(intProductVersionID As Integer, lngDownloadSize As Long, strDestinationPath As String, strStartupPath As String, strStartupParameter As String, ByRef udtProductUpdateManager As ProductUpdateManager) As Boolean
        Dim blnDownloadOK = True
        Dim udtWriteStatusDelegate As New WriteStatusDelegate(AddressOf WriteStatus)
        Dim udtFileManager As New FileManager

        ' The size goes into the localized text as a raw byte count.
        Me.Invoke(udtWriteStatusDelegate, " " & getLanguageText("DownloadStart", lngDownloadSize.ToString))

        Try

            Dim udtDownloadFileList As List(Of DownloadFile_v001)

            udtDownloadFileList = udtProductUpdateManager.GetDownloadFileList_v002(intProductVersionID)

            ' DeleteAllOldFiles is called here when the folder exists and again after writing.
            ' Only the second call's failure is reported, as the still-in-access warning, and it
            ' does not fail the download.
            If System.IO.Directory.Exists(strDestinationPath) Then
                udtFileManager.DeleteAllOldFiles(strDestinationPath)
            End If

            Me.Invoke(udtWriteStatusDelegate, " " & getLanguageText("WiteFilesystem", udtDownloadFileList.Count.ToString))

            For Each udtDownloadFile In udtDownloadFileList
                ' SubFolder is appended directly, so it must carry its own leading backslash or be
                ' empty. Destination "C:\Apps\X", SubFolder "\bin" and FileName "a.dll" give
                ' "C:\Apps\X\bin\a.dll".
                Dim strDestinationFilePath As String = strDestinationPath + udtDownloadFile.SubFolder + "\" + udtDownloadFile.FileName

                ' A target outside the destination stops the first pass at once and fails the
                ' whole download before any new content is written. A failed rename does not stop
                ' the pass, so later files are still prepared.
                If Not IsPathInsideFolder(strDestinationPath, strDestinationFilePath) Then
                    blnDownloadOK = False
                    Exit For
                End If

                If Not System.IO.Directory.Exists(strDestinationPath + udtDownloadFile.SubFolder) Then
                    System.IO.Directory.CreateDirectory(strDestinationPath + udtDownloadFile.SubFolder)
                End If

                If Not udtFileManager.RenameFileForUpdate(strDestinationFilePath) Then
                    blnDownloadOK = False
                End If
            Next

            If blnDownloadOK Then
                For Each udtDownloadFile In udtDownloadFileList

                    Dim strDestinationFilePath As String = strDestinationPath + udtDownloadFile.SubFolder + "\" + udtDownloadFile.FileName

                    ' FileMode.Create overwrites any file still at the target.
                    Using fs As New System.IO.FileStream(strDestinationFilePath, FileMode.Create)
                        fs.Write(udtDownloadFile.Content, 0, udtDownloadFile.Content.Length)
                        fs.Flush()
                    End Using
                Next

                If Not udtFileManager.DeleteAllOldFiles(strDestinationPath) Then
                    Me.Invoke(udtWriteStatusDelegate, " " & getLanguageText("StillInAccess"))
                End If

            End If

        Catch ex As Exception
            blnDownloadOK = False
            Me.Invoke(udtWriteStatusDelegate, " " & getLanguageText("DownloadAbort"))
        End Try

        ' Startup happens only after a successful write. The two-second pause blocks this worker
        ' thread, not the UI. A failing start is only reported, so the result stays True.
        If blnDownloadOK Then
            If Not String.IsNullOrEmpty(strStartupPath) Then
                System.Threading.Thread.Sleep(2000)

                Try
                    udtFileManager.StartUpApplication(strStartupPath, strStartupParameter)
                Catch ex As Exception
                    Me.Invoke(udtWriteStatusDelegate, " " & getLanguageText("ApplicationStartAbort"))
                End Try
            End If
        Else
            ' Rollback runs for any failure, including one thrown before the first rename.
            udtFileManager.RollbackRenameFile(strDestinationPath)
        End If

        Me.Invoke(udtWriteStatusDelegate, "*****************************************************************************")

        Return blnDownloadOK

    End Function

    ''' <summary>
    ''' Both paths are made absolute, which resolves "..", and the folder gets exactly one trailing
    ''' separator before a case-insensitive prefix test. Folder "C:\Apps\X" becomes "C:\Apps\X\".
    ''' "C:\Apps\X\bin\a.dll" passes, while "C:\Apps\X\..\Y\a.dll" resolves to "C:\Apps\Y\a.dll" and
    ''' fails. "C:\Apps\X2\a.dll" fails because of the trailing separator.
    ''' </summary>
    Private Function IsPathInsideFolder(strFolderPath As String, strFilePath As String) As Boolean
        Dim strFullFolderPath As String = System.IO.Path.GetFullPath(strFolderPath).TrimEnd(System.IO.Path.DirectorySeparatorChar) & System.IO.Path.DirectorySeparatorChar
        Dim strFullFilePath As String = System.IO.Path.GetFullPath(strFilePath)

        Return strFullFilePath.StartsWith(strFullFolderPath, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Runs on the UI thread through Invoke. It creates desktop and start-menu shortcuts, named
    ''' after each entry's application name, for every entry with the matching target. It then
    ''' writes a status line and hands blnExit on to FinishDownload.
    ''' </summary>
    Private Sub CreateShortCut(blnExit As Boolean)
        Dim udtFileManager As New FileManager

        For Each ftpDownloadConfig In _FTPDownloadConfigList
            If Not String.IsNullOrEmpty(ftpDownloadConfig.strDesktopLinkExePath) Then
                udtFileManager.CreateDesktopShortCut(ftpDownloadConfig.strDesktopLinkExePath, ftpDownloadConfig.strApplicationName)
            End If
            If Not String.IsNullOrEmpty(ftpDownloadConfig.strStartMenueLinkExePath) Then
                udtFileManager.CreateStartmenueShortCut(ftpDownloadConfig.strStartMenueLinkExePath, ftpDownloadConfig.strApplicationName)
            End If
        Next

        Dim udtWriteStatusDelegate As New WriteStatusDelegate(AddressOf WriteStatus)
        Me.Invoke(udtWriteStatusDelegate, " " & getLanguageText("ShortCutCreated"))
        Me.Invoke(udtWriteStatusDelegate, "-----------------------------------------------------------------------------")

        Dim udtFinishDownloadDelegate = New FinishDownloadDelegate(AddressOf FinishDownload)
        Me.Invoke(udtFinishDownloadDelegate, blnExit)
    End Sub

    ''' <summary>
    ''' Shared end point of downloads, uninstalls and empty installs, after which only Exit remains.
    ''' With blnExit set, the UI thread waits one second and then closes the form.
    ''' </summary>
    Private Sub FinishDownload(blnExit As Boolean)
        cmdExit.Visible = True

        If Not _DownloadControl Is Nothing Then
            _DownloadControl.ProgressBar1.Visible = False
        End If

        If blnExit Then
            Thread.Sleep(1000)
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Back is always restored so the user can change the selection after an error. Install appears
    ''' only when the summary completed.
    ''' </summary>
    Private Sub FinishSummary(blnInstallReady As Boolean)
        cmdBack.Visible = True
        cmdInstall.Visible = blnInstallReady

        If Not _SummaryControl Is Nothing Then
            _SummaryControl.ProgressBar1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' There is no line break before the first entry and one before each later entry, so the list
    ''' never starts with an empty line.
    ''' </summary>
    Private Sub WriteSummary(strStatus As String)
        If Not String.IsNullOrEmpty(_SummaryControl.txtSummaryList.Text) Then
            _SummaryControl.txtSummaryList.AppendText(vbNewLine & strStatus)
        Else
            _SummaryControl.txtSummaryList.AppendText(strStatus)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same joining rule as WriteSummary. The caret then moves to the end and the box
    ''' scrolls, so the newest line stays visible.
    ''' </summary>
    Private Sub WriteStatus(strStatus As String)
        If Not String.IsNullOrEmpty(_DownloadControl.txtDownloadStatus.Text) Then
            _DownloadControl.txtDownloadStatus.AppendText(vbNewLine & strStatus)
        Else
            _DownloadControl.txtDownloadStatus.AppendText(strStatus)
        End If

        _DownloadControl.txtDownloadStatus.Select(_DownloadControl.txtDownloadStatus.Text.Length, 0)
        _DownloadControl.txtDownloadStatus.ScrollToCaret()
    End Sub

    ''' <summary>
    ''' Replaces the last line instead of adding one: the text is cut at the last line break and the
    ''' new status is appended. Does nothing while the box is empty.
    ''' </summary>
    Private Sub UpdateStatus(strStatus As String)
        If Not String.IsNullOrEmpty(_DownloadControl.txtDownloadStatus.Text) Then
            _DownloadControl.txtDownloadStatus.Text = _DownloadControl.txtDownloadStatus.Text.Substring(0, InStrRev(_DownloadControl.txtDownloadStatus.Text, vbNewLine))

            _DownloadControl.txtDownloadStatus.AppendText(vbNewLine & strStatus)

            _DownloadControl.txtDownloadStatus.Select(_DownloadControl.txtDownloadStatus.Text.Length, 0)
            _DownloadControl.txtDownloadStatus.ScrollToCaret()
        End If
    End Sub

#End Region
End Class
