<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UpdateWizard
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UpdateWizard))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.pnlCheckForUpdates = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblCheckUpdateText = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.pnlError = New System.Windows.Forms.Panel()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.pnlUpdateUnavailable = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlUpdateAvailable = New System.Windows.Forms.Panel()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.txtReleaseInfo = New System.Windows.Forms.TextBox()
        Me.lblUpdate = New System.Windows.Forms.Label()
        Me.pnlStartDownload = New System.Windows.Forms.Panel()
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar()
        Me.lblDownloadStatus = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCheckForUpdates.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnlError.SuspendLayout()
        Me.pnlUpdateUnavailable.SuspendLayout()
        Me.pnlUpdateAvailable.SuspendLayout()
        Me.pnlStartDownload.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblTitle)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Location = New System.Drawing.Point(-11, -8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(799, 74)
        Me.Panel1.TabIndex = 0
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(73, 27)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(335, 25)
        Me.lblTitle.TabIndex = 1
        Me.lblTitle.Text = "VALVALIN Update System"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(19, 15)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'pnlCheckForUpdates
        '
        Me.pnlCheckForUpdates.Controls.Add(Me.PictureBox2)
        Me.pnlCheckForUpdates.Controls.Add(Me.ProgressBar1)
        Me.pnlCheckForUpdates.Controls.Add(Me.Label4)
        Me.pnlCheckForUpdates.Controls.Add(Me.lblCheckUpdateText)
        Me.pnlCheckForUpdates.Location = New System.Drawing.Point(173, 67)
        Me.pnlCheckForUpdates.Name = "pnlCheckForUpdates"
        Me.pnlCheckForUpdates.Size = New System.Drawing.Size(547, 333)
        Me.pnlCheckForUpdates.TabIndex = 1
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(241, 109)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 3
        Me.PictureBox2.TabStop = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(28, 199)
        Me.ProgressBar1.MarqueeAnimationSpeed = 25
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(491, 23)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.ProgressBar1.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(25, 228)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(172, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Checking for available updates..."
        '
        'lblCheckUpdateText
        '
        Me.lblCheckUpdateText.Location = New System.Drawing.Point(17, 14)
        Me.lblCheckUpdateText.Name = "lblCheckUpdateText"
        Me.lblCheckUpdateText.Size = New System.Drawing.Size(518, 60)
        Me.lblCheckUpdateText.TabIndex = 0
        Me.lblCheckUpdateText.Text = resources.GetString("lblCheckUpdateText.Text")
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblStatus)
        Me.Panel2.Location = New System.Drawing.Point(-3, 65)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(175, 335)
        Me.Panel2.TabIndex = 3
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(10, 16)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(118, 13)
        Me.lblStatus.TabIndex = 0
        Me.lblStatus.Text = "Checking for updates"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.lblVersion)
        Me.Panel3.Controls.Add(Me.btnBack)
        Me.Panel3.Controls.Add(Me.btnNext)
        Me.Panel3.Controls.Add(Me.btnCancel)
        Me.Panel3.Location = New System.Drawing.Point(-11, 394)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(749, 84)
        Me.Panel3.TabIndex = 4
        '
        'btnBack
        '
        Me.btnBack.Location = New System.Drawing.Point(300, 11)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(134, 35)
        Me.btnBack.TabIndex = 2
        Me.btnBack.Text = "&Back"
        Me.btnBack.UseVisualStyleBackColor = True
        Me.btnBack.Visible = False
        '
        'btnNext
        '
        Me.btnNext.Location = New System.Drawing.Point(435, 11)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(134, 35)
        Me.btnNext.TabIndex = 1
        Me.btnNext.Text = "&Next"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(584, 11)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(134, 35)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'pnlError
        '
        Me.pnlError.Controls.Add(Me.TextBox1)
        Me.pnlError.Controls.Add(Me.Label5)
        Me.pnlError.Location = New System.Drawing.Point(744, 72)
        Me.pnlError.Name = "pnlError"
        Me.pnlError.Size = New System.Drawing.Size(547, 333)
        Me.pnlError.TabIndex = 5
        Me.pnlError.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(15, 45)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(520, 269)
        Me.TextBox1.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(17, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(518, 60)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "We encountered an unexpected error. One possible cause is you are not connected t" & _
    "o the internet."
        '
        'BackgroundWorker1
        '
        '
        'pnlUpdateUnavailable
        '
        Me.pnlUpdateUnavailable.Controls.Add(Me.Label1)
        Me.pnlUpdateUnavailable.Location = New System.Drawing.Point(759, 425)
        Me.pnlUpdateUnavailable.Name = "pnlUpdateUnavailable"
        Me.pnlUpdateUnavailable.Size = New System.Drawing.Size(547, 333)
        Me.pnlUpdateUnavailable.TabIndex = 6
        Me.pnlUpdateUnavailable.Visible = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(17, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(518, 60)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "There are no new updates available. Check for new updates later."
        '
        'pnlUpdateAvailable
        '
        Me.pnlUpdateAvailable.Controls.Add(Me.CheckBox1)
        Me.pnlUpdateAvailable.Controls.Add(Me.txtReleaseInfo)
        Me.pnlUpdateAvailable.Controls.Add(Me.lblUpdate)
        Me.pnlUpdateAvailable.Location = New System.Drawing.Point(12, 484)
        Me.pnlUpdateAvailable.Name = "pnlUpdateAvailable"
        Me.pnlUpdateAvailable.Size = New System.Drawing.Size(547, 333)
        Me.pnlUpdateAvailable.TabIndex = 7
        Me.pnlUpdateAvailable.Visible = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(13, 56)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(127, 17)
        Me.CheckBox1.TabIndex = 3
        Me.CheckBox1.Text = "View Release Notes"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'txtReleaseInfo
        '
        Me.txtReleaseInfo.Location = New System.Drawing.Point(13, 85)
        Me.txtReleaseInfo.Multiline = True
        Me.txtReleaseInfo.Name = "txtReleaseInfo"
        Me.txtReleaseInfo.ReadOnly = True
        Me.txtReleaseInfo.Size = New System.Drawing.Size(520, 229)
        Me.txtReleaseInfo.TabIndex = 2
        Me.txtReleaseInfo.Visible = False
        '
        'lblUpdate
        '
        Me.lblUpdate.Location = New System.Drawing.Point(13, 14)
        Me.lblUpdate.Name = "lblUpdate"
        Me.lblUpdate.Size = New System.Drawing.Size(522, 39)
        Me.lblUpdate.TabIndex = 0
        Me.lblUpdate.Text = "A new update is Available. Click next to install the new update."
        '
        'pnlStartDownload
        '
        Me.pnlStartDownload.Controls.Add(Me.ProgressBar2)
        Me.pnlStartDownload.Controls.Add(Me.lblDownloadStatus)
        Me.pnlStartDownload.Controls.Add(Me.Label6)
        Me.pnlStartDownload.Location = New System.Drawing.Point(613, 764)
        Me.pnlStartDownload.Name = "pnlStartDownload"
        Me.pnlStartDownload.Size = New System.Drawing.Size(547, 333)
        Me.pnlStartDownload.TabIndex = 8
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Location = New System.Drawing.Point(28, 156)
        Me.ProgressBar2.MarqueeAnimationSpeed = 25
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(491, 23)
        Me.ProgressBar2.TabIndex = 2
        '
        'lblDownloadStatus
        '
        Me.lblDownloadStatus.AutoSize = True
        Me.lblDownloadStatus.Location = New System.Drawing.Point(25, 185)
        Me.lblDownloadStatus.Name = "lblDownloadStatus"
        Me.lblDownloadStatus.Size = New System.Drawing.Size(90, 13)
        Me.lblDownloadStatus.TabIndex = 1
        Me.lblDownloadStatus.Text = "Downloading..."
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(17, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(518, 60)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "The setup is downloading the files. "
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.ForeColor = System.Drawing.SystemColors.GrayText
        Me.lblVersion.Location = New System.Drawing.Point(18, 30)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(46, 13)
        Me.lblVersion.TabIndex = 3
        Me.lblVersion.Text = "Version:"
        '
        'UpdateWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(722, 465)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.pnlStartDownload)
        Me.Controls.Add(Me.pnlUpdateAvailable)
        Me.Controls.Add(Me.pnlUpdateUnavailable)
        Me.Controls.Add(Me.pnlError)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.pnlCheckForUpdates)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "UpdateWizard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VALVALIN Update System"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCheckForUpdates.ResumeLayout(False)
        Me.pnlCheckForUpdates.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.pnlError.ResumeLayout(False)
        Me.pnlError.PerformLayout()
        Me.pnlUpdateUnavailable.ResumeLayout(False)
        Me.pnlUpdateAvailable.ResumeLayout(False)
        Me.pnlUpdateAvailable.PerformLayout()
        Me.pnlStartDownload.ResumeLayout(False)
        Me.pnlStartDownload.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlCheckForUpdates As System.Windows.Forms.Panel
    Friend WithEvents lblCheckUpdateText As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents pnlError As System.Windows.Forms.Panel
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents pnlUpdateUnavailable As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlUpdateAvailable As System.Windows.Forms.Panel
    Friend WithEvents lblUpdate As System.Windows.Forms.Label
    Friend WithEvents txtReleaseInfo As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents pnlStartDownload As System.Windows.Forms.Panel
    Friend WithEvents ProgressBar2 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblDownloadStatus As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents lblVersion As System.Windows.Forms.Label
End Class
