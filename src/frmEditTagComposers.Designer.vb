<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditTagComposers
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
        Me.txtComposers = New System.Windows.Forms.TextBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnOk = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.grdPnlBackground.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdPnlBackground
        '
        Me.grdPnlBackground.BackColor = System.Drawing.Color.Silver
        Me.grdPnlBackground.SetText("")
        Me.grdPnlBackground.SetTextColor(System.Drawing.Color.Silver)
        Me.grdPnlBackground.SetTextFont(New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))
        Me.grdPnlBackground.SetTextOffsetY(0)
        Me.grdPnlBackground.Controls.Add(Me.Label1)
        Me.grdPnlBackground.Controls.Add(Me.txtComposers)
        Me.grdPnlBackground.Controls.Add(Me.btnCancel)
        Me.grdPnlBackground.Controls.Add(Me.Label2)
        Me.grdPnlBackground.Controls.Add(Me.btnOk)
        Me.grdPnlBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdPnlBackground.ForeColor = System.Drawing.Color.DarkGray
        Me.grdPnlBackground.SetGradientAngle(90.0!)
        Me.grdPnlBackground.SetLayoutSuspended(False)
        Me.grdPnlBackground.Location = New System.Drawing.Point(0, 0)
        Me.grdPnlBackground.Name = "grdPnlBackground"
        Me.grdPnlBackground.Size = New System.Drawing.Size(588, 96)
        Me.grdPnlBackground.TabIndex = 10
        '
        'txtComposers
        '
        Me.txtComposers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComposers.Location = New System.Drawing.Point(89, 13)
        Me.txtComposers.Name = "txtComposers"
        Me.txtComposers.Size = New System.Drawing.Size(478, 22)
        Me.txtComposers.TabIndex = 1
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(301, 61)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(66, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(19, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Composers:"
        '
        'btnOk
        '
        Me.btnOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOk.Location = New System.Drawing.Point(223, 61)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(64, 23)
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = "Ok"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(100, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(450, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Across the Composers field, you can use the following command as substitute value" & _
            "s:  %h%, %l%, %a%, %b%, %d%, %t%, %r%."
        '
        'frmEditTagComposers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(588, 96)
        Me.Controls.Add(Me.grdPnlBackground)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "frmEditTagComposers"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Edit Composers"
        Me.grdPnlBackground.ResumeLayout(False)
        Me.grdPnlBackground.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdPnlBackground As GradientLabelPanel
    Friend WithEvents txtComposers As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
