Imports System.Threading
Imports WinInstaller

<Assembly: AssemblyFixture(GetType(WinInstaller.Tests.UpdateServiceFixture))>
<Assembly: CollectionBehavior(CollectionBehavior.CollectionPerAssembly)>

''' <summary>
''' Starts the update-service stand-in at the program's setting, serving a products folder that
''' the tests fill, and runs the wizard in this process or the program in another.
''' </summary>
Public Class UpdateServiceFixture
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "wininstaller-tests-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly ProductsFolder As String = Path.Combine(Folder, "products")
    Private ReadOnly _Service As Process

    Public Sub New()
        Directory.CreateDirectory(ProductsFolder)
        Dim udtStart As New ProcessStartInfo("mono", String.Format("""{0}"" {1} ""{2}""", Path.Combine(AppContext.BaseDirectory, "UpdateService.exe"), Global.WinInstaller.My.MySettings.Default.WinInstaller_ProductUpdate_Update, ProductsFolder)) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        ' The stand-in reads file names as they are, backslashes too.
        udtStart.EnvironmentVariables.Remove("MONO_IOMAP")
        _Service = Process.Start(udtStart)
        _Service.StandardOutput.ReadLine()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _Service.Kill()
        Directory.Delete(Folder, True)
    End Sub

    ''' <summary>A product folder of the stand-in; files as "sub\name=content".</summary>
    Public Sub AddProduct(intProductID As Integer, strName As String, strVersion As String, ParamArray strFiles() As String)
        Dim strProduct As String = Path.Combine(ProductsFolder, intProductID.ToString())
        If Directory.Exists(strProduct) Then Directory.Delete(strProduct, True)

        Directory.CreateDirectory(Path.Combine(strProduct, "files"))
        File.WriteAllText(Path.Combine(strProduct, "name.txt"), strName)
        File.WriteAllText(Path.Combine(strProduct, "version.txt"), strVersion)
        For Each strFile In strFiles
            Dim strParts() As String = strFile.Split({"="c}, 2)
            Dim strTarget As String = Path.Combine(strProduct, "files", strParts(0))
            Directory.CreateDirectory(Path.GetDirectoryName(strTarget))
            File.WriteAllText(strTarget, strParts(1))
        Next
    End Sub

    ''' <summary>The calls the stand-in got, one a line.</summary>
    Public Function Requests() As String()
        Dim strLog As String = Path.Combine(ProductsFolder, "requests.log")
        Return If(File.Exists(strLog), File.ReadAllLines(strLog), New String() {})
    End Function

    Public Function NewFolder() As String
        Dim strPath As String = Path.Combine(Folder, Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(strPath)
        Return strPath
    End Function

    ''' <summary>Lets the wizard's window messages run until blnDone holds or time runs out.</summary>
    Public Shared Function Pump(blnDone As Func(Of Boolean), Optional intSeconds As Integer = 30) As Boolean
        Dim datEnd As Date = Date.Now.AddSeconds(intSeconds)
        Do Until blnDone()
            If Date.Now > datEnd Then Return False
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
        Return True
    End Function

    ''' <summary>The wizard as the program starts it, on this thread's message queue.</summary>
    Public Shared Function OpenWizard() As Install
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Thread.CurrentPrincipal = New Security.Principal.WindowsPrincipal(Security.Principal.WindowsIdentity.GetCurrent())
        Dim frmInstall As New Install()
        frmInstall.Show()
        Pump(Function() Page(Of InstallLicense)(frmInstall).cboLicenskeyList.Enabled = False, 10)
        Return frmInstall
    End Function

    Public Shared Function Page(Of T As Control)(frmInstall As Install) As T
        Return frmInstall.pnlContent.Controls.OfType(Of T)().First()
    End Function

    ''' <summary>Shows a page as Next would once the licence check let it through.</summary>
    Public Shared Sub ShowPage(frmInstall As Install, ctlPage As Control)
        For Each ctlOther As Control In frmInstall.pnlContent.Controls
            ctlOther.Visible = ctlOther Is ctlPage
        Next
    End Sub

    ''' <summary>Starts the program (or strExe, a copy of it) with strArguments.</summary>
    Public Shared Function StartInstaller(strArguments As String, Optional strExe As String = Nothing) As Process
        Return Process.Start(New ProcessStartInfo("mono", """" & If(strExe, Path.Combine(AppContext.BaseDirectory, "WinInstaller.exe")) & """ " & strArguments) With {.UseShellExecute = False})
    End Function

    Public Shared Sub RemoveUninstallEntry(intProductID As Integer)
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\Microsoft\Windows\CurrentVersion\Uninstall\ems Product " & intProductID, False)
    End Sub

End Class
