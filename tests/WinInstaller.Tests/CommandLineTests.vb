Imports WinInstaller
Imports WinInstaller.Tests.UpdateServiceFixture

''' <summary>
''' The program started with arguments, without the wizard.
''' </summary>
Public Class CommandLineTests

    ''' <summary>
    ''' One update-service fixture serves every test in the assembly, so its products folder and
    ''' request log persist between tests; each test re-adds its products with AddProduct, and the
    ''' log assertions use Contains because the log also holds earlier tests' calls.
    ''' </summary>
    Private ReadOnly _Service As UpdateServiceFixture

    ''' <summary>
    ''' xUnit passes the assembly fixture in through this constructor.
    ''' </summary>
    Public Sub New(udtService As UpdateServiceFixture)
        _Service = udtService
    End Sub

    ''' <summary>
    ''' Reads the current user's uninstall entry for a product id; the key name is built the same
    ''' way as in RemoveUninstallEntry. Assert.Null on DisplayName relies on an absent entry coming
    ''' back with its fields set to Nothing.
    ''' </summary>
    Private Shared Function Registered(intProductID As Integer) As RegistryManager.UninstallInformation
        Return New RegistryManager().getUninstallInformation("ems Product " & intProductID, False)
    End Function

    ''' <summary>
    ''' Some runs leave the installer window open with no timeout, so it is killed if still running.
    ''' WaitForExit then makes sure the process is gone before cleanup and the file assertions run.
    ''' </summary>
    Private Shared Sub Finish(udtProcess As Process)
        If Not udtProcess.HasExited Then udtProcess.Kill()
        udtProcess.WaitForExit()
    End Sub

    <Fact>
    Public Sub ProductId_DownloadsIntoInstallPathReplacingOldFiles()
        ' Each file is given as "path=content", so "de\texts.txt=texte" puts a file in a subfolder
        ' and checks that subfolders are created.
        _Service.AddProduct(7, "ems Server Tool", "7.3", "EMSClientToolGUI.exe=new", "de\texts.txt=texte")
        Dim strFolder As String = _Service.NewFolder()
        ' An older file under the same name shows that the download overwrites it rather than
        ' skipping it.
        File.WriteAllText(Path.Combine(strFolder, "EMSClientToolGUI.exe"), "old")

        Dim udtProcess As Process = StartInstaller("/productid:7 /installpath:" & strFolder)
        Try
            ' Without /checkversion the process does not exit by itself, so the test polls for up
            ' to 30 seconds until the registry shows the served version 7.3.
            Assert.True(Pump(Function() Registered(7).DisplayVersion = "7.3"))
        Finally
            ' This runs even if the wait fails, so no running process or stale entry reaches later
            ' tests.
            Finish(udtProcess)
            RemoveUninstallEntry(7)
        End Try

        ' The files are checked only after Finish, once the process can no longer write to them.
        Assert.Equal("new", File.ReadAllText(Path.Combine(strFolder, "EMSClientToolGUI.exe")))
        Assert.Equal("texte", File.ReadAllText(Path.Combine(strFolder, "de", "texts.txt")))
        ' Exactly two files anywhere under the folder: the download left nothing else behind.
        Assert.Equal(2, Directory.GetFiles(strFolder, "*", SearchOption.AllDirectories).Length)
        Assert.Contains("SetUpdateCompleted_v002 HardwareProductVersionID=2007", _Service.Requests())
    End Sub

    <Fact>
    Public Sub ProductId_InstallPathWithADriveIsNoProgramToStartAndExitAfter()
        _Service.AddProduct(3, "emsMobile", "3.0", "m.txt=m")

        ' In single quotes: Mono splits the arguments as a shell does.
        Dim udtProcess As Process = StartInstaller("/productid:3 '/installpath:C:\ems\emsMobile'")
        Try
            ' The request for the version's file list shows that the drive-letter install path was
            ' accepted and the download started.
            Assert.True(Pump(Function() _Service.Requests().Contains("GetDownloadFileList_v002 ProductVersionID=1003")))
            ' Without /checkversion or a program to start, the window stays until the user closes it.
            Assert.False(udtProcess.WaitForExit(5000))
        Finally
            Finish(udtProcess)
            RemoveUninstallEntry(3)
        End Try
    End Sub

    <Fact>
    Public Sub ProductId_FileLeadingOutsideTheInstallPathStopsAndRollsBack()
        _Service.AddProduct(2, "emsWeb", "2.1", "a.txt=new")
        ' A file name with backslashes, as a service could send it, written by the shell as it is.
        Process.Start("sh", "-c 'echo evil > ""$0/z\..\..\escaped.txt""' """ & Path.Combine(_Service.ProductsFolder, "2", "files") & """").WaitForExit()
        Dim strParent As String = _Service.NewFolder()
        ' The install path is parent/web, so z\..\..\escaped.txt would resolve to
        ' parent/escaped.txt, one level above the install path. The check at the end scans the
        ' whole parent for that file.
        Dim strFolder As String = Path.Combine(strParent, "web")
        Directory.CreateDirectory(strFolder)
        File.WriteAllText(Path.Combine(strFolder, "a.txt"), "old")
        ' Any entry left from an earlier run is removed, so the Null check further down reflects
        ' this run only.
        RemoveUninstallEntry(2)

        ' With /checkversion the process exits by itself, so the test waits for the exit instead
        ' of polling.
        Dim udtProcess As Process = StartInstaller("/productid:2 /checkversion /installpath:" & strFolder)
        Assert.True(udtProcess.WaitForExit(60000))

        Assert.Equal("old", File.ReadAllText(Path.Combine(strFolder, "a.txt")))
        ' Only the original a.txt exists under the parent: nothing escaped, and no partial
        ' download remains in the install path.
        Assert.Equal({Path.Combine(strFolder, "a.txt")}, Directory.GetFiles(strParent, "*", SearchOption.AllDirectories))
        Assert.Null(Registered(2).DisplayName)
        Assert.DoesNotContain("SetUpdateCompleted_v002 HardwareProductVersionID=2002", _Service.Requests())
    End Sub

    <Fact>
    Public Sub Uninstall_DeletesTheRecordedFolderAndEntry()
        _Service.AddProduct(8, "emsConnect", "8.0")
        ' A nested bin folder checks that the uninstall removes the folder recursively.
        Dim strFolder As String = Path.Combine(_Service.NewFolder(), "emsConnect")
        Directory.CreateDirectory(Path.Combine(strFolder, "bin"))
        File.WriteAllText(Path.Combine(strFolder, "bin", "api.dll"), "api")
        Dim udtRegistry As New RegistryManager
        ' The folder is recorded only in the registry entry; the command line gives no
        ' /installpath, so the uninstall must take the path from the entry.
        udtRegistry.setUninstallInformation("ems Product 8", "emsConnect", "8.0", "BELDELIO GmbH", strFolder, "")

        Dim udtProcess As Process = StartInstaller("/productid:8 /uninstall")
        Try
            ' The test waits until both the folder and the entry are gone.
            Assert.True(Pump(Function() Not Directory.Exists(strFolder) AndAlso Registered(8).DisplayName Is Nothing))
        Finally
            Finish(udtProcess)
            RemoveUninstallEntry(8)
        End Try
    End Sub

    <Fact>
    Public Sub CheckVersion_DownloadsOnlyWhenTheRegisteredVersionDiffers()
        _Service.AddProduct(4, "emsPrint", "4.2", "print.dll=print")
        Dim strFolder As String = _Service.NewFolder()
        Dim udtRegistry As New RegistryManager
        ' The registered 4.2 equals the served 4.2.
        udtRegistry.setUninstallInformation("ems Product 4", "emsPrint", "4.2", "BELDELIO GmbH", strFolder, "")

        Try
            Assert.True(StartInstaller("/productid:4 /checkversion /installpath:" & strFolder).WaitForExit(60000))
            ' Equal versions: the process exits without writing anything.
            Assert.Empty(Directory.GetFiles(strFolder))

            ' With 4.1 registered and 4.2 served, the next run must download and then register
            ' 4.2.
            udtRegistry.setUninstallInformation("ems Product 4", "emsPrint", "4.1", "BELDELIO GmbH", strFolder, "")
            Assert.True(StartInstaller("/productid:4 /checkversion /installpath:" & strFolder).WaitForExit(60000))
            Assert.Equal("print", File.ReadAllText(Path.Combine(strFolder, "print.dll")))
            Assert.Equal("4.2", Registered(4).DisplayVersion)
        Finally
            RemoveUninstallEntry(4)
        End Try
    End Sub

    <Fact>
    Public Sub ProgramPath_IsStartedAtOnceWhenThereIsNothingToDownload()
        Dim strFolder As String = _Service.NewFolder()
        Dim strProgram As String = Path.Combine(strFolder, "app.exe")
        ' The "program" is a shell script that creates a marker file named started in its own
        ' folder.
        File.WriteAllText(strProgram, "#!/bin/sh" & vbLf & "touch """ & strFolder & "/started""" & vbLf)
        Process.Start("chmod", "+x """ & strProgram & """").WaitForExit()

        ' A quoted program path as the only argument, with no /productid.
        Assert.True(StartInstaller("""" & strProgram & """").WaitForExit(60000))

        ' The started program runs as its own process and may finish after the installer exits, so
        ' the test polls for the marker for up to 10 seconds.
        Assert.True(Pump(Function() File.Exists(Path.Combine(strFolder, "started")), 10))
    End Sub

    <Fact>
    Public Sub SystemCodeInProgramName_IsCheckedAtStart()
        Dim strFolder As String = _Service.NewFolder()
        For Each strFile In Directory.GetFiles(AppContext.BaseDirectory)
            ' Replace renames every copied file whose name contains WinInstaller.exe, including a
            ' config file next to it. This lets the copy keep the same settings, and with them the
            ' service address.
            File.Copy(strFile, Path.Combine(strFolder, Path.GetFileName(strFile).Replace("WinInstaller.exe", "WXYZ9876_setup.exe")))
        Next

        Dim udtProcess As Process = StartInstaller("", Path.Combine(strFolder, "WXYZ9876_setup.exe"))
        Try
            ' The request must carry the part of the program name before "_setup" as the system
            ' code.
            Assert.True(Pump(Function() _Service.Requests().Any(Function(x) x.StartsWith("CheckLicenseBySystemCodeAndHardwareCode_v001 ") AndAlso x.EndsWith(" SystemCode=WXYZ9876"))))
        Finally
            Finish(udtProcess)
        End Try
    End Sub

End Class
