' Fills a license-key combo box from a server lookup keyed on this machine's hardware code, and
' shows the hardware identification on request. The constructor creates the update manager and
' starts the lookup. Its completed event stores the returned list and adds one combo entry per
' key, so combo indexes match list indexes. Selecting an entry shows that key's customer license
' code, and every handler silently swallows errors.
Imports WinInstaller.ProductUpdate

Partial Public Class InstallLicense

    Dim WithEvents _ProductUpdateManager As ProductUpdateManager
    ''' <summary>
    ''' Index i of cboLicenskeyList is entry i of this list, which the selection handler relies on.
    ''' </summary>
    Private _LicenseCodeList As New List(Of LicenseKey_v001)

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        Try
            If _ProductUpdateManager Is Nothing Then
                _ProductUpdateManager = New ProductUpdateManager
            End If

            _ProductUpdateManager.GetLicenseKeyByHardwareCode_v001()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub cboLicenskeyList_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles cboLicenskeyList.SelectedValueChanged
        Try
            ' With no selection, SelectedIndex is -1 and the indexer throws, so the empty Catch
            ' leaves the text box unchanged.
            txtLicenskey.Text = _LicenseCodeList(cboLicenskeyList.SelectedIndex).CustomerLicenseCode
        Catch ex As Exception

        End Try
    End Sub

    'Lizenzen vom Server abhohlen und Liste füllen
    Private Sub _ProductUpdateManager_GetLicenseKeyByHardwareCodeCompleted(ByVal result As System.Collections.Generic.List(Of WinInstaller.ProductUpdate.LicenseKey_v001), ByVal udtEx As System.Exception) Handles _ProductUpdateManager.GetLicenseKeyByHardwareCodeCompleted
        Try
            If result IsNot Nothing Then
                _LicenseCodeList = result

                ' A missing or empty result disables the combo box rather than leaving an empty
                ' list to index into.
                If result.Count >= 1 Then
                    For Each udtLicensekey As LicenseKey_v001 In result
                        cboLicenskeyList.Items.Add("License-Key: " & udtLicensekey.CustomerLicenseWebURL)
                    Next
                    cboLicenskeyList.SelectedIndex = 0
                    txtLicenskey.Text = _LicenseCodeList(0).CustomerLicenseCode
                Else
                    cboLicenskeyList.Enabled = False
                End If
            Else
                cboLicenskeyList.Enabled = False
            End If


        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Holt die Hardware-Codes ab und zeigt diese in einer Meldung an
    ''' </summary>
    Private Sub cmdGetHardwareCode_Click(sender As System.Object, e As System.EventArgs) Handles cmdGetHardwareCode.Click
        Try
            If _ProductUpdateManager Is Nothing Then
                _ProductUpdateManager = New ProductUpdateManager
            End If

            Dim strHardwareCode As String = ""
            ' Semicolon-separated codes each get their own line, so "A;B" shows "A", "B", then a
            ' blank line, the computer name and the user name.
            Dim strHardwareCodes() As String = _ProductUpdateManager.GetHardwareCode.Split(";"c)
            For Each strCode As String In strHardwareCodes
                strHardwareCode = strHardwareCode & strCode & vbCrLf
            Next strCode

            strHardwareCode = strHardwareCode & vbCrLf
            strHardwareCode = strHardwareCode & My.Computer.Name & vbCrLf
            strHardwareCode = strHardwareCode & My.User.Name
            MessageBox.Show(strHardwareCode, "Hardware Identification", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception

        End Try
    End Sub

End Class
