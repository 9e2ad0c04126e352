<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLoadingWindow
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
        Me.grdPnlLoading = New GradientLabelPanel
        Me.lblCurrentStatus = New System.Windows.Forms.Label
        Me.grdPnlLoading.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdPnlLoading
        '
        Me.grdPnlLoading.BackColor = System.Drawing.Color.Transparent
        Me.grdPnlLoading.SetText("label1")
        Me.grdPnlLoading.SetTextColor(System.Drawing.Color.RoyalBlue)
        Me.grdPnlLoading.SetTextFont(New System.Drawing.Font(StringDecryptor.DecryptString(493764925), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))
        Me.grdPnlLoading.SetTextOffsetY(-7)
        Me.grdPnlLoading.Controls.Add(Me.lblCurrentStatus)
        Me.grdPnlLoading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdPnlLoading.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.grdPnlLoading.SetGradientAngle(270.0!)
        Me.grdPnlLoading.SetLayoutSuspended(False)
        Me.grdPnlLoading.Location = New System.Drawing.Point(0, 0)
        Me.grdPnlLoading.Name = "grdPnlLoading"
        Me.grdPnlLoading.Size = New System.Drawing.Size(268, 62)
        Me.grdPnlLoading.TabIndex = 0
        '
        'lblCurrentStatus
        '
        Me.lblCurrentStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCurrentStatus.Location = New System.Drawing.Point(12, 36)
        Me.lblCurrentStatus.Name = "lblCurrentStatus"
        Me.lblCurrentStatus.Size = New System.Drawing.Size(253, 16)
        Me.lblCurrentStatus.TabIndex = 0
        Me.lblCurrentStatus.Text = "lblCurrentStatus"
        Me.lblCurrentStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCurrentStatus.Visible = False
        '
        'frmLoadingWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(268, 62)
        Me.ControlBox = False
        Me.Controls.Add(Me.grdPnlLoading)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmLoadingWindow"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.grdPnlLoading.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdPnlLoading As GradientLabelPanel
    Friend WithEvents lblCurrentStatus As System.Windows.Forms.Label
End Class
