Imports System.IO
Imports System.Security.AccessControl
Imports System.Security.Principal

''' <summary>
''' Form that picks which components to install and where, and prepares the install folder so every
''' user of the machine can use it.
''' </summary>
Public Class InstallApplication
    Public Sub New()

        ' Dieser Aufruf ist erforderlich.
        InitializeComponent()
        Try


            ' The current Windows account is checked for membership in the built-in Administrators
            ' role, and that single result decides both which options are offered and the default
            ' install location.
            Dim myIdentity As WindowsIdentity = WindowsIdentity.GetCurrent()
            Dim myPrincipal As WindowsPrincipal = New WindowsPrincipal(myIdentity)
            _ApplicationHasAdminRights = myPrincipal.IsInRole(WindowsBuiltInRole.Administrator)

            ' These three components are offered only to administrators; non-administrators
            ' instead see the info panel about missing admin rights.
            chkPos4Net.Enabled = _ApplicationHasAdminRights
            chkEMSServerToolService.Enabled = _ApplicationHasAdminRights
            chkCrystalReports.Enabled = _ApplicationHasAdminRights
            pnlInfoAdminRights.Visible = Not _ApplicationHasAdminRights

            ' Administrators default to the machine-wide Program Files folder, others to their own
            ' local application data folder, each with an "ems" subfolder appended.
            If _ApplicationHasAdminRights Then
                txtInstallPathApp.Text = My.Computer.FileSystem.SpecialDirectories.ProgramFiles & "\ems"
            Else
                txtInstallPathApp.Text = System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData) & "\ems"

            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Set once in the constructor; nothing shown changes it afterwards.
    ''' </summary>
    Private _ApplicationHasAdminRights As Boolean

    ''' <summary>
    ''' Returns True without touching the disk when none of the three application boxes is checked;
    ''' returns False and shows the warning panel only if creating the folder or changing its
    ''' permissions throws.
    ''' </summary>
    Public Function CheckInstallFolder() As Boolean
        Dim success As Boolean = True
        ' Hidden first so a warning from an earlier failed call disappears once the folder
        ' succeeds.
        pnlWarningInstallPath.Visible = False

        Try
            If chkEMSServerTool.Checked Or chkEMSPos.Checked Or chkEMSClient.Checked Then
                'Try to ensure that all users can create sub-folders, and read and run what is installed

                Dim dir As New DirectoryInfo(txtInstallPathApp.Text)
                If Not dir.Exists Then
                    dir.Create()
                End If

                ' The three rules are added to the folder's current access list, so its existing
                ' entries are kept.
                Dim dirAcl As DirectorySecurity = dir.GetAccessControl()

                ' Grant "ReadAndExecute" to files below this folder for all users
                dirAcl.AddAccessRule(New FileSystemAccessRule(New SecurityIdentifier(WellKnownSidType.BuiltinUsersSid, Nothing), FileSystemRights.ReadAndExecute, InheritanceFlags.ObjectInherit, PropagationFlags.InheritOnly, AccessControlType.Allow))

                ' Grant "ReadAndExecute" to sub-folders for all users
                dirAcl.AddAccessRule(New FileSystemAccessRule(New SecurityIdentifier(WellKnownSidType.BuiltinUsersSid, Nothing), FileSystemRights.ReadAndExecute, InheritanceFlags.ContainerInherit, PropagationFlags.InheritOnly, AccessControlType.Allow))

                ' Grant "Modify" to this folder for all users
                dirAcl.AddAccessRule(New FileSystemAccessRule(New SecurityIdentifier(WellKnownSidType.BuiltinUsersSid, Nothing), FileSystemRights.Modify, InheritanceFlags.None, PropagationFlags.None, AccessControlType.Allow))

                ' Until this write-back the added rules exist only in memory.
                dir.SetAccessControl(dirAcl)
            End If
        Catch ex As Exception
            pnlWarningInstallPath.Visible = True
            success = False
        End Try

        Return success
    End Function

    Private Sub cmdInstallPathAppPick_Click(sender As System.Object, e As System.EventArgs) Handles cmdInstallPathAppPick.Click

        Dim pickFolder As New FolderBrowserDialog()
        pickFolder.ShowDialog()
        ' The path box changes only when the dialog yields a non-empty path; otherwise the
        ' previous path stays.
        If (Not (String.IsNullOrEmpty(pickFolder.SelectedPath))) Then
            txtInstallPathApp.Text = pickFolder.SelectedPath
        End If
        pickFolder.Dispose()
    End Sub
End Class
