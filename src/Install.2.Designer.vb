<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Install
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Install))
        Me.pnlFooter = New System.Windows.Forms.Panel()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdInstall = New System.Windows.Forms.Button()
        Me.imgRU = New System.Windows.Forms.PictureBox()
        Me.imgIT = New System.Windows.Forms.PictureBox()
        Me.imgFR = New System.Windows.Forms.PictureBox()
        Me.imgEN = New System.Windows.Forms.PictureBox()
        Me.imgDE = New System.Windows.Forms.PictureBox()
        Me.cmdBack = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.pnlContent = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.pnlFooter.SuspendLayout()
        CType(Me.imgRU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgFR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlFooter
        '
        Me.pnlFooter.BackColor = System.Drawing.Color.White
        Me.pnlFooter.Controls.Add(Me.cmdExit)
        Me.pnlFooter.Controls.Add(Me.cmdInstall)
        Me.pnlFooter.Controls.Add(Me.imgRU)
        Me.pnlFooter.Controls.Add(Me.imgIT)
        Me.pnlFooter.Controls.Add(Me.imgFR)
        Me.pnlFooter.Controls.Add(Me.imgEN)
        Me.pnlFooter.Controls.Add(Me.imgDE)
        Me.pnlFooter.Controls.Add(Me.cmdBack)
        Me.pnlFooter.Controls.Add(Me.cmdNext)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 461)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(600, 38)
        Me.pnlFooter.TabIndex = 1
        '
        'cmdExit
        '
        Me.cmdExit.Location = New System.Drawing.Point(493, 8)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(99, 23)
        Me.cmdExit.TabIndex = 8
        Me.cmdExit.Text = "Beenden"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'cmdInstall
        '
        Me.cmdInstall.Location = New System.Drawing.Point(493, 8)
        Me.cmdInstall.Name = "cmdInstall"
        Me.cmdInstall.Size = New System.Drawing.Size(99, 23)
        Me.cmdInstall.TabIndex = 7
        Me.cmdInstall.Text = "Installieren"
        Me.cmdInstall.UseVisualStyleBackColor = True
        '
        'imgRU
        '
        Me.imgRU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgRU.Image = My.Resources.Resources.ru
        Me.imgRU.Location = New System.Drawing.Point(136, 9)
        Me.imgRU.Name = "imgRU"
        Me.imgRU.Size = New System.Drawing.Size(25, 20)
        Me.imgRU.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgRU.TabIndex = 6
        Me.imgRU.TabStop = False
        '
        'imgIT
        '
        Me.imgIT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgIT.Image = My.Resources.Resources.it
        Me.imgIT.Location = New System.Drawing.Point(105, 9)
        Me.imgIT.Name = "imgIT"
        Me.imgIT.Size = New System.Drawing.Size(25, 20)
        Me.imgIT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgIT.TabIndex = 5
        Me.imgIT.TabStop = False
        '
        'imgFR
        '
        Me.imgFR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgFR.Image = My.Resources.Resources.fr
        Me.imgFR.Location = New System.Drawing.Point(74, 9)
        Me.imgFR.Name = "imgFR"
        Me.imgFR.Size = New System.Drawing.Size(25, 20)
        Me.imgFR.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgFR.TabIndex = 4
        Me.imgFR.TabStop = False
        '
        'imgEN
        '
        Me.imgEN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgEN.Image = My.Resources.Resources.en
        Me.imgEN.Location = New System.Drawing.Point(43, 9)
        Me.imgEN.Name = "imgEN"
        Me.imgEN.Size = New System.Drawing.Size(25, 20)
        Me.imgEN.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgEN.TabIndex = 3
        Me.imgEN.TabStop = False
        '
        'imgDE
        '
        Me.imgDE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgDE.Image = My.Resources.Resources.de
        Me.imgDE.Location = New System.Drawing.Point(12, 9)
        Me.imgDE.Name = "imgDE"
        Me.imgDE.Size = New System.Drawing.Size(25, 20)
        Me.imgDE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgDE.TabIndex = 2
        Me.imgDE.TabStop = False
        '
        'cmdBack
        '
        Me.cmdBack.Location = New System.Drawing.Point(388, 8)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(99, 23)
        Me.cmdBack.TabIndex = 1
        Me.cmdBack.Text = "Zurück"
        Me.cmdBack.UseVisualStyleBackColor = True
        '
        'cmdNext
        '
        Me.cmdNext.Location = New System.Drawing.Point(493, 8)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(99, 23)
        Me.cmdNext.TabIndex = 0
        Me.cmdNext.Text = "Weiter"
        Me.cmdNext.UseVisualStyleBackColor = True
        '
        'pnlContent
        '
        Me.pnlContent.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlContent.Location = New System.Drawing.Point(0, 60)
        Me.pnlContent.Name = "pnlContent"
        Me.pnlContent.Size = New System.Drawing.Size(600, 400)
        Me.pnlContent.TabIndex = 2
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox1.Image = My.Resources.Resources.ems_logo_horizontal_600_60
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(600, 60)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Install
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 499)
        Me.Controls.Add(Me.pnlContent)
        Me.Controls.Add(Me.pnlFooter)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Install"
        Me.Text = "ems Setup"
        Me.pnlFooter.ResumeLayout(False)
        CType(Me.imgRU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgFR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
