<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgFileOverwriteConfirm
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
        Me.txtTargetFileName = New System.Windows.Forms.TextBox
        Me.btnYesToAll = New System.Windows.Forms.Button
        Me.btnNoToAll = New System.Windows.Forms.Button
        Me.btnYes = New System.Windows.Forms.Button
        Me.btnNo = New System.Windows.Forms.Button
        Me.lblFileToCopy = New System.Windows.Forms.Label
        Me.lblFileToReplace = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblFileToReplaceDetails = New System.Windows.Forms.Label
        Me.lblFileToCopyDetails = New System.Windows.Forms.Label
        Me.btnMakeCopies = New System.Windows.Forms.Button
        Me.grdPnlBackground = New GradientLabelPanel
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.grdPnlBackground.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtTargetFileName
        '
        Me.txtTargetFileName.BackColor = System.Drawing.Color.Silver
        Me.txtTargetFileName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTargetFileName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTargetFileName.Location = New System.Drawing.Point(4, 4)
        Me.txtTargetFileName.Multiline = True
        Me.txtTargetFileName.Name = "txtTargetFileName"
        Me.txtTargetFileName.ReadOnly = True
        Me.txtTargetFileName.Size = New System.Drawing.Size(457, 18)
        Me.txtTargetFileName.TabIndex = 4
        Me.txtTargetFileName.Text = "{A file already exists in the target directoryTest}"
        '
        'btnYesToAll
        '
        Me.btnYesToAll.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnYesToAll.BackColor = System.Drawing.Color.Silver
        Me.btnYesToAll.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnYesToAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnYesToAll.Location = New System.Drawing.Point(178, 102)
        Me.btnYesToAll.Name = "btnYesToAll"
        Me.btnYesToAll.Size = New System.Drawing.Size(78, 25)
        Me.btnYesToAll.TabIndex = 1
        Me.btnYesToAll.Text = "&Yes To All"
        Me.ToolTip1.SetToolTip(Me.btnYesToAll, "Overwrite existing files without further prompting")
        Me.btnYesToAll.UseVisualStyleBackColor = True
        '
        'btnNoToAll
        '
        Me.btnNoToAll.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnNoToAll.BackColor = System.Drawing.Color.Silver
        Me.btnNoToAll.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnNoToAll.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNoToAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnNoToAll.Location = New System.Drawing.Point(263, 102)
        Me.btnNoToAll.Name = "btnNoToAll"
        Me.btnNoToAll.Size = New System.Drawing.Size(78, 25)
        Me.btnNoToAll.TabIndex = 2
        Me.btnNoToAll.Text = "No To &All"
        Me.ToolTip1.SetToolTip(Me.btnNoToAll, "Do not overwrite existing files; do not prmpt")
        Me.btnNoToAll.UseVisualStyleBackColor = True
        '
        'btnYes
        '
        Me.btnYes.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnYes.BackColor = System.Drawing.Color.Silver
        Me.btnYes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnYes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnYes.Location = New System.Drawing.Point(8, 102)
        Me.btnYes.Name = "btnYes"
        Me.btnYes.Size = New System.Drawing.Size(78, 25)
        Me.btnYes.TabIndex = 1
        Me.btnYes.Text = "&Yes"
        Me.ToolTip1.SetToolTip(Me.btnYes, "Overwrite this file")
        Me.btnYes.UseVisualStyleBackColor = True
        '
        'btnNo
        '
        Me.btnNo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnNo.BackColor = System.Drawing.Color.Silver
        Me.btnNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnNo.Location = New System.Drawing.Point(93, 102)
        Me.btnNo.Name = "btnNo"
        Me.btnNo.Size = New System.Drawing.Size(78, 25)
        Me.btnNo.TabIndex = 2
        Me.btnNo.Text = "&No"
        Me.ToolTip1.SetToolTip(Me.btnNo, "Do not overwrite this file")
        Me.btnNo.UseVisualStyleBackColor = True
        '
        'lblFileToCopy
        '
        Me.lblFileToCopy.BackColor = System.Drawing.Color.Transparent
        Me.lblFileToCopy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFileToCopy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFileToCopy.Location = New System.Drawing.Point(7, 21)
        Me.lblFileToCopy.Name = "lblFileToCopy"
        Me.lblFileToCopy.Size = New System.Drawing.Size(109, 18)
        Me.lblFileToCopy.TabIndex = 10
        Me.lblFileToCopy.Text = "Date/Time/Size"
        '
        'lblFileToReplace
        '
        Me.lblFileToReplace.BackColor = System.Drawing.Color.Transparent
        Me.lblFileToReplace.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFileToReplace.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFileToReplace.Location = New System.Drawing.Point(7, 43)
        Me.lblFileToReplace.Name = "lblFileToReplace"
        Me.lblFileToReplace.Size = New System.Drawing.Size(109, 18)
        Me.lblFileToReplace.TabIndex = 11
        Me.lblFileToReplace.Text = "Date/Time/Size"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblFileToReplaceDetails)
        Me.GroupBox1.Controls.Add(Me.lblFileToCopyDetails)
        Me.GroupBox1.Controls.Add(Me.lblFileToCopy)
        Me.GroupBox1.Controls.Add(Me.lblFileToReplace)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(5, 23)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(455, 70)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Name"
        '
        'lblFileToReplaceDetails
        '
        Me.lblFileToReplaceDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblFileToReplaceDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFileToReplaceDetails.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFileToReplaceDetails.Location = New System.Drawing.Point(122, 43)
        Me.lblFileToReplaceDetails.Name = "lblFileToReplaceDetails"
        Me.lblFileToReplaceDetails.Size = New System.Drawing.Size(326, 18)
        Me.lblFileToReplaceDetails.TabIndex = 13
        Me.lblFileToReplaceDetails.Text = "{File To Replace Details}"
        '
        'lblFileToCopyDetails
        '
        Me.lblFileToCopyDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblFileToCopyDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFileToCopyDetails.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFileToCopyDetails.Location = New System.Drawing.Point(122, 19)
        Me.lblFileToCopyDetails.Name = "lblFileToCopyDetails"
        Me.lblFileToCopyDetails.Size = New System.Drawing.Size(326, 18)
        Me.lblFileToCopyDetails.TabIndex = 12
        Me.lblFileToCopyDetails.Text = "{File To Replace Details}"
        '
        'btnMakeCopies
        '
        Me.btnMakeCopies.BackColor = System.Drawing.Color.Silver
        Me.btnMakeCopies.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnMakeCopies.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMakeCopies.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnMakeCopies.Location = New System.Drawing.Point(348, 102)
        Me.btnMakeCopies.Name = "btnMakeCopies"
        Me.btnMakeCopies.Size = New System.Drawing.Size(90, 25)
        Me.btnMakeCopies.TabIndex = 3
        Me.btnMakeCopies.Text = "&Make A Copy"
        Me.ToolTip1.SetToolTip(Me.btnMakeCopies, "Create a duplicate file")
        Me.btnMakeCopies.UseVisualStyleBackColor = True
        '
        'grdPnlBackground
        '
        Me.grdPnlBackground.BackColor = System.Drawing.Color.Silver
        Me.grdPnlBackground.SetText(String.Empty)
        Me.grdPnlBackground.SetTextColor(System.Drawing.Color.Silver)
        Me.grdPnlBackground.SetTextFont(New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))
        Me.grdPnlBackground.SetTextOffsetY(0)
        Me.grdPnlBackground.Controls.Add(Me.btnYesToAll)
        Me.grdPnlBackground.Controls.Add(Me.btnMakeCopies)
        Me.grdPnlBackground.Controls.Add(Me.btnNoToAll)
        Me.grdPnlBackground.Controls.Add(Me.btnNo)
        Me.grdPnlBackground.Controls.Add(Me.btnYes)
        Me.grdPnlBackground.Controls.Add(Me.txtTargetFileName)
        Me.grdPnlBackground.Controls.Add(Me.GroupBox1)
        Me.grdPnlBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdPnlBackground.ForeColor = System.Drawing.Color.DarkGray
        Me.grdPnlBackground.SetGradientAngle(90.0!)
        Me.grdPnlBackground.SetLayoutSuspended(False)
        Me.grdPnlBackground.Location = New System.Drawing.Point(0, 0)
        Me.grdPnlBackground.Name = "grdPnlBackground"
        Me.grdPnlBackground.Size = New System.Drawing.Size(464, 136)
        Me.grdPnlBackground.TabIndex = 13
        '
        'dlgFileOverwriteConfirm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(464, 136)
        Me.ControlBox = False
        Me.Controls.Add(Me.grdPnlBackground)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "dlgFileOverwriteConfirm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = String.Empty
        Me.Text = "Replace existing file"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.grdPnlBackground.ResumeLayout(False)
        Me.grdPnlBackground.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents txtTargetFileName As System.Windows.Forms.TextBox
    Friend WithEvents btnYesToAll As System.Windows.Forms.Button
    Friend WithEvents btnNoToAll As System.Windows.Forms.Button
    Friend WithEvents btnYes As System.Windows.Forms.Button
    Friend WithEvents btnNo As System.Windows.Forms.Button
    Friend WithEvents lblFileToCopy As System.Windows.Forms.Label
    Friend WithEvents lblFileToReplace As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblFileToReplaceDetails As System.Windows.Forms.Label
    Friend WithEvents lblFileToCopyDetails As System.Windows.Forms.Label
    Friend WithEvents btnMakeCopies As System.Windows.Forms.Button
    Friend WithEvents grdPnlBackground As GradientLabelPanel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
