<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPatternRename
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
        Me.grdPnlBackground = New Mp3TagExpress.GradientPanel()
        Me.chkUsePadding = New System.Windows.Forms.CheckBox()
        Me.cboSeparator = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblSep1 = New System.Windows.Forms.Label()
        Me.lblFormatPreview = New System.Windows.Forms.Label()
        Me.cboTag4 = New System.Windows.Forms.ComboBox()
        Me.cboTag3 = New System.Windows.Forms.ComboBox()
        Me.cboTag2 = New System.Windows.Forms.ComboBox()
        Me.cboTag1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.grdPnlBackground.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdPnlBackground
        '
        Me.grdPnlBackground.BackColor = System.Drawing.Color.Silver
        Me.grdPnlBackground.SetDisplayText("")
        Me.grdPnlBackground.SetTextColor(System.Drawing.Color.Silver)
        Me.grdPnlBackground.SetTextFont(New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))
        Me.grdPnlBackground.SetTextOffsetY(0)
        Me.grdPnlBackground.Controls.Add(Me.chkUsePadding)
        Me.grdPnlBackground.Controls.Add(Me.cboSeparator)
        Me.grdPnlBackground.Controls.Add(Me.Label5)
        Me.grdPnlBackground.Controls.Add(Me.Label4)
        Me.grdPnlBackground.Controls.Add(Me.Label3)
        Me.grdPnlBackground.Controls.Add(Me.lblSep1)
        Me.grdPnlBackground.Controls.Add(Me.lblFormatPreview)
        Me.grdPnlBackground.Controls.Add(Me.cboTag4)
        Me.grdPnlBackground.Controls.Add(Me.cboTag3)
        Me.grdPnlBackground.Controls.Add(Me.cboTag2)
        Me.grdPnlBackground.Controls.Add(Me.cboTag1)
        Me.grdPnlBackground.Controls.Add(Me.Label1)
        Me.grdPnlBackground.Controls.Add(Me.btnCancel)
        Me.grdPnlBackground.Controls.Add(Me.Label2)
        Me.grdPnlBackground.Controls.Add(Me.btnOk)
        Me.grdPnlBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdPnlBackground.ForeColor = System.Drawing.Color.DarkGray
        Me.grdPnlBackground.SetGradientAngle(90.0!)
        Me.grdPnlBackground.Location = New System.Drawing.Point(0, 0)
        Me.grdPnlBackground.Name = "grdPnlBackground"
        Me.grdPnlBackground.Size = New System.Drawing.Size(476, 125)
        Me.grdPnlBackground.TabIndex = 10
        '
        'chkUsePadding
        '
        Me.chkUsePadding.AutoSize = True
        Me.chkUsePadding.BackColor = System.Drawing.Color.Transparent
        Me.chkUsePadding.Checked = True
        Me.chkUsePadding.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUsePadding.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUsePadding.Location = New System.Drawing.Point(170, 62)
        Me.chkUsePadding.Name = "chkUsePadding"
        Me.chkUsePadding.Size = New System.Drawing.Size(278, 17)
        Me.chkUsePadding.TabIndex = 6
        Me.chkUsePadding.Text = "Use padding between tags and separator in file name"
        Me.chkUsePadding.UseVisualStyleBackColor = False
        '
        'cboSeparator
        '
        Me.cboSeparator.FormattingEnabled = True
        Me.cboSeparator.Items.AddRange(New Object() {"Space", "Dash", "Comma", "Period"})
        Me.cboSeparator.Location = New System.Drawing.Point(68, 58)
        Me.cboSeparator.Name = "cboSeparator"
        Me.cboSeparator.Size = New System.Drawing.Size(84, 21)
        Me.cboSeparator.TabIndex = 5
        Me.cboSeparator.Text = "Dash"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(6, 60)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 13)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Separator"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(357, 33)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(11, 13)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "-"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(256, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(11, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "-"
        '
        'lblSep1
        '
        Me.lblSep1.AutoSize = True
        Me.lblSep1.BackColor = System.Drawing.Color.Transparent
        Me.lblSep1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSep1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSep1.Location = New System.Drawing.Point(155, 33)
        Me.lblSep1.Name = "lblSep1"
        Me.lblSep1.Size = New System.Drawing.Size(11, 13)
        Me.lblSep1.TabIndex = 13
        Me.lblSep1.Text = "-"
        '
        'lblFormatPreview
        '
        Me.lblFormatPreview.AutoSize = True
        Me.lblFormatPreview.BackColor = System.Drawing.Color.Transparent
        Me.lblFormatPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormatPreview.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFormatPreview.Location = New System.Drawing.Point(67, 8)
        Me.lblFormatPreview.Name = "lblFormatPreview"
        Me.lblFormatPreview.Size = New System.Drawing.Size(150, 13)
        Me.lblFormatPreview.TabIndex = 11
        Me.lblFormatPreview.Text = "Tags (displayed in this order)"
        '
        'cboTag4
        '
        Me.cboTag4.FormattingEnabled = True
        Me.cboTag4.Items.AddRange(New Object() {"None", "Artist name", "Album name", "Track number", "Track name"})
        Me.cboTag4.Location = New System.Drawing.Point(371, 30)
        Me.cboTag4.Name = "cboTag4"
        Me.cboTag4.Size = New System.Drawing.Size(84, 21)
        Me.cboTag4.TabIndex = 4
        Me.cboTag4.Text = "None"
        '
        'cboTag3
        '
        Me.cboTag3.FormattingEnabled = True
        Me.cboTag3.Items.AddRange(New Object() {"None", "Artist name", "Album name", "Track number", "Track name"})
        Me.cboTag3.Location = New System.Drawing.Point(270, 30)
        Me.cboTag3.Name = "cboTag3"
        Me.cboTag3.Size = New System.Drawing.Size(84, 21)
        Me.cboTag3.TabIndex = 3
        Me.cboTag3.Text = "None"
        '
        'cboTag2
        '
        Me.cboTag2.FormattingEnabled = True
        Me.cboTag2.Items.AddRange(New Object() {"None", "Artist name", "Album name", "Track number", "Track name"})
        Me.cboTag2.Location = New System.Drawing.Point(169, 30)
        Me.cboTag2.Name = "cboTag2"
        Me.cboTag2.Size = New System.Drawing.Size(84, 21)
        Me.cboTag2.TabIndex = 2
        Me.cboTag2.Text = "None"
        '
        'cboTag1
        '
        Me.cboTag1.FormattingEnabled = True
        Me.cboTag1.Items.AddRange(New Object() {"Artist name", "Album name", "Track number", "Track name"})
        Me.cboTag1.Location = New System.Drawing.Point(68, 30)
        Me.cboTag1.Name = "cboTag1"
        Me.cboTag1.Size = New System.Drawing.Size(84, 21)
        Me.cboTag1.TabIndex = 1
        Me.cboTag1.Text = "Track name"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(15, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Options"
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(245, 90)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(66, 23)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(16, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Preview"
        '
        'btnOk
        '
        Me.btnOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOk.Location = New System.Drawing.Point(167, 90)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(64, 23)
        Me.btnOk.TabIndex = 7
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'frmPatternRename
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(476, 125)
        Me.Controls.Add(Me.grdPnlBackground)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmPatternRename"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Rename by pattern"
        Me.grdPnlBackground.ResumeLayout(False)
        Me.grdPnlBackground.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdPnlBackground As GradientPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents lblFormatPreview As System.Windows.Forms.Label
    Friend WithEvents cboTag4 As System.Windows.Forms.ComboBox
    Friend WithEvents cboTag3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboTag2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboTag1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblSep1 As System.Windows.Forms.Label
    Friend WithEvents cboSeparator As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkUsePadding As System.Windows.Forms.CheckBox

End Class
