Imports System.Reflection
Imports System.Threading
Imports WinInstaller
Imports WinInstaller.ProductUpdate
Imports WinInstaller.Tests.UpdateServiceFixture

''' <summary>
''' The wizard as the program opens it. The stand-in refuses every licence, so the pages behind
''' the licence check are shown as Next shows them once the check has let a user through.
''' </summary>
Public Class WizardTests
    Implements IDisposable

    Private ReadOnly _Service As UpdateServiceFixture
    ''' <summary>
    ''' xUnit creates a new test-class instance for each test, so every test gets a fresh wizard,
    ''' which Dispose disposes.
    ''' </summary>
    Private ReadOnly _Wizard As Install
    ''' <summary>
    ''' Dispose restores this UI culture, so a language chosen by a flag click in one test does not
    ''' carry over to the next.
    ''' </summary>
    Private ReadOnly _Culture As Globalization.CultureInfo = Thread.CurrentThread.CurrentUICulture

    Public Sub New(udtService As UpdateServiceFixture)
        _Service = udtService
        ' OpenWizard returns only after the licence key list has been disabled, that is, once the
        ' answer to the key-list request has been handled.
        _Wizard = OpenWizard()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _Wizard.Dispose()
        Thread.CurrentThread.CurrentUICulture = _Culture
    End Sub

    Private Sub ClickFlag(picFlag As PictureBox)
        ' Control.OnClick is protected, and PictureBox has no PerformClick, so the Click event is
        ' raised through reflection.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(picFlag, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub Start_OpensOnLicencePageWithLogoFlagsAndRegisteredProductsTicked()
        Dim udtRegistry As New RegistryManager
        For Each intProductID In {5, 6, 7}
            ' Entries for three products are written before a second wizard opens, so that wizard
            ' reads them at start.
            udtRegistry.setUninstallInformation("ems Product " & intProductID, "ems " & intProductID, "1.0", "BELDELIO GmbH", "C:\ems", "")
        Next

        Try
            ' This wizard is opened after the entries exist; _Wizard was opened in the
            ' constructor, before them.
            Using frmInstall As Install = OpenWizard()
                Assert.StartsWith("ems Installer X", frmInstall.Text)
                Assert.True(Page(Of InstallLicense)(frmInstall).Visible)
                Assert.False(Page(Of InstallApplication)(frmInstall).Visible)
                Assert.True(frmInstall.cmdNext.Visible)
                Assert.False(frmInstall.cmdBack.Visible)
                Assert.All({frmInstall.PictureBox1, frmInstall.imgDE, frmInstall.imgEN, frmInstall.imgFR, frmInstall.imgIT, frmInstall.imgRU}, Sub(x) Assert.NotNull(x.Image))

                Dim ctlApplication = Page(Of InstallApplication)(frmInstall)
                ' Each of the three boxes corresponds to one of the three registered entries.
                Assert.True(ctlApplication.chkEMSClient.Checked)
                Assert.True(ctlApplication.chkEMSPos.Checked)
                Assert.True(ctlApplication.chkEMSServerTool.Checked)
            End Using
        Finally
            For Each intProductID In {5, 6, 7}
                RemoveUninstallEntry(intProductID)
            Next
        End Try

        ' _Wizard, opened before the entries existed, still has the box unticked, so the ticks are
        ' read when a wizard opens, not afterwards.
        Assert.False(Page(Of InstallApplication)(_Wizard).chkEMSClient.Checked)
    End Sub

    <Fact>
    Public Sub Language_FlagRelabelsFooterAndPages()
        ' The English labels are checked on pages that are not visible too, so a flag click
        ' relabels every page, not only the shown one.
        ClickFlag(_Wizard.imgEN)
        Assert.Equal("Next", _Wizard.cmdNext.Text)
        Assert.Equal("Welcome to the ems installation wizard", Page(Of InstallLicense)(_Wizard).lblTitle.Text)
        Assert.Equal("ems Pos - Windows point of sale", Page(Of InstallApplication)(_Wizard).chkEMSPos.Text)
        Assert.Equal("ems Mobile - ems website for mobile applications", Page(Of InstallServer)(_Wizard).chkEMSMobile.Text)

        ClickFlag(_Wizard.imgRU)
        Assert.Equal("Далее", _Wizard.cmdNext.Text)

        ClickFlag(_Wizard.imgDE)
        Assert.Equal("Weiter", _Wizard.cmdNext.Text)
        Assert.Equal("Zusammenfassung der Installation", Page(Of SummaryControl)(_Wizard).lblTitle.Text)
    End Sub

    <Fact>
    Public Sub LicenceBySystemCode_RefusedCodeShowsWarningAndStays()
        Dim ctlLicense = Page(Of InstallLicense)(_Wizard)
        ' A lower-case code of eight characters.
        ctlLicense.txtSystemCode.Text = "abcd1234"

        ' No Pump follows, so the check request and its refusal are handled within the click.
        _Wizard.cmdNext.PerformClick()

        ' The logged code is upper-cased: "abcd1234" is sent as "ABCD1234".
        Assert.Contains(_Service.Requests(), Function(x) x.StartsWith("CheckLicenseBySystemCodeAndHardwareCode_v001 HardwareCode=") AndAlso x.EndsWith(" SystemCode=ABCD1234"))
        Assert.True(ctlLicense.pnlWarningLicenseKey.Visible)
        Assert.True(ctlLicense.Visible)
        Assert.False(Page(Of InstallApplication)(_Wizard).Visible)
    End Sub

    <Fact>
    Public Sub LicenceBySystemCode_ShortCodeIsRefusedWithoutAskingTheService()
        Dim ctlLicense = Page(Of InstallLicense)(_Wizard)
        ' Seven characters, one fewer than in the previous test.
        ctlLicense.txtSystemCode.Text = "ABCD123"
        ' The log length before the click lets the test prove that no request was sent.
        Dim intAsked As Integer = _Service.Requests().Length

        _Wizard.cmdNext.PerformClick()

        Assert.Equal(intAsked, _Service.Requests().Length)
        Assert.True(ctlLicense.pnlWarningLicenseKey.Visible)
        Assert.True(ctlLicense.Visible)
    End Sub

    <Fact>
    Public Sub LicenceKeyList_EmptyAnswerDisablesTheList()
        ' OpenWizard already waited until the empty answer to this request had been handled.
        Assert.Contains(_Service.Requests(), Function(x) x.StartsWith("GetLicenseKeyByHardwareCode_v001 HardwareCode="))
        Assert.False(Page(Of InstallLicense)(_Wizard).cboLicenskeyList.Enabled)
    End Sub

    <Fact>
    Public Sub LicenceKeyList_AnswerArrivesOnTheCallersThread()
        Dim udtManager As New ProductUpdateManager
        ' -1 marks that the handler has not run yet, since no managed thread has that id.
        Dim intThread As Integer = -1
        Dim udtResult As List(Of LicenseKey_v001) = Nothing
        ' Starting with a non-null error means Assert.Null proves the handler actually cleared it.
        Dim udtError As Exception = New Exception("no answer")
        AddHandler udtManager.GetLicenseKeyByHardwareCodeCompleted, Sub(result, udtEx)
                                                                        intThread = Thread.CurrentThread.ManagedThreadId
                                                                        udtResult = result
                                                                        udtError = udtEx
                                                                    End Sub

        udtManager.GetLicenseKeyByHardwareCode_v001()

        ' The completion is posted to the WindowsFormsSynchronizationContext that OpenWizard
        ' installed, so it can only run while this thread pumps messages.
        Assert.True(Pump(Function() intThread <> -1))
        Assert.Equal(Thread.CurrentThread.ManagedThreadId, intThread)
        Assert.Null(udtError)
        Assert.Empty(udtResult)
    End Sub

    <Fact>
    Public Sub HardwareCode_ShowsThisMachinesCodesNameAndUser()
        Dim strMessage As String = Nothing
        ' PerformClick below blocks while the dialog runs its own message loop. This Forms timer
        ' ticks inside that loop on the same thread, so it can find and close the dialog.
        Dim tmrDialog As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler tmrDialog.Tick, Sub()
                                       Dim frmDialog = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Text = "Hardware Identification")
                                       If frmDialog Is Nothing Then Exit Sub
                                       tmrDialog.Stop()
                                       ' The dialog's private string fields are read through
                                       ' reflection and joined with "|", so the message can be
                                       ' searched.
                                       strMessage = String.Join("|", frmDialog.GetType().GetFields(BindingFlags.NonPublic Or BindingFlags.Instance).Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) CStr(x.GetValue(frmDialog))))
                                       ' Closing the dialog ends its modal loop, so PerformClick
                                       ' returns.
                                       frmDialog.Close()
                                   End Sub
        tmrDialog.Start()

        Page(Of InstallLicense)(_Wizard).cmdGetHardwareCode.PerformClick()

        Dim strCode As String = "", strOptionalCode As String = ""
        Dim strRest(6) As String
        ' GetComputerInformation fills nine ByRef strings; only the first two are compared.
        GetComputerInformation(strCode, strOptionalCode, strRest(0), strRest(1), strRest(2), strRest(3), strRest(4), strRest(5), strRest(6))
        ' The code, the optional code, an empty line and the machine name must appear as
        ' consecutive lines.
        Assert.Contains(strCode & vbCrLf & strOptionalCode & vbCrLf & vbCrLf & Environment.MachineName & vbCrLf, strMessage)
        Assert.Contains(Environment.UserName, strMessage)
    End Sub

    <Fact>
    Public Sub ApplicationPage_NextCreatesTheFolderAndWarnsWhereUsersCannotBeGrantedModify()
        Dim ctlApplication = Page(Of InstallApplication)(_Wizard)
        ' ShowPage shows the application page the way Next would after a passed licence check.
        ShowPage(_Wizard, ctlApplication)
        ' A subfolder that does not exist yet, to check that Next creates it.
        Dim strFolder As String = Path.Combine(_Service.NewFolder(), "ems")
        ctlApplication.txtInstallPathApp.Text = strFolder
        ' A ticked product gives Next an install path to check.
        ctlApplication.chkEMSPos.Checked = True

        _Wizard.cmdNext.PerformClick()

        ' The folder is created even though the page then fails its check.
        Assert.True(Directory.Exists(strFolder))
        ' This machine has no Windows ACLs, so granting Modify fails here.
        Assert.True(ctlApplication.pnlWarningInstallPath.Visible)
        Assert.True(ctlApplication.Visible)
        ' Only that the two boxes share one enabled state is checked, not which state it is.
        Assert.Equal(ctlApplication.chkEMSServerToolService.Enabled, ctlApplication.chkPos4Net.Enabled)
    End Sub

    <Fact>
    Public Sub ServerPage_DatabaseCheckFailsAndMissingWebFolderIsCreated()
        Dim ctlServer = Page(Of InstallServer)(_Wizard)
        ShowPage(_Wizard, ctlServer)
        Dim strWebFolder As String = Path.Combine(_Service.NewFolder(), "wwwroot")
        ctlServer.chkEMSDatabase.Checked = True
        ' Loopback on port 1 after the comma, where the database check is expected to fail.
        ctlServer.txtInstallSQLServer.Text = "127.0.0.1,1"
        ctlServer.chkEMSMobile.Checked = True
        ' The web folder does not exist yet.
        ctlServer.txtInstallPathWeb.Text = strWebFolder

        _Wizard.cmdNext.PerformClick()

        Assert.True(ctlServer.pnlWarningInstallSQLServer.Visible)
        Assert.False(ctlServer.pnlWarningInstallPathWeb.Visible)
        ' The missing web folder is created and gets no warning. The page still stays visible
        ' because of the database warning.
        Assert.True(Directory.Exists(strWebFolder))
        Assert.True(ctlServer.Visible)
    End Sub

    <Fact>
    Public Sub ServerPage_WebFolderThatCannotBeMadeShowsItsWarning()
        Dim ctlServer = Page(Of InstallServer)(_Wizard)
        ShowPage(_Wizard, ctlServer)
        Dim strFile As String = Path.Combine(_Service.NewFolder(), "file")
        File.WriteAllText(strFile, "")
        ctlServer.chkEMSPrint.Checked = True
        ' A path below an existing file can never be created as a folder.
        ctlServer.txtInstallPathWeb.Text = Path.Combine(strFile, "wwwroot")

        ' CheckInstallFolder is called directly, without Next.
        Assert.False(ctlServer.CheckInstallFolder())
        Assert.True(ctlServer.pnlWarningInstallPathWeb.Visible)
        ' The database is not ticked, so its warning stays hidden.
        Assert.False(ctlServer.pnlWarningInstallSQLServer.Visible)
    End Sub

    <Fact>
    Public Sub Summary_ListsTickedProductsWithVersionSizeAndDestination()
        ' A 2000-byte file, which the summary shows as "(2kB)".
        Dim strContent As New String("x"c, 2000)
        For Each intProductID In {2, 3, 4, 5, 6, 7, 8, 12, 13, 15, 16, 17}
            ' Versions are "9." plus the id, so product 12 is served as 9.12.
            _Service.AddProduct(intProductID, "Product " & intProductID, "9." & intProductID, "setup.exe=" & strContent)
        Next
        Dim ctlApplication = Page(Of InstallApplication)(_Wizard)
        Dim ctlServer = Page(Of InstallServer)(_Wizard)
        For Each chkProduct In {ctlApplication.chkEMSClient, ctlApplication.chkEMSPos, ctlApplication.chkEMSServerTool, ctlApplication.chkPos4Net, ctlApplication.chkCrystalReports,
                                ctlServer.chkEMSWeb, ctlServer.chkEMSMobile, ctlServer.chkEMSConnect, ctlServer.chkEMSPrint, ctlServer.chkSQLServer2014Exp}
            chkProduct.Checked = True
        Next
        ' The summary only shows this path; no folder is needed.
        ctlApplication.txtInstallPathApp.Text = "C:\ems"
        ctlServer.txtInstallPathWeb.Text = _Service.NewFolder()
        ShowPage(_Wizard, ctlServer)

        _Wizard.cmdNext.PerformClick()
        ' Reaching the summary makes the Install button visible.
        Assert.True(Pump(Function() _Wizard.cmdInstall.Visible))

        Dim strSummary As String = Page(Of SummaryControl)(_Wizard).txtSummaryList.Text
        ' The process bitness picks which product of each pair is listed: 13 and 17 in a 64-bit
        ' process, 12 and 16 in a 32-bit one.
        Dim strBits As String = If(IntPtr.Size = 8, "13", "12")
        Dim strExpress As String = If(IntPtr.Size = 8, "17", "16")
        ' Ids are listed with two digits, so "02" is product 2; CInt turns it back into 2 for the
        ' name and version.
        For Each strProductID In {"02", "03", "04", "05", "06", "07", "08", strBits, "15", strExpress}
            Assert.Contains(strProductID & " - Product " & CInt(strProductID) & vbCrLf & "    Version 9." & CInt(strProductID) & " (2kB)" & vbCrLf & "    HTTPS > ", strSummary)
        Next
        ' Product 6 goes to a product subfolder of the application path.
        Assert.Contains("06 - Product 6" & vbCrLf & "    Version 9.6 (2kB)" & vbCrLf & "    HTTPS > C:\ems\ems Client", strSummary)
        ' Product 3 goes below the web path, joined with a backslash.
        Assert.Contains("03 - Product 3" & vbCrLf & "    Version 9.3 (2kB)" & vbCrLf & "    HTTPS > " & ctlServer.txtInstallPathWeb.Text & "\emsMobile", strSummary)

        ' Without an on-premise licence the page before the summary is the application page.
        _Wizard.cmdBack.PerformClick()
        Assert.True(ctlApplication.Visible)
        Assert.False(ctlServer.Visible)
        Assert.True(_Wizard.cmdNext.Visible)
        Assert.False(_Wizard.cmdInstall.Visible)
    End Sub

    <Fact>
    Public Sub Install_WritesReportsRegistersAndLinksEachListedProduct()
        _Service.AddProduct(6, "ems Client Test", "6.2", "EMS_ContactCenter.exe=client", "sub\help.txt=help")
        Dim ctlApplication = Page(Of InstallApplication)(_Wizard)
        Dim strFolder As String = _Service.NewFolder()
        ctlApplication.chkEMSClient.Checked = True
        ctlApplication.txtInstallPathApp.Text = strFolder
        ' Showing the server page first makes Next lead straight to the summary.
        ShowPage(_Wizard, Page(Of InstallServer)(_Wizard))
        ' English makes the status texts below English.
        ClickFlag(_Wizard.imgEN)
        ' The shortcut takes its name from the product name the service reports.
        Dim strDesktopLink As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), "ems Client Test.url")

        Try
            _Wizard.cmdNext.PerformClick()
            Assert.True(Pump(Function() _Wizard.cmdInstall.Visible))
            _Wizard.cmdInstall.PerformClick()
            Assert.True(Pump(Function() _Wizard.cmdExit.Visible))

            Dim strStatus As String = Page(Of DownloadControl)(_Wizard).txtDownloadStatus.Text
            Assert.Contains("ems Client Test 6.2", strStatus)
            ' "2 files" counts the two served files, including the one in sub.
            Assert.Contains("Writing 2 files", strStatus)
            Assert.Contains("The shortcuts were created.", strStatus)
            ' Files land in a product subfolder of the chosen path, keeping their own subfolders.
            Assert.Equal("client", File.ReadAllText(Path.Combine(strFolder, "ems Client", "EMS_ContactCenter.exe")))
            Assert.Equal("help", File.ReadAllText(Path.Combine(strFolder, "ems Client", "sub", "help.txt")))
            Assert.Contains("SetUpdateCompleted_v002 HardwareProductVersionID=2006", _Service.Requests())

            ' The registry entry takes the name and version the service reports.
            Dim udtEntry = New RegistryManager().getUninstallInformation("ems Product 6", False)
            Assert.Equal("ems Client Test", udtEntry.DisplayName)
            Assert.Equal("6.2", udtEntry.DisplayVersion)
            Assert.Contains("EMS_ContactCenter.exe", File.ReadAllText(strDesktopLink))
        Finally
            RemoveUninstallEntry(6)
            ' The desktop shortcut is deleted even if an assertion failed.
            File.Delete(strDesktopLink)
        End Try
    End Sub

    <Fact>
    Public Sub Uninstall_WithoutRegistryEntrySaysThereIsNothingToUninstall()
        Dim tInstall As Type = GetType(Install)
        ' FTPDownloadConfig is a private nested type, so it is created through reflection.
        Dim tConfig As Type = tInstall.GetNestedType("FTPDownloadConfig", BindingFlags.NonPublic)
        Dim objConfig As Object = Activator.CreateInstance(tConfig)
        ' Product 11 has no uninstall entry.
        tConfig.GetField("intProductID").SetValue(objConfig, 11)
        ' The list's element type is private, so the list is built with MakeGenericType, and Add
        ' is called late-bound on an Object.
        Dim objList As Object = Activator.CreateInstance(GetType(List(Of )).MakeGenericType(tConfig))
        objList.Add(objConfig)
        ' Replacing the wizard's private list makes UnInstallThread work on product 11 alone.
        tInstall.GetField("_FTPDownloadConfigList", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(_Wizard, objList)
        ShowPage(_Wizard, Page(Of DownloadControl)(_Wizard))

        ' UnInstallThread runs on its own thread while this thread pumps messages, so any work it
        ' hands to the UI thread can proceed.
        Dim thrUninstall As New Thread(Sub() tInstall.GetMethod("UnInstallThread", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(_Wizard, Nothing))
        thrUninstall.Start()
        Assert.True(Pump(Function() _Wizard.cmdExit.Visible))

        ' No flag was clicked in this test, and the status must begin with the German message.
        Assert.StartsWith("Uninstall: Keine Informationen zur deinstallation vorhanden!", Page(Of DownloadControl)(_Wizard).txtDownloadStatus.Text)
    End Sub

End Class
