<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public NotInheritable Class InsertTextDialog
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
        Me.grdPnlBackground = New GradientLabelPanel
        Me.chkUseSeparator = New System.Windows.Forms.CheckBox
        Me.btnInsertValuePaste = New System.Windows.Forms.Button
        Me.txtValueToInsert = New System.Windows.Forms.TextBox
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnOk = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grdPnlBackground.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdPnlBackground
        '
        Me.grdPnlBackground.BackColor = System.Drawing.Color.Silver
        Me.grdPnlBackground.SetText(String.Empty)
        Me.grdPnlBackground.SetTextColor(System.Drawing.Color.Silver)
        Me.grdPnlBackground.SetTextFont(New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))
        Me.grdPnlBackground.SetTextOffsetY(0)
        Me.grdPnlBackground.Controls.Add(Me.chkUseSeparator)
        Me.grdPnlBackground.Controls.Add(Me.btnInsertValuePaste)
        Me.grdPnlBackground.Controls.Add(Me.txtValueToInsert)
        Me.grdPnlBackground.Controls.Add(Me.RadioButton2)
        Me.grdPnlBackground.Controls.Add(Me.RadioButton1)
        Me.grdPnlBackground.Controls.Add(Me.btnCancel)
        Me.grdPnlBackground.Controls.Add(Me.Label1)
        Me.grdPnlBackground.Controls.Add(Me.btnOk)
        Me.grdPnlBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdPnlBackground.ForeColor = System.Drawing.Color.DarkGray
        Me.grdPnlBackground.SetGradientAngle(90.0!)
        Me.grdPnlBackground.SetLayoutSuspended(False)
        Me.grdPnlBackground.Location = New System.Drawing.Point(0, 0)
        Me.grdPnlBackground.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grdPnlBackground.Name = "grdPnlBackground"
        Me.grdPnlBackground.Size = New System.Drawing.Size(472, 88)
        Me.grdPnlBackground.TabIndex = 12
        '
        'chkUseSeparator
        '
        Me.chkUseSeparator.AutoSize = True
        Me.chkUseSeparator.BackColor = System.Drawing.Color.Transparent
        Me.chkUseSeparator.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUseSeparator.Location = New System.Drawing.Point(210, 53)
        Me.chkUseSeparator.Name = "chkUseSeparator"
        Me.chkUseSeparator.Size = New System.Drawing.Size(94, 17)
        Me.chkUseSeparator.TabIndex = 6
        Me.chkUseSeparator.Text = "Use separator"
        Me.chkUseSeparator.UseVisualStyleBackColor = False
        '
        'btnInsertValuePaste
        '
        Me.btnInsertValuePaste.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInsertValuePaste.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnInsertValuePaste.Location = New System.Drawing.Point(396, 14)
        Me.btnInsertValuePaste.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnInsertValuePaste.Name = "btnInsertValuePaste"
        Me.btnInsertValuePaste.Size = New System.Drawing.Size(61, 23)
        Me.btnInsertValuePaste.TabIndex = 5
        Me.btnInsertValuePaste.Text = "Paste"
        Me.btnInsertValuePaste.UseVisualStyleBackColor = True
        '
        'txtValueToInsert
        '
        Me.txtValueToInsert.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValueToInsert.Location = New System.Drawing.Point(84, 14)
        Me.txtValueToInsert.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtValueToInsert.Name = "txtValueToInsert"
        Me.txtValueToInsert.Size = New System.Drawing.Size(306, 22)
        Me.txtValueToInsert.TabIndex = 1
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioButton2.Location = New System.Drawing.Point(115, 52)
        Me.RadioButton2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(89, 17)
        Me.RadioButton2.TabIndex = 3
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "End of string"
        Me.ToolTip1.SetToolTip(Me.RadioButton2, "Insert at the end of any current string")
        Me.RadioButton2.UseVisualStyleBackColor = False
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioButton1.Location = New System.Drawing.Point(11, 52)
        Me.RadioButton1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(98, 17)
        Me.RadioButton1.TabIndex = 2
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Start of string"
        Me.ToolTip1.SetToolTip(Me.RadioButton1, "Insert at the start of any current string")
        Me.RadioButton1.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(392, 50)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(67, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(19, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Insert Text:"
        '
        'btnOk
        '
        Me.btnOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOk.Location = New System.Drawing.Point(313, 50)
        Me.btnOk.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(64, 23)
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = "Insert"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'InsertTextDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(472, 88)
        Me.Controls.Add(Me.grdPnlBackground)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "InsertTextDialog"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Insert text from clipboard between brackets"
        Me.grdPnlBackground.ResumeLayout(False)
        Me.grdPnlBackground.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdPnlBackground As GradientLabelPanel
    Friend WithEvents btnInsertValuePaste As System.Windows.Forms.Button
    Friend WithEvents txtValueToInsert As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chkUseSeparator As System.Windows.Forms.CheckBox
End Class
