<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAppUpdateNotify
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
        Me.components = New System.ComponentModel.Container
        Dim GradientSettings2 As GradientSettings = New GradientSettings
        Dim NormalizedPointPair2 As NormalizedPointPair = New NormalizedPointPair
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAppUpdateNotify))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grdPnlBackground = New GradientLabelPanel
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboRemindFrequency = New System.Windows.Forms.ComboBox
        Me.btnSkipUpdate = New System.Windows.Forms.Button
        Me.btnGetUpdate = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.prgBarPlusCurrentProgress = New GradientProgressBar
        Me.txtUpdateDetails = New System.Windows.Forms.TextBox
        Me.lblProductName = New System.Windows.Forms.Label
        Me.lblCurrentVersion = New System.Windows.Forms.Label
        Me.grdPnlBackground.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdPnlBackground
        '
        Me.grdPnlBackground.BackColor = System.Drawing.Color.LightGray
        Me.grdPnlBackground.SetText("")
        Me.grdPnlBackground.SetTextColor(System.Drawing.SystemColors.ControlDarkDark)
        Me.grdPnlBackground.SetTextFont(New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))
        Me.grdPnlBackground.SetTextOffsetY(0)
        Me.grdPnlBackground.Controls.Add(Me.Label1)
        Me.grdPnlBackground.Controls.Add(Me.cboRemindFrequency)
        Me.grdPnlBackground.Controls.Add(Me.btnSkipUpdate)
        Me.grdPnlBackground.Controls.Add(Me.btnGetUpdate)
        Me.grdPnlBackground.Controls.Add(Me.btnCancel)
        Me.grdPnlBackground.Controls.Add(Me.prgBarPlusCurrentProgress)
        Me.grdPnlBackground.Controls.Add(Me.txtUpdateDetails)
        Me.grdPnlBackground.Controls.Add(Me.lblProductName)
        Me.grdPnlBackground.Controls.Add(Me.lblCurrentVersion)
        Me.grdPnlBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdPnlBackground.ForeColor = System.Drawing.Color.DarkGray
        Me.grdPnlBackground.SetGradientAngle(270.0!)
        Me.grdPnlBackground.SetLayoutSuspended(False)
        Me.grdPnlBackground.Location = New System.Drawing.Point(0, 0)
        Me.grdPnlBackground.Name = "grdPnlBackground"
        Me.grdPnlBackground.Size = New System.Drawing.Size(540, 296)
        Me.grdPnlBackground.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(9, 226)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(525, 35)
        Me.Label1.TabIndex = 63
        Me.Label1.Text = "Tip: You can uncheck the 'automatically check for new version' check box on the O" & _
            "ptions menu to change this setting. See Readme for more information."
        '
        'cboRemindFrequency
        '
        Me.cboRemindFrequency.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cboRemindFrequency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRemindFrequency.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRemindFrequency.FormattingEnabled = True
        Me.cboRemindFrequency.Items.AddRange(New Object() {"After 1 day", "After 7 days", "After 30 days"})
        Me.cboRemindFrequency.Location = New System.Drawing.Point(165, 265)
        Me.cboRemindFrequency.Name = "cboRemindFrequency"
        Me.cboRemindFrequency.Size = New System.Drawing.Size(206, 23)
        Me.cboRemindFrequency.TabIndex = 62
        Me.cboRemindFrequency.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.cboRemindFrequency, "Set the period after which MP3Tag Express should remind you about this product upd" & _
                "ate, if you choose to postpone this update.")
        '
        'btnSkipUpdate
        '
        Me.btnSkipUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSkipUpdate.BackColor = System.Drawing.Color.Transparent
        Me.btnSkipUpdate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSkipUpdate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSkipUpdate.Location = New System.Drawing.Point(381, 264)
        Me.btnSkipUpdate.Name = "btnSkipUpdate"
        Me.btnSkipUpdate.Size = New System.Drawing.Size(115, 25)
        Me.btnSkipUpdate.TabIndex = 61
        Me.btnSkipUpdate.Tag = "temp\Upd8"
        Me.btnSkipUpdate.Text = "&Skip Update"
        Me.ToolTip1.SetToolTip(Me.btnSkipUpdate, "Skips this update")
        Me.btnSkipUpdate.UseVisualStyleBackColor = False
        '
        'btnGetUpdate
        '
        Me.btnGetUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnGetUpdate.BackColor = System.Drawing.Color.Transparent
        Me.btnGetUpdate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGetUpdate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnGetUpdate.Location = New System.Drawing.Point(45, 264)
        Me.btnGetUpdate.Name = "btnGetUpdate"
        Me.btnGetUpdate.Size = New System.Drawing.Size(109, 25)
        Me.btnGetUpdate.TabIndex = 60
        Me.btnGetUpdate.Tag = "repair\fam0"
        Me.btnGetUpdate.Text = "&Get Update"
        Me.ToolTip1.SetToolTip(Me.btnGetUpdate, "Gets the latest update for this product.")
        Me.btnGetUpdate.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BackColor = System.Drawing.Color.Transparent
        Me.btnCancel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(9, 264)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 25)
        Me.btnCancel.TabIndex = 59
        Me.btnCancel.Tag = "repair\fam0"
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        Me.btnCancel.Visible = False
        '
        'prgBarPlusCurrentProgress
        '
        Me.prgBarPlusCurrentProgress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.prgBarPlusCurrentProgress.SetBaseColor(System.Drawing.Color.LightGray)
        GradientSettings2.SetGradientColors(New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))})
        GradientSettings2.SetGradientOffsets(New Single() {0.0!, 0.04968944!, 0.9937888!, 0.9968944!, 1.0!})
        Me.prgBarPlusCurrentProgress.SetGradient(GradientSettings2)
        Me.prgBarPlusCurrentProgress.SetStartColor(System.Drawing.Color.White)
        Me.prgBarPlusCurrentProgress.SetEndColor(System.Drawing.Color.RoyalBlue)
        Me.prgBarPlusCurrentProgress.SetFillExtent(GradientProgressBar.FillExtent.Full)
        Me.prgBarPlusCurrentProgress.SetBarPadding(25)
        Me.prgBarPlusCurrentProgress.SetBarMargin(New System.Windows.Forms.Padding(0))
        Me.prgBarPlusCurrentProgress.SetFillKind(GradientProgressBar.FillKind.GradientLinear)
        Me.prgBarPlusCurrentProgress.SetHatchStyle(System.Drawing.Drawing2D.HatchStyle.SmallCheckerBoard)
        Me.prgBarPlusCurrentProgress.SetGradientMode(System.Drawing.Drawing2D.LinearGradientMode.Vertical)
        Me.prgBarPlusCurrentProgress.SetBlend(Nothing)
        Me.prgBarPlusCurrentProgress.SetWrapMode(System.Drawing.Drawing2D.WrapMode.Clamp)
        Me.prgBarPlusCurrentProgress.SetColorBarKind(GradientProgressBar.ColorBarKind.Bar)
        Me.prgBarPlusCurrentProgress.SetShowBorder(True)
        Me.prgBarPlusCurrentProgress.SetBorderColor(System.Drawing.Color.LightSteelBlue)
        Me.prgBarPlusCurrentProgress.SetBorderWidth(1)
        Me.prgBarPlusCurrentProgress.GetBorderPadding().SetAll(3)
        Me.prgBarPlusCurrentProgress.GetBorderPadding().SetBottom(3)
        Me.prgBarPlusCurrentProgress.GetBorderPadding().SetLeft(3)
        Me.prgBarPlusCurrentProgress.GetBorderPadding().SetRight(3)
        Me.prgBarPlusCurrentProgress.GetBorderPadding().SetTop(3)
        Me.prgBarPlusCurrentProgress.SetAxisSelection(GradientProgressBar.AxisSelection.Both)
        Me.prgBarPlusCurrentProgress.SetShadowDepth(1)
        Me.prgBarPlusCurrentProgress.SetCornerRadius(5.0!)
        Me.prgBarPlusCurrentProgress.SetGradientDirection(GradientProgressBar.GradientDirection.Up_Right)
        NormalizedPointPair2.SetStartPoint(CType(resources.GetObject(""), System.Drawing.PointF))
        NormalizedPointPair2.SetEndPoint(CType(resources.GetObject(""), System.Drawing.PointF))
        Me.prgBarPlusCurrentProgress.SetGradientPoints(NormalizedPointPair2)
        Me.prgBarPlusCurrentProgress.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prgBarPlusCurrentProgress.ForeColor = System.Drawing.SystemColors.ControlText
        Me.prgBarPlusCurrentProgress.Location = New System.Drawing.Point(97, 266)
        Me.prgBarPlusCurrentProgress.Name = "prgBarPlusCurrentProgress"
        Me.prgBarPlusCurrentProgress.SetLayoutOrientation(GradientProgressBar.LayoutOrientation.Horizontal)
        Me.prgBarPlusCurrentProgress.SetShapeKind(GradientProgressBar.ShapeKind.Rectangle)
        Me.prgBarPlusCurrentProgress.SetPatternFont(New System.Drawing.Font("Arial", 30.0!))
        Me.prgBarPlusCurrentProgress.SetEdgeKind(GradientProgressBar.EdgeKind.None)
        Me.prgBarPlusCurrentProgress.SetEdgeVisible(False)
        Me.prgBarPlusCurrentProgress.Size = New System.Drawing.Size(428, 20)
        Me.prgBarPlusCurrentProgress.TabIndex = 58
        Me.prgBarPlusCurrentProgress.SetTextAlignment(System.Drawing.StringAlignment.Center)
        Me.prgBarPlusCurrentProgress.SetLineAlignment(System.Drawing.StringAlignment.Center)
        Me.prgBarPlusCurrentProgress.SetTitle("Percent Complete")
        Me.prgBarPlusCurrentProgress.SetTextPlacement(GradientProgressBar.TextPlacement.OverBar)
        Me.prgBarPlusCurrentProgress.SetTitleEdgeKind(GradientProgressBar.EdgeKind.None)
        Me.prgBarPlusCurrentProgress.SetMarkerKind(GradientProgressBar.MarkerKind.FormatStrPercent)
        Me.prgBarPlusCurrentProgress.SetValue(50)
        Me.prgBarPlusCurrentProgress.Visible = False
        '
        'txtUpdateDetails
        '
        Me.txtUpdateDetails.BackColor = System.Drawing.Color.Silver
        Me.txtUpdateDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUpdateDetails.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUpdateDetails.Location = New System.Drawing.Point(11, 68)
        Me.txtUpdateDetails.Margin = New System.Windows.Forms.Padding(16)
        Me.txtUpdateDetails.Multiline = True
        Me.txtUpdateDetails.Name = "txtUpdateDetails"
        Me.txtUpdateDetails.ReadOnly = True
        Me.txtUpdateDetails.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtUpdateDetails.Size = New System.Drawing.Size(514, 153)
        Me.txtUpdateDetails.TabIndex = 18
        Me.txtUpdateDetails.Text = "Please wait while we check your internet connection for an update."
        '
        'lblProductName
        '
        Me.lblProductName.BackColor = System.Drawing.Color.Transparent
        Me.lblProductName.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductName.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblProductName.Location = New System.Drawing.Point(5, 11)
        Me.lblProductName.Name = "lblProductName"
        Me.lblProductName.Size = New System.Drawing.Size(531, 28)
        Me.lblProductName.TabIndex = 3
        Me.lblProductName.Text = "Update Alert"
        Me.lblProductName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCurrentVersion
        '
        Me.lblCurrentVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrentVersion.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCurrentVersion.Location = New System.Drawing.Point(6, 43)
        Me.lblCurrentVersion.Name = "lblCurrentVersion"
        Me.lblCurrentVersion.Size = New System.Drawing.Size(528, 20)
        Me.lblCurrentVersion.TabIndex = 9
        Me.lblCurrentVersion.Text = "Current version: "
        Me.lblCurrentVersion.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmAppUpdateNotify
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(540, 296)
        Me.Controls.Add(Me.grdPnlBackground)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmAppUpdateNotify"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mp3TagExpress Update"
        Me.TopMost = True
        Me.grdPnlBackground.ResumeLayout(False)
        Me.grdPnlBackground.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdPnlBackground As GradientLabelPanel
    Friend WithEvents lblProductName As System.Windows.Forms.Label
    Friend WithEvents lblCurrentVersion As System.Windows.Forms.Label
    Friend WithEvents txtUpdateDetails As System.Windows.Forms.TextBox
    Friend WithEvents cboRemindFrequency As System.Windows.Forms.ComboBox
    Friend WithEvents btnSkipUpdate As System.Windows.Forms.Button
    Friend WithEvents btnGetUpdate As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents prgBarPlusCurrentProgress As GradientProgressBar
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
