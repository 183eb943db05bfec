' Checks the system code typed on the install form: spaces and dashes are stripped, only an
' eight-character result is looked up through the product update manager, and a returned config
' with a system URL counts as valid, on-premise or cloud by its flag.
Imports Microsoft.VisualBasic
Imports System
Imports System.Windows.Forms
Imports WinInstaller.ProductUpdate

Partial Public Class InstallLicense

    Public Enum enuLisenceKeyStatus
        NotValid
        ValidCloud
        ValidOnPremise
    End Enum

    Public Function CheckLisenceKey() As enuLisenceKeyStatus
        ' Hidden first so an earlier failure's warning clears; every path that ends not valid
        ' shows it again.
        Me.pnlWarningLicenseKey.Visible = False
        If _ProductUpdateManager Is Nothing Then _ProductUpdateManager = New ProductUpdateManager()

        Dim licenseKey As String = txtSystemCode.Text
        ' For example, "AB12-CD 34" becomes "AB12CD34", eight characters, so it is looked up.
        licenseKey = licenseKey.Replace(" ", String.Empty).Replace("-", String.Empty)

        If licenseKey.Length = 8 Then
            Dim config As ProductUpdate.WebConnectionConfig_v001 = _ProductUpdateManager.CheckLicenseKeyByHardwareCode_v001(licenseKey)

            ' A config with an empty system URL counts as not valid.
            If config IsNot Nothing AndAlso Not String.IsNullOrEmpty(config.SystemURL) Then
                If config.OnPremise = True Then
                    Return enuLisenceKeyStatus.ValidOnPremise
                Else
                    Return enuLisenceKeyStatus.ValidCloud
                End If
            End If
        End If

        Me.pnlWarningLicenseKey.Visible = True
        Return enuLisenceKeyStatus.NotValid

    End Function

End Class
