<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InstallServer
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
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.chkEMSDatabase = New System.Windows.Forms.CheckBox()
        Me.chkEMSWeb = New System.Windows.Forms.CheckBox()
        Me.chkEMSConnect = New System.Windows.Forms.CheckBox()
        Me.chkEMSPrint = New System.Windows.Forms.CheckBox()
        Me.chkSpecialFonts = New System.Windows.Forms.CheckBox()
        Me.chkCrystalReports = New System.Windows.Forms.CheckBox()
        Me.cmdInstallPathWebPick = New System.Windows.Forms.Button()
        Me.txtInstallPathWeb = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.pnlInfoAdminRights = New System.Windows.Forms.Panel()
        Me.lblInfoAdminRight = New System.Windows.Forms.Label()
        Me.lblInstallPathWeb = New System.Windows.Forms.Label()
        Me.pnlInstallServerOptions = New System.Windows.Forms.Panel()
        Me.pnlWarningInstallPathWeb = New System.Windows.Forms.Panel()
        Me.lblWarningInstallPathWeb = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.pnlWarningInstallSQLServer = New System.Windows.Forms.Panel()
        Me.lblWarningInstallSQLServer = New System.Windows.Forms.Label()
        Me.imgWarningInstallPath = New System.Windows.Forms.PictureBox()
        Me.lblInstallSQLServer = New System.Windows.Forms.Label()
        Me.txtInstallSQLServer = New System.Windows.Forms.TextBox()
        Me.chkSQLServer2014Exp = New System.Windows.Forms.CheckBox()
        Me.chkEMSMobile = New System.Windows.Forms.CheckBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlInfoAdminRights.SuspendLayout()
        Me.pnlInstallServerOptions.SuspendLayout()
        Me.pnlWarningInstallPathWeb.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlWarningInstallSQLServer.SuspendLayout()
        CType(Me.imgWarningInstallPath, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(10, 15)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(445, 24)
        Me.lblTitle.TabIndex = 49
        Me.lblTitle.Text = "Auswahl der zu installierenden ems Server Systeme"
        '
        'chkEMSDatabase
        '
        Me.chkEMSDatabase.AutoSize = True
        Me.chkEMSDatabase.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEMSDatabase.Location = New System.Drawing.Point(15, 43)
        Me.chkEMSDatabase.Name = "chkEMSDatabase"
        Me.chkEMSDatabase.Size = New System.Drawing.Size(277, 19)
        Me.chkEMSDatabase.TabIndex = 50
        Me.chkEMSDatabase.Text = "ems Datenbank auf lokalen Server installieren"
        Me.chkEMSDatabase.UseVisualStyleBackColor = True
        '
        'chkEMSWeb
        '
        Me.chkEMSWeb.AutoSize = True
        Me.chkEMSWeb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEMSWeb.Location = New System.Drawing.Point(16, 141)
        Me.chkEMSWeb.Name = "chkEMSWeb"
        Me.chkEMSWeb.Size = New System.Drawing.Size(255, 19)
        Me.chkEMSWeb.TabIndex = 52
        Me.chkEMSWeb.Text = "ems Web - ems Webseite für die Benutzer"
        Me.chkEMSWeb.UseVisualStyleBackColor = True
        '
        'chkEMSConnect
        '
        Me.chkEMSConnect.AutoSize = True
        Me.chkEMSConnect.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEMSConnect.Location = New System.Drawing.Point(16, 179)
        Me.chkEMSConnect.Name = "chkEMSConnect"
        Me.chkEMSConnect.Size = New System.Drawing.Size(303, 19)
        Me.chkEMSConnect.TabIndex = 53
        Me.chkEMSConnect.Text = "ems Connect - ems Webservice für die Umsysteme"
        Me.chkEMSConnect.UseVisualStyleBackColor = True
        '
        'chkEMSPrint
        '
        Me.chkEMSPrint.AutoSize = True
        Me.chkEMSPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEMSPrint.Location = New System.Drawing.Point(16, 198)
        Me.chkEMSPrint.Name = "chkEMSPrint"
        Me.chkEMSPrint.Size = New System.Drawing.Size(241, 19)
        Me.chkEMSPrint.TabIndex = 55
        Me.chkEMSPrint.Text = "ems Print - ems Webservice für Reports"
        Me.chkEMSPrint.UseVisualStyleBackColor = True
        '
        'chkSpecialFonts
        '
        Me.chkSpecialFonts.AutoSize = True
        Me.chkSpecialFonts.Location = New System.Drawing.Point(32, 236)
        Me.chkSpecialFonts.Name = "chkSpecialFonts"
        Me.chkSpecialFonts.Size = New System.Drawing.Size(231, 17)
        Me.chkSpecialFonts.TabIndex = 57
        Me.chkSpecialFonts.Text = "Spezielle Schriftarten (Barcode und OCR-B)"
        Me.chkSpecialFonts.UseVisualStyleBackColor = True
        '
        'chkCrystalReports
        '
        Me.chkCrystalReports.AutoSize = True
        Me.chkCrystalReports.Location = New System.Drawing.Point(32, 217)
        Me.chkCrystalReports.Name = "chkCrystalReports"
        Me.chkCrystalReports.Size = New System.Drawing.Size(287, 17)
        Me.chkCrystalReports.TabIndex = 56
        Me.chkCrystalReports.Text = "SAP Crystal Reports Runtime 13 (für Druck-Funktionen)"
        Me.chkCrystalReports.UseVisualStyleBackColor = True
        '
        'cmdInstallPathWebPick
        '
        Me.cmdInstallPathWebPick.Location = New System.Drawing.Point(563, 274)
        Me.cmdInstallPathWebPick.Name = "cmdInstallPathWebPick"
        Me.cmdInstallPathWebPick.Size = New System.Drawing.Size(25, 23)
        Me.cmdInstallPathWebPick.TabIndex = 59
        Me.cmdInstallPathWebPick.Text = "..."
        Me.cmdInstallPathWebPick.UseVisualStyleBackColor = True
        '
        'txtInstallPathWeb
        '
        Me.txtInstallPathWeb.Location = New System.Drawing.Point(15, 276)
        Me.txtInstallPathWeb.Name = "txtInstallPathWeb"
        Me.txtInstallPathWeb.Size = New System.Drawing.Size(542, 20)
        Me.txtInstallPathWeb.TabIndex = 58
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
        'pnlInfoAdminRights
        '
        Me.pnlInfoAdminRights.Controls.Add(Me.lblInfoAdminRight)
        Me.pnlInfoAdminRights.Controls.Add(Me.PictureBox1)
        Me.pnlInfoAdminRights.Location = New System.Drawing.Point(13, 369)
        Me.pnlInfoAdminRights.Name = "pnlInfoAdminRights"
        Me.pnlInfoAdminRights.Size = New System.Drawing.Size(542, 20)
        Me.pnlInfoAdminRights.TabIndex = 61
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
        Me.lblInfoAdminRight.Text = "Einige Optionen sind nur verfügbar, wenn der Installer mit Administratorenrechten " &
    "gestartet wurde."
        '
        'lblInstallPathWeb
        '
        Me.lblInstallPathWeb.AutoSize = True
        Me.lblInstallPathWeb.Location = New System.Drawing.Point(11, 260)
        Me.lblInstallPathWeb.Name = "lblInstallPathWeb"
        Me.lblInstallPathWeb.Size = New System.Drawing.Size(127, 13)
        Me.lblInstallPathWeb.TabIndex = 60
        Me.lblInstallPathWeb.Text = "Installationspfad (Ordner):"
        '
        'pnlInstallServerOptions
        '
        Me.pnlInstallServerOptions.Controls.Add(Me.pnlWarningInstallPathWeb)
        Me.pnlInstallServerOptions.Controls.Add(Me.pnlWarningInstallSQLServer)
        Me.pnlInstallServerOptions.Controls.Add(Me.lblInstallSQLServer)
        Me.pnlInstallServerOptions.Controls.Add(Me.txtInstallSQLServer)
        Me.pnlInstallServerOptions.Controls.Add(Me.lblInstallPathWeb)
        Me.pnlInstallServerOptions.Controls.Add(Me.cmdInstallPathWebPick)
        Me.pnlInstallServerOptions.Controls.Add(Me.txtInstallPathWeb)
        Me.pnlInstallServerOptions.Controls.Add(Me.chkSpecialFonts)
        Me.pnlInstallServerOptions.Controls.Add(Me.chkCrystalReports)
        Me.pnlInstallServerOptions.Controls.Add(Me.chkEMSPrint)
        Me.pnlInstallServerOptions.Controls.Add(Me.chkEMSMobile)
        Me.pnlInstallServerOptions.Controls.Add(Me.chkEMSConnect)
        Me.pnlInstallServerOptions.Controls.Add(Me.chkEMSWeb)
        Me.pnlInstallServerOptions.Controls.Add(Me.chkSQLServer2014Exp)
        Me.pnlInstallServerOptions.Controls.Add(Me.chkEMSDatabase)
        Me.pnlInstallServerOptions.Location = New System.Drawing.Point(1, 37)
        Me.pnlInstallServerOptions.Name = "pnlInstallServerOptions"
        Me.pnlInstallServerOptions.Size = New System.Drawing.Size(598, 329)
        Me.pnlInstallServerOptions.TabIndex = 62
        '
        'pnlWarningInstallPathWeb
        '
        Me.pnlWarningInstallPathWeb.Controls.Add(Me.lblWarningInstallPathWeb)
        Me.pnlWarningInstallPathWeb.Controls.Add(Me.PictureBox2)
        Me.pnlWarningInstallPathWeb.Location = New System.Drawing.Point(20, 297)
        Me.pnlWarningInstallPathWeb.Name = "pnlWarningInstallPathWeb"
        Me.pnlWarningInstallPathWeb.Size = New System.Drawing.Size(542, 20)
        Me.pnlWarningInstallPathWeb.TabIndex = 65
        Me.pnlWarningInstallPathWeb.Visible = False
        '
        'lblWarningInstallPathWeb
        '
        Me.lblWarningInstallPathWeb.AutoSize = True
        Me.lblWarningInstallPathWeb.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblWarningInstallPathWeb.Location = New System.Drawing.Point(28, 4)
        Me.lblWarningInstallPathWeb.Name = "lblWarningInstallPathWeb"
        Me.lblWarningInstallPathWeb.Size = New System.Drawing.Size(262, 13)
        Me.lblWarningInstallPathWeb.TabIndex = 1
        Me.lblWarningInstallPathWeb.Text = "Der Zugriff auf den Instalaltionsodner ist nicht möglich."
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.warning
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'pnlWarningInstallSQLServer
        '
        Me.pnlWarningInstallSQLServer.Controls.Add(Me.lblWarningInstallSQLServer)
        Me.pnlWarningInstallSQLServer.Controls.Add(Me.imgWarningInstallPath)
        Me.pnlWarningInstallSQLServer.Location = New System.Drawing.Point(19, 100)
        Me.pnlWarningInstallSQLServer.Name = "pnlWarningInstallSQLServer"
        Me.pnlWarningInstallSQLServer.Size = New System.Drawing.Size(542, 38)
        Me.pnlWarningInstallSQLServer.TabIndex = 64
        Me.pnlWarningInstallSQLServer.Visible = False
        '
        'lblWarningInstallSQLServer
        '
        Me.lblWarningInstallSQLServer.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblWarningInstallSQLServer.Location = New System.Drawing.Point(28, 4)
        Me.lblWarningInstallSQLServer.Name = "lblWarningInstallSQLServer"
        Me.lblWarningInstallSQLServer.Size = New System.Drawing.Size(514, 26)
        Me.lblWarningInstallSQLServer.TabIndex = 1
        Me.lblWarningInstallSQLServer.Text = "Der Zugriff auf den Instalaltionsodner ist nicht möglich."
        '
        'imgWarningInstallPath
        '
        Me.imgWarningInstallPath.Image = My.Resources.Resources.warning
        Me.imgWarningInstallPath.Location = New System.Drawing.Point(0, 0)
        Me.imgWarningInstallPath.Name = "imgWarningInstallPath"
        Me.imgWarningInstallPath.Size = New System.Drawing.Size(20, 20)
        Me.imgWarningInstallPath.TabIndex = 0
        Me.imgWarningInstallPath.TabStop = False
        '
        'lblInstallSQLServer
        '
        Me.lblInstallSQLServer.AutoSize = True
        Me.lblInstallSQLServer.Location = New System.Drawing.Point(11, 63)
        Me.lblInstallSQLServer.Name = "lblInstallSQLServer"
        Me.lblInstallSQLServer.Size = New System.Drawing.Size(127, 13)
        Me.lblInstallSQLServer.TabIndex = 63
        Me.lblInstallSQLServer.Text = "Installationspfad (Ordner):"
        '
        'txtInstallSQLServer
        '
        Me.txtInstallSQLServer.Location = New System.Drawing.Point(15, 79)
        Me.txtInstallSQLServer.Name = "txtInstallSQLServer"
        Me.txtInstallSQLServer.Size = New System.Drawing.Size(542, 20)
        Me.txtInstallSQLServer.TabIndex = 61
        '
        'chkSQLServer2014Exp
        '
        Me.chkSQLServer2014Exp.AutoSize = True
        Me.chkSQLServer2014Exp.Location = New System.Drawing.Point(15, 12)
        Me.chkSQLServer2014Exp.Name = "chkSQLServer2014Exp"
        Me.chkSQLServer2014Exp.Size = New System.Drawing.Size(194, 17)
        Me.chkSQLServer2014Exp.TabIndex = 51
        Me.chkSQLServer2014Exp.Text = "Microsoft SQL Server 2014 Express"
        Me.chkSQLServer2014Exp.UseVisualStyleBackColor = True
        '
        'chkEMSMobile
        '
        Me.chkEMSMobile.AutoSize = True
        Me.chkEMSMobile.Location = New System.Drawing.Point(16, 160)
        Me.chkEMSMobile.Name = "chkEMSMobile"
        Me.chkEMSMobile.Size = New System.Drawing.Size(276, 17)
        Me.chkEMSMobile.TabIndex = 54
        Me.chkEMSMobile.Text = "ems Mobile - ems Webseite für Mobile Anwendungen"
        Me.chkEMSMobile.UseVisualStyleBackColor = True
        '
        'InstallServer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.pnlInstallServerOptions)
        Me.Controls.Add(Me.pnlInfoAdminRights)
        Me.Controls.Add(Me.lblTitle)
        Me.Name = "InstallServer"
        Me.Size = New System.Drawing.Size(600, 400)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlInfoAdminRights.ResumeLayout(False)
        Me.pnlInfoAdminRights.PerformLayout()
        Me.pnlInstallServerOptions.ResumeLayout(False)
        Me.pnlInstallServerOptions.PerformLayout()
        Me.pnlWarningInstallPathWeb.ResumeLayout(False)
        Me.pnlWarningInstallPathWeb.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlWarningInstallSQLServer.ResumeLayout(False)
        CType(Me.imgWarningInstallPath, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents chkEMSDatabase As System.Windows.Forms.CheckBox
    Friend WithEvents chkEMSWeb As System.Windows.Forms.CheckBox
    Friend WithEvents chkEMSConnect As System.Windows.Forms.CheckBox
    Friend WithEvents chkEMSPrint As System.Windows.Forms.CheckBox
    Friend WithEvents chkSpecialFonts As System.Windows.Forms.CheckBox
    Friend WithEvents chkCrystalReports As System.Windows.Forms.CheckBox
    Friend WithEvents cmdInstallPathWebPick As System.Windows.Forms.Button
    Friend WithEvents txtInstallPathWeb As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlInfoAdminRights As System.Windows.Forms.Panel
    Friend WithEvents lblInfoAdminRight As System.Windows.Forms.Label
    Friend WithEvents lblInstallPathWeb As System.Windows.Forms.Label
    Friend WithEvents pnlInstallServerOptions As System.Windows.Forms.Panel
    Friend WithEvents lblInstallSQLServer As Label
    Friend WithEvents txtInstallSQLServer As TextBox
    Friend WithEvents pnlWarningInstallSQLServer As Panel
    Friend WithEvents lblWarningInstallSQLServer As Label
    Friend WithEvents imgWarningInstallPath As PictureBox
    Friend WithEvents pnlWarningInstallPathWeb As Panel
    Friend WithEvents lblWarningInstallPathWeb As Label
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents chkSQLServer2014Exp As System.Windows.Forms.CheckBox
    Friend WithEvents chkEMSMobile As System.Windows.Forms.CheckBox
End Class
