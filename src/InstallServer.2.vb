Imports System.Security.Principal
Imports System.Data.SqlClient


Public Class InstallServer

    'Aktualisiert die Verwenderrechte-Darstellung
    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        Try

            'Prüfen ob der Installer als Administrator ausgeführt wird
            Dim isAdmin As Boolean = New WindowsPrincipal(WindowsIdentity.GetCurrent()).IsInRole(WindowsBuiltInRole.Administrator)
            'Ohne Administratorenrechte den Hinweis zeigen und die weiteren Elemente deaktivieren
            pnlInfoAdminRights.Visible = Not isAdmin
            pnlInstallServerOptions.Enabled = isAdmin

            Dim regManager As New RegistryManager

            txtInstallSQLServer.Text = regManager.getRegistryDatabaseDefaultData
            txtInstallPathWeb.Text = regManager.getRegistryWebDefaultRoot

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Die Plausibilität des Installationsordner prüfen
    ''' </summary>
    Public Function CheckInstallFolder() As Boolean

        'Return-Wert "OK" setzen
        Dim returnValue As Boolean = True
        'Fehleranzeige deaktivieren da für den weiteren Ablauf zurückgesetzt werden muss
        pnlWarningInstallSQLServer.Visible = False
        pnlWarningInstallPathWeb.Visible = False

        Try

            'SQL ist in Installationsvorgang eingeschlossen
            If chkEMSDatabase.Checked Then

                ' The short timeout keeps the page from hanging on an unreachable server. The
                ' failed Open then lands in the Catch and counts as no access.
                Dim SQLConn As New SqlConnection("Data Source=" + txtInstallSQLServer.Text + ";Initial Catalog=Master;Integrated Security=True;Connection Timeout=3")
                Dim SQLCmd As New SqlCommand("SELECT IS_MEMBER('db_owner'), IS_MEMBER('db_datareader'), IS_MEMBER('db_datawriter')", SQLConn)

                SQLConn.Open()
                Dim SqlRead = SQLCmd.ExecuteReader()

                If SqlRead.HasRows Then
                    SqlRead.Read()

                    ' IS_MEMBER returns NULL when the role cannot be checked, so a NULL in any
                    ' column counts as missing rights, just like a 0.
                    If Not SqlRead(0).Equals(DBNull.Value) And
                     Not SqlRead(1).Equals(DBNull.Value) And
                     Not SqlRead(2).Equals(DBNull.Value) Then

                        ' All three roles are required; lacking any one of them shows the warning.
                        If Not (CBool(SqlRead(0)) And CBool(SqlRead(1)) And CBool(SqlRead(2))) Then
                            pnlWarningInstallSQLServer.Visible = True
                            returnValue = False
                        End If

                    Else
                        pnlWarningInstallSQLServer.Visible = True
                        returnValue = False
                    End If

                Else
                    pnlWarningInstallSQLServer.Visible = True
                    returnValue = False
                End If

                SqlRead.Close()
                SQLConn.Close()

            End If

        Catch ex As Exception
            pnlWarningInstallSQLServer.Visible = True
            returnValue = False
        End Try

        ' This is a separate Try, so a database failure does not skip the folder check and both
        ' warnings can show together.
        Try

            'Überprüfen ob ordner beschreibbar ist
            If chkEMSWeb.Checked Or chkEMSMobile.Checked Or chkEMSConnect.Checked Or chkEMSPrint.Checked Then
                If Not IO.Directory.Exists(txtInstallPathWeb.Text) Then
                    ' A missing folder is created here and left in place; a failure to create it
                    ' marks the path as invalid.
                    IO.Directory.CreateDirectory(txtInstallPathWeb.Text)
                End If
            End If


        Catch ex As Exception
            pnlWarningInstallPathWeb.Visible = True
            returnValue = False
        End Try

        ' Returns True when no component needing a check is selected.
        Return returnValue

    End Function

    ''' <summary>
    ''' Installationsordner für die Web-Komponenten auswählen
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs"/> instance containing the event data.</param>
    Private Sub cmdInstallPathWebPick_Click(sender As Object, e As EventArgs) Handles cmdInstallPathWebPick.Click
        Dim objDialog As New System.Windows.Forms.FolderBrowserDialog
        objDialog.ShowDialog()

        'Check if a Folder is selected
        If Not String.IsNullOrEmpty(objDialog.SelectedPath) Then
            ' If nothing is selected, the previous path stays.
            txtInstallPathWeb.Text = objDialog.SelectedPath
        End If

    End Sub
End Class
