<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditTagGenre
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
        Me.chkCopyToV2Genre = New System.Windows.Forms.CheckBox()
        Me.cboV1Genre = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtV2Genre = New System.Windows.Forms.TextBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.grdPnlBackground.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdPnlBackground
        '
        Me.grdPnlBackground.BackColor = System.Drawing.Color.Silver
        Me.grdPnlBackground.SetText(String.Empty)
        Me.grdPnlBackground.SetTextColor(System.Drawing.Color.Silver)
        Me.grdPnlBackground.SetTextFont(New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))
        Me.grdPnlBackground.SetTextOffsetY(0)
        Me.grdPnlBackground.Controls.Add(Me.chkCopyToV2Genre)
        Me.grdPnlBackground.Controls.Add(Me.cboV1Genre)
        Me.grdPnlBackground.Controls.Add(Me.Label3)
        Me.grdPnlBackground.Controls.Add(Me.txtV2Genre)
        Me.grdPnlBackground.Controls.Add(Me.btnCancel)
        Me.grdPnlBackground.Controls.Add(Me.Label2)
        Me.grdPnlBackground.Controls.Add(Me.btnOk)
        Me.grdPnlBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdPnlBackground.ForeColor = System.Drawing.Color.DarkGray
        Me.grdPnlBackground.SetGradientAngle(90.0!)
        Me.grdPnlBackground.SetLayoutSuspended(False)
        Me.grdPnlBackground.Location = New System.Drawing.Point(0, 0)
        Me.grdPnlBackground.Name = "grdPnlBackground"
        Me.grdPnlBackground.Size = New System.Drawing.Size(378, 110)
        Me.grdPnlBackground.TabIndex = 12
        '
        'chkCopyToV2Genre
        '
        Me.chkCopyToV2Genre.AutoSize = True
        Me.chkCopyToV2Genre.BackColor = System.Drawing.Color.Transparent
        Me.chkCopyToV2Genre.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCopyToV2Genre.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCopyToV2Genre.Location = New System.Drawing.Point(275, 15)
        Me.chkCopyToV2Genre.Name = "chkCopyToV2Genre"
        Me.chkCopyToV2Genre.Size = New System.Drawing.Size(82, 17)
        Me.chkCopyToV2Genre.TabIndex = 2
        Me.chkCopyToV2Genre.Text = "Copy to &V2"
        Me.chkCopyToV2Genre.UseVisualStyleBackColor = False
        '
        'cboV1Genre
        '
        Me.cboV1Genre.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboV1Genre.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboV1Genre.FormattingEnabled = True
        Me.cboV1Genre.Location = New System.Drawing.Point(86, 13)
        Me.cboV1Genre.Name = "cboV1Genre"
        Me.cboV1Genre.Size = New System.Drawing.Size(168, 21)
        Me.cboV1Genre.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(19, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "&V1 Genre:"
        '
        'txtV2Genre
        '
        Me.txtV2Genre.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtV2Genre.Location = New System.Drawing.Point(86, 44)
        Me.txtV2Genre.Name = "txtV2Genre"
        Me.txtV2Genre.Size = New System.Drawing.Size(267, 22)
        Me.txtV2Genre.TabIndex = 3
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(196, 77)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(66, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(19, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "&V2 Genre:"
        '
        'btnOk
        '
        Me.btnOk.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOk.Location = New System.Drawing.Point(118, 77)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(64, 23)
        Me.btnOk.TabIndex = 4
        Me.btnOk.Text = "&OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'frmEditTagGenre
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(378, 110)
        Me.Controls.Add(Me.grdPnlBackground)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "frmEditTagGenreLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Location = My.MySettings.Default.frmEditTagGenreLocation
        Me.Name = "frmEditTagGenre"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = String.Empty
        Me.Text = "Edit Genre Tag"
        Me.grdPnlBackground.ResumeLayout(False)
        Me.grdPnlBackground.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents grdPnlBackground As GradientLabelPanel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtV2Genre As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents chkCopyToV2Genre As System.Windows.Forms.CheckBox
    Friend WithEvents cboV1Genre As System.Windows.Forms.ComboBox
End Class
