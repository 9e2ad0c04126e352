<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        Me.grdPnlBackground = New GradientLabelPanel
        Me.Label1 = New System.Windows.Forms.Label
        Me.PicBoxLastFM = New System.Windows.Forms.PictureBox
        Me.lblProductName = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblBuildDate = New System.Windows.Forms.Label
        Me.lblLicensedTo = New System.Windows.Forms.Label
        Me.btnHelpAboutEULA = New System.Windows.Forms.Button
        Me.lblCopyRight = New System.Windows.Forms.Label
        Me.lblEvaluationDaysRemaining = New System.Windows.Forms.Label
        Me.LinkLabelVisitHomePage = New System.Windows.Forms.LinkLabel
        Me.lblProductVersion = New System.Windows.Forms.Label
        Me.btnHelpAboutClose = New System.Windows.Forms.Button
        Me.grdPnlBackground.SuspendLayout()
        CType(Me.PicBoxLastFM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdPnlBackground
        '
        Me.grdPnlBackground.SetText("")
        Me.grdPnlBackground.SetTextColor(System.Drawing.SystemColors.ControlDarkDark)
        Me.grdPnlBackground.SetTextFont(New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))
        Me.grdPnlBackground.SetTextOffsetY(0)
        Me.grdPnlBackground.Controls.Add(Me.Label1)
        Me.grdPnlBackground.Controls.Add(Me.PicBoxLastFM)
        Me.grdPnlBackground.Controls.Add(Me.lblProductName)
        Me.grdPnlBackground.Controls.Add(Me.PictureBox1)
        Me.grdPnlBackground.Controls.Add(Me.lblBuildDate)
        Me.grdPnlBackground.Controls.Add(Me.lblLicensedTo)
        Me.grdPnlBackground.Controls.Add(Me.btnHelpAboutEULA)
        Me.grdPnlBackground.Controls.Add(Me.lblCopyRight)
        Me.grdPnlBackground.Controls.Add(Me.lblEvaluationDaysRemaining)
        Me.grdPnlBackground.Controls.Add(Me.LinkLabelVisitHomePage)
        Me.grdPnlBackground.Controls.Add(Me.lblProductVersion)
        Me.grdPnlBackground.Controls.Add(Me.btnHelpAboutClose)
        Me.grdPnlBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdPnlBackground.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.grdPnlBackground.SetGradientAngle(270.0!)
        Me.grdPnlBackground.SetLayoutSuspended(False)
        Me.grdPnlBackground.Location = New System.Drawing.Point(0, 0)
        Me.grdPnlBackground.Name = "grdPnlBackground"
        Me.grdPnlBackground.Size = New System.Drawing.Size(394, 340)
        Me.grdPnlBackground.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(191, 216)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(161, 16)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "www.altetra.net"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PicBoxLastFM
        '
        Me.PicBoxLastFM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicBoxLastFM.Image = CType(UiResources.GetBitmap16(), System.Drawing.Image)
        Me.PicBoxLastFM.Location = New System.Drawing.Point(198, 168)
        Me.PicBoxLastFM.Name = "PicBoxLastFM"
        Me.PicBoxLastFM.Size = New System.Drawing.Size(145, 45)
        Me.PicBoxLastFM.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBoxLastFM.TabIndex = 17
        Me.PicBoxLastFM.TabStop = False
        '
        'lblProductName
        '
        Me.lblProductName.BackColor = System.Drawing.Color.Transparent
        Me.lblProductName.Font = New System.Drawing.Font("Maiandra GD", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductName.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblProductName.Location = New System.Drawing.Point(6, 9)
        Me.lblProductName.Name = "lblProductName"
        Me.lblProductName.Size = New System.Drawing.Size(382, 37)
        Me.lblProductName.TabIndex = 3
        Me.lblProductName.Text = "TAG MASTER 2.0"
        Me.lblProductName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(10, 71)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(144, 179)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'lblBuildDate
        '
        Me.lblBuildDate.BackColor = System.Drawing.Color.Transparent
        Me.lblBuildDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuildDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBuildDate.Location = New System.Drawing.Point(161, 104)
        Me.lblBuildDate.Name = "lblBuildDate"
        Me.lblBuildDate.Size = New System.Drawing.Size(224, 16)
        Me.lblBuildDate.TabIndex = 16
        Me.lblBuildDate.Text = "Please read the EULA GalteDor"
        Me.lblBuildDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLicensedTo
        '
        Me.lblLicensedTo.BackColor = System.Drawing.Color.Transparent
        Me.lblLicensedTo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicensedTo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLicensedTo.Location = New System.Drawing.Point(10, 261)
        Me.lblLicensedTo.Name = "lblLicensedTo"
        Me.lblLicensedTo.Size = New System.Drawing.Size(374, 16)
        Me.lblLicensedTo.TabIndex = 1
        Me.lblLicensedTo.Text = "Copyright 2007-2010 (c) GalteDor Software"
        Me.lblLicensedTo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnHelpAboutEULA
        '
        Me.btnHelpAboutEULA.BackColor = System.Drawing.Color.Transparent
        Me.btnHelpAboutEULA.Font = New System.Drawing.Font("Manjari", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelpAboutEULA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnHelpAboutEULA.Location = New System.Drawing.Point(202, 306)
        Me.btnHelpAboutEULA.Name = "btnHelpAboutEULA"
        Me.btnHelpAboutEULA.Size = New System.Drawing.Size(73, 25)
        Me.btnHelpAboutEULA.TabIndex = 7
        Me.btnHelpAboutEULA.Tag = "Days remaining till registration expires"
        Me.btnHelpAboutEULA.Text = "Register"
        Me.btnHelpAboutEULA.UseVisualStyleBackColor = False
        '
        'lblCopyRight
        '
        Me.lblCopyRight.BackColor = System.Drawing.Color.Transparent
        Me.lblCopyRight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCopyRight.Location = New System.Drawing.Point(7, 46)
        Me.lblCopyRight.Name = "lblCopyRight"
        Me.lblCopyRight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCopyRight.Size = New System.Drawing.Size(378, 16)
        Me.lblCopyRight.TabIndex = 5
        Me.lblCopyRight.Text = "This software was created in Visual Basic 9.0 .NET (2008)"
        Me.lblCopyRight.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEvaluationDaysRemaining
        '
        Me.lblEvaluationDaysRemaining.BackColor = System.Drawing.Color.Transparent
        Me.lblEvaluationDaysRemaining.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEvaluationDaysRemaining.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEvaluationDaysRemaining.Location = New System.Drawing.Point(18, 282)
        Me.lblEvaluationDaysRemaining.Name = "lblEvaluationDaysRemaining"
        Me.lblEvaluationDaysRemaining.Size = New System.Drawing.Size(358, 16)
        Me.lblEvaluationDaysRemaining.TabIndex = 7
        Me.lblEvaluationDaysRemaining.Text = "Because I am driven to provide efficient solution worldwide!"
        Me.lblEvaluationDaysRemaining.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LinkLabelVisitHomePage
        '
        Me.LinkLabelVisitHomePage.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabelVisitHomePage.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabelVisitHomePage.Location = New System.Drawing.Point(165, 133)
        Me.LinkLabelVisitHomePage.Name = "LinkLabelVisitHomePage"
        Me.LinkLabelVisitHomePage.Size = New System.Drawing.Size(213, 16)
        Me.LinkLabelVisitHomePage.TabIndex = 4
        Me.LinkLabelVisitHomePage.TabStop = True
        Me.LinkLabelVisitHomePage.Tag = ""
        Me.LinkLabelVisitHomePage.Text = "Visit us at last.fm"
        Me.LinkLabelVisitHomePage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblProductVersion
        '
        Me.lblProductVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblProductVersion.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProductVersion.Location = New System.Drawing.Point(161, 83)
        Me.lblProductVersion.Name = "lblProductVersion"
        Me.lblProductVersion.Size = New System.Drawing.Size(224, 16)
        Me.lblProductVersion.TabIndex = 9
        Me.lblProductVersion.Text = ""
        Me.lblProductVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnHelpAboutClose
        '
        Me.btnHelpAboutClose.BackColor = System.Drawing.Color.Transparent
        Me.btnHelpAboutClose.Font = New System.Drawing.Font("Manjari", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelpAboutClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnHelpAboutClose.Location = New System.Drawing.Point(120, 306)
        Me.btnHelpAboutClose.Name = "btnHelpAboutClose"
        Me.btnHelpAboutClose.Size = New System.Drawing.Size(72, 25)
        Me.btnHelpAboutClose.TabIndex = 5
        Me.btnHelpAboutClose.Tag = "Close this software"
        Me.btnHelpAboutClose.Text = "Close"
        Me.btnHelpAboutClose.UseVisualStyleBackColor = False
        '
        'frmAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(394, 340)
        Me.Controls.Add(Me.grdPnlBackground)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About"
        Me.grdPnlBackground.ResumeLayout(False)
        CType(Me.PicBoxLastFM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdPnlBackground As GradientLabelPanel
    Friend WithEvents lblProductName As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblBuildDate As System.Windows.Forms.Label
    Friend WithEvents lblLicensedTo As System.Windows.Forms.Label
    Friend WithEvents btnHelpAboutEULA As System.Windows.Forms.Button
    Friend WithEvents lblCopyRight As System.Windows.Forms.Label
    Friend WithEvents lblEvaluationDaysRemaining As System.Windows.Forms.Label
    Friend WithEvents LinkLabelVisitHomePage As System.Windows.Forms.LinkLabel
    Friend WithEvents lblProductVersion As System.Windows.Forms.Label
    Friend WithEvents btnHelpAboutClose As System.Windows.Forms.Button
    Friend WithEvents PicBoxLastFM As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
