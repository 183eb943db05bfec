Imports System.ComponentModel
Imports System.Security.Principal
Imports System.IO
Imports System.Security.AccessControl

Public Class InstallApplication
    Dim _ApplicationHasAdminRights As Boolean  'True wenn der Installer mit Administratorenrechten gestartet wurde

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Try
            ' Check for admin rigths
            Dim identity = WindowsIdentity.GetCurrent()
            Dim principal = New WindowsPrincipal(identity)
            _ApplicationHasAdminRights = principal.IsInRole(System.Security.Principal.WindowsBuiltInRole.Administrator)

            'Bestimmte Anwendungen können nur mit Administratorenrechten installiert werden
            chkPos4Net.Enabled = _ApplicationHasAdminRights
            chkEMSServerToolService.Enabled = _ApplicationHasAdminRights
            chkCrystalReports.Enabled = _ApplicationHasAdminRights


            pnlInfoAdminRights.Visible = Not _ApplicationHasAdminRights

            'Set default installation path
            If _ApplicationHasAdminRights Then
                txtInstallPathApp.Text = My.Computer.FileSystem.SpecialDirectories.ProgramFiles & "\ems"
            Else
                txtInstallPathApp.Text = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\ems"
            End If
        Catch ex As Exception

        End Try

    End Sub

    'Prüft, ob der angegebene Installverzeichnispfad existiert und der Zugriff von Usern möglich  ist (Anwendung wird danach im User-Kontext ausgeführt). Wenn nicht, wird der Pfad angelegt und die Usersicherheit gesetzt. Muss diese mit Admin-Rechten ausgeführt werden; Es wird ein Windows-Warning-Dialog angezeigt
    Public Function CheckInstallFolder() As Boolean
        CheckInstallFolder = True
        pnlWarningInstallPath.Visible = False    'Entsprechende Meldungs-Panels ausblenden

        Try
            'Pfad nur anlegen wenn mindestens eines der EMS Produkte: ServerTool, Pos, Client ausgewählt wurde
            If chkEMSServerTool.Checked Or chkEMSPos.Checked Or chkEMSClient.Checked Then

                'Installationsverzeichnis für Anwendungen überprüfen und ggf. anlegen
                Dim diSoftwareAppFolder As New DirectoryInfo(Me.txtInstallPathApp.Text)
                If Not diSoftwareAppFolder.Exists Then
                    diSoftwareAppFolder.Create()
                End If

                'Schreibrechte für Gruppe User einräumen, da ems Anwendungen im User-Kontext laufen
                Dim ds = diSoftwareAppFolder.GetAccessControl()
                ds.AddAccessRule(New FileSystemAccessRule( _
                                    New SecurityIdentifier(WellKnownSidType.BuiltinUsersSid, Nothing), _
                                    FileSystemRights.Modify, _
                                    InheritanceFlags.ObjectInherit, _
                                    PropagationFlags.InheritOnly, AccessControlType.Allow))
                ds.AddAccessRule(New FileSystemAccessRule( _
                                    New SecurityIdentifier(WellKnownSidType.BuiltinUsersSid, Nothing), _
                                    FileSystemRights.Modify, _
                                    InheritanceFlags.ContainerInherit, _
                                    PropagationFlags.InheritOnly, AccessControlType.Allow))
                ds.AddAccessRule(New FileSystemAccessRule( _
                                    New SecurityIdentifier(WellKnownSidType.BuiltinUsersSid, Nothing), _
                                    FileSystemRights.Modify, _
                                    InheritanceFlags.None, _
                                    PropagationFlags.None, AccessControlType.Allow))
                diSoftwareAppFolder.SetAccessControl(ds)
            End If


        Catch ex As Exception
            pnlWarningInstallPath.Visible = True  'Hinweis anzeigen
            CheckInstallFolder = False
        End Try

        Return CheckInstallFolder

    End Function

    'Öffnet den Verzeichnisdialog zur Auswahl eines Pfades
    Private Sub cmdInstallPathPick_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInstallPathAppPick.Click
        Dim fbdDialog As New FolderBrowserDialog()
        fbdDialog.ShowDialog()

        If Not String.IsNullOrEmpty(fbdDialog.SelectedPath) Then
            txtInstallPathApp.Text = fbdDialog.SelectedPath
        End If

    End Sub
End Class
