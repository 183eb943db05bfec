<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InstallLicense
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlWarningLicenseKey = New System.Windows.Forms.Panel()
        Me.lblWarningLicenseKey = New System.Windows.Forms.Label()
        Me.imgWarningLicenseKey = New System.Windows.Forms.PictureBox()
        Me.lblLicensekey = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.pnlWarningHardwareNotFound = New System.Windows.Forms.Panel()
        Me.lblWarningHardwareNotFound = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.txtSystemCode = New System.Windows.Forms.MaskedTextBox()
        Me.cboLicenskeyList = New System.Windows.Forms.ComboBox()
        Me.txtLicenskey = New System.Windows.Forms.TextBox()
        Me.cmdGetHardwareCode = New System.Windows.Forms.Button()
        Me.pnlWarningLicenseKey.SuspendLayout()
        CType(Me.imgWarningLicenseKey, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlWarningHardwareNotFound.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlWarningLicenseKey
        '
        Me.pnlWarningLicenseKey.Controls.Add(Me.lblWarningLicenseKey)
        Me.pnlWarningLicenseKey.Controls.Add(Me.imgWarningLicenseKey)
        Me.pnlWarningLicenseKey.Location = New System.Drawing.Point(13, 262)
        Me.pnlWarningLicenseKey.Name = "pnlWarningLicenseKey"
        Me.pnlWarningLicenseKey.Size = New System.Drawing.Size(573, 39)
        Me.pnlWarningLicenseKey.TabIndex = 33
        Me.pnlWarningLicenseKey.Visible = False
        '
        'lblWarningLicenseKey
        '
        Me.lblWarningLicenseKey.AutoSize = True
        Me.lblWarningLicenseKey.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblWarningLicenseKey.Location = New System.Drawing.Point(28, 4)
        Me.lblWarningLicenseKey.Name = "lblWarningLicenseKey"
        Me.lblWarningLicenseKey.Size = New System.Drawing.Size(439, 26)
        Me.lblWarningLicenseKey.TabIndex = 1
        Me.lblWarningLicenseKey.Text = "Der eingegegebene Lizenzkey ist nicht gültig oder konnte nicht entschlüsselt werd" & _
            "en." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Geben Sie den komplett" & _
            "en Lizenzkey ein und beachten Sie die Gross- und Kleinschreibung."
        '
        'imgWarningLicenseKey
        '
        Me.imgWarningLicenseKey.Image = My.Resources.Resources.warning
        Me.imgWarningLicenseKey.Location = New System.Drawing.Point(3, 4)
        Me.imgWarningLicenseKey.Name = "imgWarningLicenseKey"
        Me.imgWarningLicenseKey.Size = New System.Drawing.Size(20, 20)
        Me.imgWarningLicenseKey.TabIndex = 0
        Me.imgWarningLicenseKey.TabStop = False
        '
        'lblLicensekey
        '
        Me.lblLicensekey.AutoSize = True
        Me.lblLicensekey.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicensekey.Location = New System.Drawing.Point(10, 152)
        Me.lblLicensekey.Name = "lblLicensekey"
        Me.lblLicensekey.Size = New System.Drawing.Size(226, 16)
        Me.lblLicensekey.TabIndex = 31
        Me.lblLicensekey.Text = "Bitte erfassen Sie ihren Systemcode:"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(10, 59)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(373, 24)
        Me.lblTitle.TabIndex = 34
        Me.lblTitle.Text = "Willkommen beim ems Installationsassistent"
        '
        'pnlWarningHardwareNotFound
        '
        Me.pnlWarningHardwareNotFound.Controls.Add(Me.lblWarningHardwareNotFound)
        Me.pnlWarningHardwareNotFound.Controls.Add(Me.PictureBox1)
        Me.pnlWarningHardwareNotFound.Location = New System.Drawing.Point(13, 93)
        Me.pnlWarningHardwareNotFound.Name = "pnlWarningHardwareNotFound"
        Me.pnlWarningHardwareNotFound.Size = New System.Drawing.Size(573, 22)
        Me.pnlWarningHardwareNotFound.TabIndex = 36
        Me.pnlWarningHardwareNotFound.Visible = False
        '
        'lblWarningHardwareNotFound
        '
        Me.lblWarningHardwareNotFound.AutoSize = True
        Me.lblWarningHardwareNotFound.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblWarningHardwareNotFound.Location = New System.Drawing.Point(28, 4)
        Me.lblWarningHardwareNotFound.Name = "lblWarningHardwareNotFound"
        Me.lblWarningHardwareNotFound.Size = New System.Drawing.Size(381, 13)
        Me.lblWarningHardwareNotFound.TabIndex = 1
        Me.lblWarningHardwareNotFound.Text = "Der automatische Update ist nicht möglich, da Ihre Hardware nicht registriert ist" & _
            "."
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.warning
        Me.PictureBox1.Location = New System.Drawing.Point(3, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'txtSystemCode
        '
        Me.txtSystemCode.AsciiOnly = True
        Me.txtSystemCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSystemCode.Location = New System.Drawing.Point(13, 176)
        Me.txtSystemCode.Mask = ">A A A A - A A A A"
        Me.txtSystemCode.Name = "txtSystemCode"
        Me.txtSystemCode.Size = New System.Drawing.Size(573, 80)
        Me.txtSystemCode.TabIndex = 37
        Me.txtSystemCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cboLicenskeyList
        '
        Me.cboLicenskeyList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLicenskeyList.DropDownWidth = 200
        Me.cboLicenskeyList.FormattingEnabled = True
        Me.cboLicenskeyList.Location = New System.Drawing.Point(13, 307)
        Me.cboLicenskeyList.Name = "cboLicenskeyList"
        Me.cboLicenskeyList.Size = New System.Drawing.Size(548, 21)
        Me.cboLicenskeyList.TabIndex = 32
        '
        'txtLicenskey
        '
        Me.txtLicenskey.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLicenskey.Location = New System.Drawing.Point(13, 331)
        Me.txtLicenskey.Multiline = True
        Me.txtLicenskey.Name = "txtLicenskey"
        Me.txtLicenskey.Size = New System.Drawing.Size(573, 62)
        Me.txtLicenskey.TabIndex = 35
        '
        'cmdGetHardwareCode
        '
        Me.cmdGetHardwareCode.Location = New System.Drawing.Point(565, 307)
        Me.cmdGetHardwareCode.Name = "cmdGetHardwareCode"
        Me.cmdGetHardwareCode.Size = New System.Drawing.Size(21, 21)
        Me.cmdGetHardwareCode.TabIndex = 37
        Me.cmdGetHardwareCode.Text = "?"
        Me.cmdGetHardwareCode.UseVisualStyleBackColor = True
        '
        'InstallLicense
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.txtSystemCode)
        Me.Controls.Add(Me.cboLicenskeyList)
        Me.Controls.Add(Me.txtLicenskey)
        Me.Controls.Add(Me.cmdGetHardwareCode)
        Me.Controls.Add(Me.pnlWarningHardwareNotFound)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.pnlWarningLicenseKey)
        Me.Controls.Add(Me.lblLicensekey)
        Me.Name = "InstallLicense"
        Me.Size = New System.Drawing.Size(600, 400)
        Me.pnlWarningLicenseKey.ResumeLayout(False)
        Me.pnlWarningLicenseKey.PerformLayout()
        CType(Me.imgWarningLicenseKey, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlWarningHardwareNotFound.ResumeLayout(False)
        Me.pnlWarningHardwareNotFound.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlWarningLicenseKey As System.Windows.Forms.Panel
    Friend WithEvents lblWarningLicenseKey As System.Windows.Forms.Label
    Friend WithEvents imgWarningLicenseKey As System.Windows.Forms.PictureBox
    Friend WithEvents lblLicensekey As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pnlWarningHardwareNotFound As System.Windows.Forms.Panel
    Friend WithEvents lblWarningHardwareNotFound As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtSystemCode As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cboLicenskeyList As System.Windows.Forms.ComboBox
    Friend WithEvents txtLicenskey As System.Windows.Forms.TextBox
    Friend WithEvents cmdGetHardwareCode As System.Windows.Forms.Button

End Class
