<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgExceptionHandler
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgExceptionHandler))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnRetry = New System.Windows.Forms.Button
        Me.btnIgnoreException = New System.Windows.Forms.Button
        Me.btnReportToSupport = New System.Windows.Forms.Button
        Me.btnExitApp = New System.Windows.Forms.Button
        Me.btnSaveWork = New System.Windows.Forms.Button
        Me.grdPnlBackground = New GradientLabelPanel
        Me.lblErrorHeading = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.txtExceptionDetails = New System.Windows.Forms.TextBox
        Me.grdPnlBackground.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnRetry
        '
        Me.btnRetry.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRetry.BackColor = System.Drawing.Color.Transparent
        Me.btnRetry.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRetry.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRetry.Location = New System.Drawing.Point(14, 326)
        Me.btnRetry.Name = "btnRetry"
        Me.btnRetry.Size = New System.Drawing.Size(88, 25)
        Me.btnRetry.TabIndex = 1
        Me.btnRetry.Tag = "left"
        Me.btnRetry.Text = "&Retry"
        Me.ToolTip1.SetToolTip(Me.btnRetry, "Close this dialog and try the previous operation again.")
        Me.btnRetry.UseVisualStyleBackColor = False
        '
        'btnIgnoreException
        '
        Me.btnIgnoreException.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnIgnoreException.BackColor = System.Drawing.Color.Transparent
        Me.btnIgnoreException.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIgnoreException.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnIgnoreException.Location = New System.Drawing.Point(108, 326)
        Me.btnIgnoreException.Name = "btnIgnoreException"
        Me.btnIgnoreException.Size = New System.Drawing.Size(78, 25)
        Me.btnIgnoreException.TabIndex = 2
        Me.btnIgnoreException.Tag = "left"
        Me.btnIgnoreException.Text = "&Ignore"
        Me.ToolTip1.SetToolTip(Me.btnIgnoreException, "Ignore the error.  A runtime error may occur.")
        Me.btnIgnoreException.UseVisualStyleBackColor = False
        '
        'btnReportToSupport
        '
        Me.btnReportToSupport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnReportToSupport.BackColor = System.Drawing.Color.Transparent
        Me.btnReportToSupport.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReportToSupport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnReportToSupport.Location = New System.Drawing.Point(295, 326)
        Me.btnReportToSupport.Name = "btnReportToSupport"
        Me.btnReportToSupport.Size = New System.Drawing.Size(86, 25)
        Me.btnReportToSupport.TabIndex = 4
        Me.btnReportToSupport.Tag = "left,warning"
        Me.btnReportToSupport.Text = "&Report..."
        Me.ToolTip1.SetToolTip(Me.btnReportToSupport, "Email an error report to the developer.")
        Me.btnReportToSupport.UseVisualStyleBackColor = False
        '
        'btnExitApp
        '
        Me.btnExitApp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExitApp.BackColor = System.Drawing.Color.Transparent
        Me.btnExitApp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExitApp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnExitApp.Location = New System.Drawing.Point(387, 326)
        Me.btnExitApp.Name = "btnExitApp"
        Me.btnExitApp.Size = New System.Drawing.Size(154, 25)
        Me.btnExitApp.TabIndex = 5
        Me.btnExitApp.Tag = "left,warning"
        Me.btnExitApp.Text = "E&xit Mp3TagExpress"
        Me.ToolTip1.SetToolTip(Me.btnExitApp, "Close this application immediately without attempting to save any data.")
        Me.btnExitApp.UseVisualStyleBackColor = False
        '
        'btnSaveWork
        '
        Me.btnSaveWork.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSaveWork.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveWork.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveWork.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSaveWork.Location = New System.Drawing.Point(192, 326)
        Me.btnSaveWork.Name = "btnSaveWork"
        Me.btnSaveWork.Size = New System.Drawing.Size(97, 25)
        Me.btnSaveWork.TabIndex = 3
        Me.btnSaveWork.Tag = "left,warning"
        Me.btnSaveWork.Text = "Save clipbooard"
        Me.ToolTip1.SetToolTip(Me.btnSaveWork, "Copy the information on this dialog to the clipboard before saving.")
        Me.btnSaveWork.UseVisualStyleBackColor = False
        '
        'grdPnlBackground
        '
        Me.grdPnlBackground.BackColor = System.Drawing.Color.LightGray
        Me.grdPnlBackground.SetText(String.Empty)
        Me.grdPnlBackground.SetTextColor(System.Drawing.SystemColors.ControlDarkDark)
        Me.grdPnlBackground.SetTextFont(New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))
        Me.grdPnlBackground.SetTextOffsetY(0)
        Me.grdPnlBackground.Controls.Add(Me.btnSaveWork)
        Me.grdPnlBackground.Controls.Add(Me.btnRetry)
        Me.grdPnlBackground.Controls.Add(Me.lblErrorHeading)
        Me.grdPnlBackground.Controls.Add(Me.PictureBox1)
        Me.grdPnlBackground.Controls.Add(Me.btnIgnoreException)
        Me.grdPnlBackground.Controls.Add(Me.btnReportToSupport)
        Me.grdPnlBackground.Controls.Add(Me.btnExitApp)
        Me.grdPnlBackground.Controls.Add(Me.txtExceptionDetails)
        Me.grdPnlBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdPnlBackground.ForeColor = System.Drawing.Color.Brown
        Me.grdPnlBackground.SetGradientAngle(270.0!)
        Me.grdPnlBackground.SetLayoutSuspended(False)
        Me.grdPnlBackground.Location = New System.Drawing.Point(0, 0)
        Me.grdPnlBackground.Name = "GradientPanel1"
        Me.grdPnlBackground.Size = New System.Drawing.Size(558, 362)
        Me.grdPnlBackground.TabIndex = 5
        '
        'lblErrorHeading
        '
        Me.lblErrorHeading.BackColor = System.Drawing.Color.Transparent
        Me.lblErrorHeading.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblErrorHeading.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblErrorHeading.Location = New System.Drawing.Point(60, 11)
        Me.lblErrorHeading.Name = "lblErrorHeading"
        Me.lblErrorHeading.Size = New System.Drawing.Size(494, 50)
        Me.lblErrorHeading.TabIndex = 64
        Me.lblErrorHeading.Text = resources.GetString("lblErrorHeading.Text")
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Location = New System.Drawing.Point(8, 9)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 63
        Me.PictureBox1.TabStop = False
        '
        'txtExceptionDetails
        '
        Me.txtExceptionDetails.BackColor = System.Drawing.Color.Black
        Me.txtExceptionDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtExceptionDetails.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExceptionDetails.ForeColor = System.Drawing.Color.Lime
        Me.txtExceptionDetails.Location = New System.Drawing.Point(8, 68)
        Me.txtExceptionDetails.Margin = New System.Windows.Forms.Padding(16)
        Me.txtExceptionDetails.Multiline = True
        Me.txtExceptionDetails.Name = "txtExceptionDetails"
        Me.txtExceptionDetails.ReadOnly = True
        Me.txtExceptionDetails.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtExceptionDetails.Size = New System.Drawing.Size(540, 249)
        Me.txtExceptionDetails.TabIndex = 18
        Me.txtExceptionDetails.Text = "Click Report" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'dlgExceptionHandler
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(558, 362)
        Me.Controls.Add(Me.grdPnlBackground)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgExceptionHandler"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "An Exception Occurred"
        Me.grdPnlBackground.ResumeLayout(False)
        Me.grdPnlBackground.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdPnlBackground As GradientLabelPanel
    Friend WithEvents btnIgnoreException As System.Windows.Forms.Button
    Friend WithEvents btnReportToSupport As System.Windows.Forms.Button
    Friend WithEvents btnExitApp As System.Windows.Forms.Button
    Friend WithEvents txtExceptionDetails As System.Windows.Forms.TextBox
    Friend WithEvents lblErrorHeading As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnRetry As System.Windows.Forms.Button
    Friend WithEvents btnSaveWork As System.Windows.Forms.Button
End Class
