Imports WinInstaller.ProductUpdate

Public Class InstallLicense

    Dim WithEvents _ProductUpdateManager As ProductUpdateManager
    Private _LicenseCodeList As New List(Of LicenseKey_v001)

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        Try
            If _ProductUpdateManager Is Nothing Then
                _ProductUpdateManager = New ProductUpdateManager
            End If

            ' The list is filled by the GetLicenseKeyByHardwareCodeCompleted handler. Errors are
            ' swallowed, so the page still opens with an empty list.
            _ProductUpdateManager.GetLicenseKeyByHardwareCode_v001()
        Catch ex As Exception

        End Try

    End Sub

    Public Enum enuLisenceKeyStatus
        NotValid = 0
        ValidCloud = 1
        ValidOnPremise = 2
    End Enum

    Public Function CheckLisenceKey() As enuLisenceKeyStatus
        ' Hide the warning first so a failure from an earlier check does not stay visible after a
        ' valid result.
        pnlWarningLicenseKey.Visible = False

        Dim udtLicense As LicenseKey_v001 = _LicenseCodeList.Find(Function(x) x.CustomerLicenseCode = txtLicenskey.Text)

        'Wenn die Lizenz als OnPremise oder Cloud Valid in der Liste erkannt wird die entsprechenden Werte Return.
        If udtLicense IsNot Nothing Then
            If udtLicense.CustomerLicenseOnPremise = True Then
                Return enuLisenceKeyStatus.ValidOnPremise
            Else
                Return enuLisenceKeyStatus.ValidCloud
            End If
       Else ' Die Lizenz wurde noch nicht als Valid erkannt also online überprüfen
            If _ProductUpdateManager Is Nothing Then
                _ProductUpdateManager = New ProductUpdateManager
            End If

            udtLicense = _ProductUpdateManager.CheckLicenseKeyByHardwareCode_v001(txtLicenskey.Text) 'Return wird als Object geliefert LicenseKey_v001

            ' A returned object with an empty CustomerLicenseCode counts as not valid.
            If udtLicense IsNot Nothing AndAlso String.IsNullOrEmpty(udtLicense.CustomerLicenseCode) = False Then
                ' Caching the online result lets a later check of the same text match the list
                ' without going online again.
                _LicenseCodeList.Add(udtLicense)
                'Sind wir auf einem ems Installer in einer ad-hoc Cloud
                If udtLicense.CustomerLicenseOnPremise = True Then
                    Return enuLisenceKeyStatus.ValidOnPremise
                Else
                    Return enuLisenceKeyStatus.ValidCloud
                End If
            Else
                pnlWarningLicenseKey.Visible = True

                Return enuLisenceKeyStatus.NotValid
            End If

        End If

    End Function

    Private Sub cboLicenskeyList_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles cboLicenskeyList.SelectedValueChanged
        Try
            ' Combo item i stands for _LicenseCodeList(i), so this index lookup only works while
            ' both keep the same order. With no selection (index -1) the lookup throws and the
            ' text box is left unchanged.
            txtLicenskey.Text = _LicenseCodeList(cboLicenskeyList.SelectedIndex).CustomerLicenseCode
        Catch ex As Exception

        End Try
    End Sub

    'Lizenzen vom Server abhohlen und Liste füllen
    Private Sub _ProductUpdateManager_GetLicenseKeyByHardwareCodeCompleted(ByVal result As System.Collections.Generic.List(Of WinInstaller.ProductUpdate.LicenseKey_v001), ByVal udtEx As System.Exception) Handles _ProductUpdateManager.GetLicenseKeyByHardwareCodeCompleted
        Try
            If result IsNot Nothing Then
                ' The list is replaced, not merged, so keys cached earlier by CheckLisenceKey are
                ' dropped here.
                _LicenseCodeList = result

                If result.Count >= 1 Then
                    For Each udtLicensekey As LicenseKey_v001 In result
                        cboLicenskeyList.Items.Add("License-Key: " & udtLicensekey.CustomerLicenseWebURL)
                    Next
                    ' Setting SelectedIndex raises SelectedValueChanged, which already fills the
                    ' text box with the first key.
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
            ' Each ';'-separated code goes on its own line. For "A;B" the message reads A, B, a
            ' blank line, the computer name and the user name.
            Dim strHardwareCodes() As String = _ProductUpdateManager.GetHardwareCode.Split(";"c)
            For Each strCode As String In strHardwareCodes
                strHardwareCode = strHardwareCode & strCode & Chr(13) & Chr(10)
            Next strCode

            strHardwareCode = strHardwareCode & Chr(13) & Chr(10)
            strHardwareCode = strHardwareCode & My.Computer.Name & Chr(13) & Chr(10)
            strHardwareCode = strHardwareCode & My.User.Name
            MessageBox.Show(strHardwareCode, "Hardware Identification", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception

        End Try
    End Sub

End Class
