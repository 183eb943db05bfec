<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InstallApplication
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.chkCreateDesktopShortcut = New System.Windows.Forms.CheckBox()
        Me.chkCreateStartmenuShortcut = New System.Windows.Forms.CheckBox()
        Me.pnlInfoAdminRights = New System.Windows.Forms.Panel()
        Me.lblInfoAdminRight = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.pnlWarningInstallPath = New System.Windows.Forms.Panel()
        Me.lblWarningInstallPath = New System.Windows.Forms.Label()
        Me.imgWarningInstallPath = New System.Windows.Forms.PictureBox()
        Me.cmdInstallPathAppPick = New System.Windows.Forms.Button()
        Me.chkCrystalReports = New System.Windows.Forms.CheckBox()
        Me.chkEMSServerToolService = New System.Windows.Forms.CheckBox()
        Me.chkEMSServerTool = New System.Windows.Forms.CheckBox()
        Me.txtInstallPathApp = New System.Windows.Forms.TextBox()
        Me.chkEMSClient = New System.Windows.Forms.CheckBox()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblInstallPathApp = New System.Windows.Forms.Label()
        Me.chkPos4Net = New System.Windows.Forms.CheckBox()
        Me.chkEMSPos = New System.Windows.Forms.CheckBox()
        Me.pnlInfoAdminRights.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlWarningInstallPath.SuspendLayout()
        CType(Me.imgWarningInstallPath, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkCreateDesktopShortcut
        '
        Me.chkCreateDesktopShortcut.AutoSize = True
        Me.chkCreateDesktopShortcut.Checked = True
        Me.chkCreateDesktopShortcut.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCreateDesktopShortcut.Location = New System.Drawing.Point(31, 298)
        Me.chkCreateDesktopShortcut.Name = "chkCreateDesktopShortcut"
        Me.chkCreateDesktopShortcut.Size = New System.Drawing.Size(211, 17)
        Me.chkCreateDesktopShortcut.TabIndex = 47
        Me.chkCreateDesktopShortcut.Text = "Verknüpfung auf den Desktop erstellen"
        Me.chkCreateDesktopShortcut.UseVisualStyleBackColor = True
        '
        'chkCreateStartmenuShortcut
        '
        Me.chkCreateStartmenuShortcut.AutoSize = True
        Me.chkCreateStartmenuShortcut.Checked = True
        Me.chkCreateStartmenuShortcut.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCreateStartmenuShortcut.Location = New System.Drawing.Point(31, 281)
        Me.chkCreateStartmenuShortcut.Name = "chkCreateStartmenuShortcut"
        Me.chkCreateStartmenuShortcut.Size = New System.Drawing.Size(171, 17)
        Me.chkCreateStartmenuShortcut.TabIndex = 46
        Me.chkCreateStartmenuShortcut.Text = "Einträge im Startmenü erstellen"
        Me.chkCreateStartmenuShortcut.UseVisualStyleBackColor = True
        '
        'pnlInfoAdminRights
        '
        Me.pnlInfoAdminRights.Controls.Add(Me.lblInfoAdminRight)
        Me.pnlInfoAdminRights.Controls.Add(Me.PictureBox1)
        Me.pnlInfoAdminRights.Location = New System.Drawing.Point(13, 369)
        Me.pnlInfoAdminRights.Name = "pnlInfoAdminRights"
        Me.pnlInfoAdminRights.Size = New System.Drawing.Size(542, 20)
        Me.pnlInfoAdminRights.TabIndex = 45
        Me.pnlInfoAdminRights.Visible = False
        '
        'lblInfoAdminRight
        '
        Me.lblInfoAdminRight.AutoSize = True
        Me.lblInfoAdminRight.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblInfoAdminRight.Location = New System.Drawing.Point(24, 4)
        Me.lblInfoAdminRight.Name = "lblInfoAdminRight"
        Me.lblInfoAdminRight.Size = New System.Drawing.Size(465, 13)
        Me.lblInfoAdminRight.TabIndex = 1
        Me.lblInfoAdminRight.Text = "Einige Optionen sind nur verfügbar, wenn der Installer mit Administratorenrechten g" & _
    "estartet wurde."
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.information
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'pnlWarningInstallPath
        '
        Me.pnlWarningInstallPath.Controls.Add(Me.lblWarningInstallPath)
        Me.pnlWarningInstallPath.Controls.Add(Me.imgWarningInstallPath)
        Me.pnlWarningInstallPath.Location = New System.Drawing.Point(14, 321)
        Me.pnlWarningInstallPath.Name = "pnlWarningInstallPath"
        Me.pnlWarningInstallPath.Size = New System.Drawing.Size(542, 35)
        Me.pnlWarningInstallPath.TabIndex = 44
        Me.pnlWarningInstallPath.Visible = False
        '
        'lblWarningInstallPath
        '
        Me.lblWarningInstallPath.AutoSize = True
        Me.lblWarningInstallPath.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblWarningInstallPath.Location = New System.Drawing.Point(28, 4)
        Me.lblWarningInstallPath.Name = "lblWarningInstallPath"
        Me.lblWarningInstallPath.Size = New System.Drawing.Size(437, 26)
        Me.lblWarningInstallPath.TabIndex = 1
        Me.lblWarningInstallPath.Text = "Der Zugriff auf den Instalaltionsodner ist nicht möglich." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Starten Sie die Installation mit Adm" & _
    "inistratorenrechten oder wählen Sie einen anderren Pfad."
        '
        'imgWarningInstallPath
        '
        Me.imgWarningInstallPath.Image = My.Resources.Resources.warning
        Me.imgWarningInstallPath.Location = New System.Drawing.Point(3, 5)
        Me.imgWarningInstallPath.Name = "imgWarningInstallPath"
        Me.imgWarningInstallPath.Size = New System.Drawing.Size(20, 20)
        Me.imgWarningInstallPath.TabIndex = 0
        Me.imgWarningInstallPath.TabStop = False
        '
        'cmdInstallPathAppPick
        '
        Me.cmdInstallPathAppPick.Location = New System.Drawing.Point(562, 253)
        Me.cmdInstallPathAppPick.Name = "cmdInstallPathAppPick"
        Me.cmdInstallPathAppPick.Size = New System.Drawing.Size(25, 23)
        Me.cmdInstallPathAppPick.TabIndex = 43
        Me.cmdInstallPathAppPick.Text = "..."
        Me.cmdInstallPathAppPick.UseVisualStyleBackColor = True
        '
        'chkCrystalReports
        '
        Me.chkCrystalReports.AutoSize = True
        Me.chkCrystalReports.Location = New System.Drawing.Point(31, 189)
        Me.chkCrystalReports.Name = "chkCrystalReports"
        Me.chkCrystalReports.Size = New System.Drawing.Size(287, 17)
        Me.chkCrystalReports.TabIndex = 41
        Me.chkCrystalReports.Text = "SAP Crystal Reports Runtime 13 (für Druck-Funktionen)"
        Me.chkCrystalReports.UseVisualStyleBackColor = True
        '
        'chkEMSServerToolService
        '
        Me.chkEMSServerToolService.AutoSize = True
        Me.chkEMSServerToolService.Location = New System.Drawing.Point(31, 169)
        Me.chkEMSServerToolService.Name = "chkEMSServerToolService"
        Me.chkEMSServerToolService.Size = New System.Drawing.Size(155, 17)
        Me.chkEMSServerToolService.TabIndex = 40
        Me.chkEMSServerToolService.Text = "Windows Dienst installieren"
        Me.chkEMSServerToolService.UseVisualStyleBackColor = True
        '
        'chkEMSServerTool
        '
        Me.chkEMSServerTool.AutoSize = True
        Me.chkEMSServerTool.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEMSServerTool.Location = New System.Drawing.Point(17, 149)
        Me.chkEMSServerTool.Name = "chkEMSServerTool"
        Me.chkEMSServerTool.Size = New System.Drawing.Size(115, 19)
        Me.chkEMSServerTool.TabIndex = 39
        Me.chkEMSServerTool.Text = "ems Server Tool"
        Me.chkEMSServerTool.UseVisualStyleBackColor = True
        '
        'txtInstallPathApp
        '
        Me.txtInstallPathApp.Location = New System.Drawing.Point(14, 255)
        Me.txtInstallPathApp.Name = "txtInstallPathApp"
        Me.txtInstallPathApp.Size = New System.Drawing.Size(542, 20)
        Me.txtInstallPathApp.TabIndex = 36
        '
        'chkEMSClient
        '
        Me.chkEMSClient.AutoSize = True
        Me.chkEMSClient.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEMSClient.Location = New System.Drawing.Point(17, 51)
        Me.chkEMSClient.Name = "chkEMSClient"
        Me.chkEMSClient.Size = New System.Drawing.Size(378, 19)
        Me.chkEMSClient.TabIndex = 35
        Me.chkEMSClient.Text = "ems Client - Windows Client (Zeiterfassung, Dokumentenablage)"
        Me.chkEMSClient.UseVisualStyleBackColor = True
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(10, 15)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(439, 24)
        Me.lblTitle.TabIndex = 48
        Me.lblTitle.Text = "Auswahl der zu installierenden ems Anwendungen"
        '
        'lblInstallPathApp
        '
        Me.lblInstallPathApp.AutoSize = True
        Me.lblInstallPathApp.Location = New System.Drawing.Point(10, 239)
        Me.lblInstallPathApp.Name = "lblInstallPathApp"
        Me.lblInstallPathApp.Size = New System.Drawing.Size(127, 13)
        Me.lblInstallPathApp.TabIndex = 49
        Me.lblInstallPathApp.Text = "Installationspfad (Ordner):"
        '
        'chkPos4Net
        '
        Me.chkPos4Net.AutoSize = True
        Me.chkPos4Net.Location = New System.Drawing.Point(31, 110)
        Me.chkPos4Net.Name = "chkPos4Net"
        Me.chkPos4Net.Size = New System.Drawing.Size(149, 17)
        Me.chkPos4Net.TabIndex = 38
        Me.chkPos4Net.Text = "Microsoft pos for .net 1.14"
        Me.chkPos4Net.UseVisualStyleBackColor = True
        '
        'chkEMSPos
        '
        Me.chkEMSPos.AutoSize = True
        Me.chkEMSPos.Location = New System.Drawing.Point(17, 89)
        Me.chkEMSPos.Name = "chkEMSPos"
        Me.chkEMSPos.Size = New System.Drawing.Size(189, 17)
        Me.chkEMSPos.TabIndex = 37
        Me.chkEMSPos.Text = "ems Pos - Windows Kassensystem"
        Me.chkEMSPos.UseVisualStyleBackColor = True
        '
        'InstallApplication
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.lblInstallPathApp)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.chkCreateDesktopShortcut)
        Me.Controls.Add(Me.chkCreateStartmenuShortcut)
        Me.Controls.Add(Me.pnlInfoAdminRights)
        Me.Controls.Add(Me.pnlWarningInstallPath)
        Me.Controls.Add(Me.cmdInstallPathAppPick)
        Me.Controls.Add(Me.chkCrystalReports)
        Me.Controls.Add(Me.chkEMSServerToolService)
        Me.Controls.Add(Me.chkEMSServerTool)
        Me.Controls.Add(Me.chkPos4Net)
        Me.Controls.Add(Me.chkEMSPos)
        Me.Controls.Add(Me.txtInstallPathApp)
        Me.Controls.Add(Me.chkEMSClient)
        Me.Name = "InstallApplication"
        Me.Size = New System.Drawing.Size(600, 400)
        Me.pnlInfoAdminRights.ResumeLayout(False)
        Me.pnlInfoAdminRights.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlWarningInstallPath.ResumeLayout(False)
        Me.pnlWarningInstallPath.PerformLayout()
        CType(Me.imgWarningInstallPath, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkCreateDesktopShortcut As System.Windows.Forms.CheckBox
    Friend WithEvents chkCreateStartmenuShortcut As System.Windows.Forms.CheckBox
    Friend WithEvents pnlInfoAdminRights As System.Windows.Forms.Panel
    Friend WithEvents lblInfoAdminRight As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlWarningInstallPath As System.Windows.Forms.Panel
    Friend WithEvents lblWarningInstallPath As System.Windows.Forms.Label
    Friend WithEvents imgWarningInstallPath As System.Windows.Forms.PictureBox
    Friend WithEvents cmdInstallPathAppPick As System.Windows.Forms.Button
    Friend WithEvents chkCrystalReports As System.Windows.Forms.CheckBox
    Friend WithEvents chkEMSServerToolService As System.Windows.Forms.CheckBox
    Friend WithEvents chkEMSServerTool As System.Windows.Forms.CheckBox
    Friend WithEvents txtInstallPathApp As System.Windows.Forms.TextBox
    Friend WithEvents chkEMSClient As System.Windows.Forms.CheckBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblInstallPathApp As System.Windows.Forms.Label
    Friend WithEvents chkPos4Net As System.Windows.Forms.CheckBox
    Friend WithEvents chkEMSPos As System.Windows.Forms.CheckBox

End Class
