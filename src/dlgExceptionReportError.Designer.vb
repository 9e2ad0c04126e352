<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgExceptionReportError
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
        Me.grdPnlBackground = New GradientLabelPanel
        Me.txtErrorReportContactEmailAddress = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnSubmitReport = New System.Windows.Forms.Button
        Me.lblErrorHeading = New System.Windows.Forms.Label
        Me.txtErrorReportComments = New System.Windows.Forms.TextBox
        Me.grdPnlBackground.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdPnlBackground
        '
        Me.grdPnlBackground.BackColor = System.Drawing.Color.LightGray
        Me.grdPnlBackground.SetText(String.Empty)
        Me.grdPnlBackground.SetTextColor(System.Drawing.SystemColors.ControlDarkDark)
        Me.grdPnlBackground.SetTextFont(New System.Drawing.Font(StringDecryptor.DecryptString(493764925), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))
        Me.grdPnlBackground.SetTextOffsetY(0)
        Me.grdPnlBackground.Controls.Add(Me.txtErrorReportContactEmailAddress)
        Me.grdPnlBackground.Controls.Add(Me.Label1)
        Me.grdPnlBackground.Controls.Add(Me.btnCancel)
        Me.grdPnlBackground.Controls.Add(Me.btnSubmitReport)
        Me.grdPnlBackground.Controls.Add(Me.lblErrorHeading)
        Me.grdPnlBackground.Controls.Add(Me.txtErrorReportComments)
        Me.grdPnlBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdPnlBackground.ForeColor = System.Drawing.Color.DarkGray
        Me.grdPnlBackground.SetGradientAngle(270.0!)
        Me.grdPnlBackground.SetLayoutSuspended(False)
        Me.grdPnlBackground.Location = New System.Drawing.Point(0, 0)
        Me.grdPnlBackground.Name = "grdPnlBackground"
        Me.grdPnlBackground.Size = New System.Drawing.Size(564, 246)
        Me.grdPnlBackground.TabIndex = 0
        '
        'txtErrorReportContactEmailAddress
        '
        Me.txtErrorReportContactEmailAddress.Location = New System.Drawing.Point(14, 172)
        Me.txtErrorReportContactEmailAddress.Name = "txtErrorReportContactEmailAddress"
        Me.txtErrorReportContactEmailAddress.Size = New System.Drawing.Size(386, 20)
        Me.txtErrorReportContactEmailAddress.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(13, 148)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(517, 21)
        Me.Label1.TabIndex = 65
        Me.Label1.Text = "Your Email Address"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BackColor = System.Drawing.Color.Transparent
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(113, 207)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(97, 25)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Tag = StringDecryptor.DecryptString(493764839)
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnSubmitReport
        '
        Me.btnSubmitReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSubmitReport.BackColor = System.Drawing.Color.Transparent
        Me.btnSubmitReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSubmitReport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSubmitReport.Location = New System.Drawing.Point(12, 207)
        Me.btnSubmitReport.Name = "btnSubmitReport"
        Me.btnSubmitReport.Size = New System.Drawing.Size(88, 25)
        Me.btnSubmitReport.TabIndex = 3
        Me.btnSubmitReport.Tag = StringDecryptor.DecryptString(493765420)
        Me.btnSubmitReport.Text = "&Submit Report"
        Me.btnSubmitReport.UseVisualStyleBackColor = False
        '
        'lblErrorHeading
        '
        Me.lblErrorHeading.BackColor = System.Drawing.Color.Transparent
        Me.lblErrorHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblErrorHeading.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblErrorHeading.Location = New System.Drawing.Point(13, 8)
        Me.lblErrorHeading.Name = "lblErrorHeading"
        Me.lblErrorHeading.Size = New System.Drawing.Size(544, 21)
        Me.lblErrorHeading.TabIndex = 64
        Me.lblErrorHeading.Text = "An unexpected problem occured. Please tell us what happended."
        '
        'txtErrorReportComments
        '
        Me.txtErrorReportComments.BackColor = System.Drawing.SystemColors.Window
        Me.txtErrorReportComments.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtErrorReportComments.Font = New System.Drawing.Font(StringDecryptor.DecryptString(493764925), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtErrorReportComments.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtErrorReportComments.Location = New System.Drawing.Point(14, 32)
        Me.txtErrorReportComments.Margin = New System.Windows.Forms.Padding(16)
        Me.txtErrorReportComments.Multiline = True
        Me.txtErrorReportComments.Name = "txtErrorReportComments"
        Me.txtErrorReportComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtErrorReportComments.Size = New System.Drawing.Size(534, 107)
        Me.txtErrorReportComments.TabIndex = 1
        '
        'dlgExceptionReportError
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(564, 246)
        Me.Controls.Add(Me.grdPnlBackground)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "dlgExceptionReportError"
        Me.Text = "Mp3 Tag Express Error"
        Me.grdPnlBackground.ResumeLayout(False)
        Me.grdPnlBackground.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdPnlBackground As GradientLabelPanel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSubmitReport As System.Windows.Forms.Button
    Friend WithEvents lblErrorHeading As System.Windows.Forms.Label
    Friend WithEvents txtErrorReportComments As System.Windows.Forms.TextBox
    Friend WithEvents txtErrorReportContactEmailAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
