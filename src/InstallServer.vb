' Windows Forms installer page that enables its install options only when the process runs with
' administrator rights, and prefills the SQL server and web path from registry defaults. Before
' installing, CheckInstallFolder validates the selected components. For the database component it
' needs a Windows-authenticated login to that server in all three database roles. For any web-side
' component it makes sure the web folder exists. Each failed check shows its own warning panel and
' makes the function return False.
Imports System.Data.Sql
Imports System.Data.SqlClient
Public Class InstallServer
Public Sub New()
        InitializeComponent()
        Try
            'Check if we have admin rights
            Dim principal As System.Security.Principal.WindowsPrincipal
            Dim currentWindowsIdentity As System.Security.Principal.WindowsIdentity
            Dim isElevated As Boolean

            currentWindowsIdentity = System.Security.Principal.WindowsIdentity.GetCurrent()
            principal = New System.Security.Principal.WindowsPrincipal(currentWindowsIdentity)

            isElevated = principal.IsInRole(System.Security.Principal.WindowsBuiltInRole.Administrator)

            ' Users without admin rights see the rights notice and cannot change any install
            ' option.
            pnlInfoAdminRights.Visible = Not isElevated
            pnlInstallServerOptions.Enabled = isElevated

            ' Any exception while reading registry defaults is swallowed, so the form still opens
            ' with empty or partial fields.
            Dim myRegMan As New RegistryManager()
            Me.txtInstallSQLServer.Text = myRegMan.getRegistryDatabaseDefaultData
            Me.txtInstallPathWeb.Text = myRegMan.getRegistryWebDefaultRoot
        Catch ex As Exception

        End Try
    End Sub


    Public Function CheckInstallFolder() As Boolean
        Dim ret As Boolean = True

        ' Both warnings are hidden first, so a repeated check shows only the failures found this
        ' time.
        Me.pnlWarningInstallSQLServer.Visible = False
        Me.pnlWarningInstallPathWeb.Visible = False

        Try
            If chkEMSDatabase.Checked Then
                Dim connBuilder As New SqlConnectionStringBuilder()
                connBuilder.DataSource = txtInstallSQLServer.Text
                ' Connects to master with integrated security and a 3-second timeout, so an
                ' unreachable server falls quickly into the Catch and counts as a database
                ' failure.
                connBuilder.InitialCatalog = "Master"
                connBuilder.IntegratedSecurity = True
                connBuilder.ConnectTimeout = 3
                Using myConnection As SqlConnection = New SqlConnection(connBuilder.ConnectionString)
                    Dim myCommand As SqlCommand = New SqlCommand("SELECT IS_MEMBER('db_owner'), IS_MEMBER('db_datareader'), IS_MEMBER('db_datawriter')", myConnection)
                    myConnection.Open()

                    Dim MyDataReader As SqlDataReader
                    MyDataReader = myCommand.ExecuteReader

                    If MyDataReader.HasRows Then
                        MyDataReader.Read()

                        ' Success needs one row with all three IS_MEMBER values non-NULL and true;
                        ' a missing row, a NULL or a false value all give the same warning.
                        If Not MyDataReader(0).Equals(DBNull.Value) And Not MyDataReader(1).Equals(DBNull.Value) And Not MyDataReader(2).Equals(DBNull.Value) Then
                            If CBool(MyDataReader(0)) And CBool(MyDataReader(1)) And CBool(MyDataReader(2)) Then
                            Else
                                Me.pnlWarningInstallSQLServer.Visible = True
                                ret = False
                            End If
                        Else
                            Me.pnlWarningInstallSQLServer.Visible = True
                            ret = False
                        End If
                    Else
                        Me.pnlWarningInstallSQLServer.Visible = True
                        ret = False
                    End If


                    MyDataReader.Close()
                    myConnection.Close()
                End Using
            End If
        Catch ex As Exception
            Me.pnlWarningInstallSQLServer.Visible = True
            ret = False
        End Try


        Try
            ' Each of the four web-side components needs the web path; an invalid or unwritable
            ' path makes CreateDirectory throw, which shows the web warning.
            If chkEMSWeb.Checked Or chkEMSMobile.Checked Or chkEMSConnect.Checked Or chkEMSPrint.Checked Then
                If Not System.IO.Directory.Exists(txtInstallPathWeb.Text) Then
                    System.IO.Directory.CreateDirectory(txtInstallPathWeb.Text)
                End If
            End If
        Catch ex As Exception
            Me.pnlWarningInstallPathWeb.Visible = True
            ret = False
        End Try


        Return ret
    End Function

    Private Sub cmdInstallPathWebPick_Click(sender As Object, e As EventArgs) Handles cmdInstallPathWebPick.Click
        Dim ofd As New FolderBrowserDialog()

        ofd.ShowDialog()

        ' A fresh dialog starts with an empty SelectedPath, so cancelling leaves the existing path
        ' unchanged.
        If Not String.IsNullOrEmpty(ofd.SelectedPath) Then
            Me.txtInstallPathWeb.Text = ofd.SelectedPath
        End If
        ofd.Dispose()
    End Sub
End Class
