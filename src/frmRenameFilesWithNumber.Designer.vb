<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRenameFilesWithNumber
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
        Me.grdPnlBackground = New GradientLabelPanel()
        Me.txtStep = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtStartingValue = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.grdPnlBackground.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdPnlBackground
        '
        Me.grdPnlBackground.BackColor = System.Drawing.Color.Silver
        Me.grdPnlBackground.SetText("")
        Me.grdPnlBackground.SetTextColor(System.Drawing.Color.Silver)
        Me.grdPnlBackground.SetTextFont(New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))
        Me.grdPnlBackground.SetTextOffsetY(0)
        Me.grdPnlBackground.Controls.Add(Me.txtStep)
        Me.grdPnlBackground.Controls.Add(Me.Label4)
        Me.grdPnlBackground.Controls.Add(Me.txtStartingValue)
        Me.grdPnlBackground.Controls.Add(Me.Label3)
        Me.grdPnlBackground.Controls.Add(Me.btnCancel)
        Me.grdPnlBackground.Controls.Add(Me.btnOk)
        Me.grdPnlBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdPnlBackground.ForeColor = System.Drawing.Color.DarkGray
        Me.grdPnlBackground.SetGradientAngle(90.0!)
        Me.grdPnlBackground.SetLayoutSuspended(False)
        Me.grdPnlBackground.Location = New System.Drawing.Point(0, 0)
        Me.grdPnlBackground.Name = "grdPnlBackground"
        Me.grdPnlBackground.Size = New System.Drawing.Size(279, 85)
        Me.grdPnlBackground.TabIndex = 11
        '
        'txtStep
        '
        Me.txtStep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStep.Location = New System.Drawing.Point(249, 13)
        Me.txtStep.Name = "txtStep"
        Me.txtStep.Size = New System.Drawing.Size(28, 22)
        Me.txtStep.TabIndex = 3
        Me.txtStep.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(214, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Step"
        Me.Label4.Visible = False
        '
        'txtStartingValue
        '
        Me.txtStartingValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStartingValue.Location = New System.Drawing.Point(148, 12)
        Me.txtStartingValue.Name = "txtStartingValue"
        Me.txtStartingValue.Size = New System.Drawing.Size(60, 22)
        Me.txtStartingValue.TabIndex = 2
        Me.txtStartingValue.Text = "1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(65, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Starting value:"
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(144, 49)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(66, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOk.Location = New System.Drawing.Point(66, 49)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(64, 23)
        Me.btnOk.TabIndex = 4
        Me.btnOk.Text = "Rename"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'frmRenameFilesWithNumber
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(279, 85)
        Me.Controls.Add(Me.grdPnlBackground)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "frmRenameFilesWithNumber"
        Me.Text = "Rename files with number"
        Me.grdPnlBackground.ResumeLayout(False)
        Me.grdPnlBackground.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdPnlBackground As GradientLabelPanel
    Friend WithEvents txtStep As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtStartingValue As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
End Class
