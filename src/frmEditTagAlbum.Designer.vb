<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditTagAlbum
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
        Me.txtAlbum = New System.Windows.Forms.TextBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.txtYear = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDiscNumber = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.grdPnlBackground.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdPnlBackground
        '
        Me.grdPnlBackground.BackColor = System.Drawing.Color.Silver
        Me.grdPnlBackground.SetText(String.Empty)
        Me.grdPnlBackground.SetTextColor(System.Drawing.Color.Silver)
        Me.grdPnlBackground.SetTextFont(New System.Drawing.Font(StringDecryptor.DecryptString(493764925), 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))
        Me.grdPnlBackground.SetTextOffsetY(0)
        Me.grdPnlBackground.Controls.Add(Me.txtDiscNumber)
        Me.grdPnlBackground.Controls.Add(Me.Label4)
        Me.grdPnlBackground.Controls.Add(Me.txtYear)
        Me.grdPnlBackground.Controls.Add(Me.Label3)
        Me.grdPnlBackground.Controls.Add(Me.txtAlbum)
        Me.grdPnlBackground.Controls.Add(Me.btnCancel)
        Me.grdPnlBackground.Controls.Add(Me.Label2)
        Me.grdPnlBackground.Controls.Add(Me.btnOk)
        Me.grdPnlBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdPnlBackground.ForeColor = System.Drawing.Color.DarkGray
        Me.grdPnlBackground.SetGradientAngle(90.0!)
        Me.grdPnlBackground.SetLayoutSuspended(False)
        Me.grdPnlBackground.Location = New System.Drawing.Point(0, 0)
        Me.grdPnlBackground.Name = StringDecryptor.DecryptString(493764954)
        Me.grdPnlBackground.Size = New System.Drawing.Size(500, 110)
        Me.grdPnlBackground.TabIndex = 10
        '
        'txtAlbum
        '
        Me.txtAlbum.Font = New System.Drawing.Font(StringDecryptor.DecryptString(493764537), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAlbum.Location = New System.Drawing.Point(61, 13)
        Me.txtAlbum.Name = StringDecryptor.DecryptString(493776655)
        Me.txtAlbum.Size = New System.Drawing.Size(418, 22)
        Me.txtAlbum.TabIndex = 1
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font(StringDecryptor.DecryptString(493764537), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(258, 75)
        Me.btnCancel.Name = StringDecryptor.DecryptString(493767468)
        Me.btnCancel.Size = New System.Drawing.Size(66, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = StringDecryptor.DecryptString(493767516)
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(19, 17)
        Me.Label2.Name = StringDecryptor.DecryptString(493765248)
        Me.Label2.Size = New System.Drawing.Size(36, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = StringDecryptor.DecryptString(493759254)
        '
        'btnOk
        '
        Me.btnOk.Font = New System.Drawing.Font(StringDecryptor.DecryptString(493764537), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOk.Location = New System.Drawing.Point(180, 75)
        Me.btnOk.Name = StringDecryptor.DecryptString(493771008)
        Me.btnOk.Size = New System.Drawing.Size(64, 23)
        Me.btnOk.TabIndex = 4
        Me.btnOk.Text = StringDecryptor.DecryptString(493771020)
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'txtYear
        '
        Me.txtYear.Font = New System.Drawing.Font(StringDecryptor.DecryptString(493764537), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYear.Location = New System.Drawing.Point(61, 44)
        Me.txtYear.Name = StringDecryptor.DecryptString(493776669)
        Me.txtYear.Size = New System.Drawing.Size(36, 22)
        Me.txtYear.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(19, 48)
        Me.Label3.Name = StringDecryptor.DecryptString(493763951)
        Me.Label3.Size = New System.Drawing.Size(29, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = StringDecryptor.DecryptString(493759348)
        '
        'txtDiscNumber
        '
        Me.txtDiscNumber.Font = New System.Drawing.Font(StringDecryptor.DecryptString(493764537), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiscNumber.Location = New System.Drawing.Point(136, 45)
        Me.txtDiscNumber.Name = StringDecryptor.DecryptString(493776873)
        Me.txtDiscNumber.Size = New System.Drawing.Size(28, 22)
        Me.txtDiscNumber.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(101, 49)
        Me.Label4.Name = StringDecryptor.DecryptString(493763958)
        Me.Label4.Size = New System.Drawing.Size(28, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = StringDecryptor.DecryptString(493775827)
        '
        'frmEditTagAlbum
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(500, 110)
        Me.Controls.Add(Me.grdPnlBackground)
        Me.DataBindings.Add(New System.Windows.Forms.Binding(StringDecryptor.DecryptString(493776696), My.MySettings.Default, StringDecryptor.DecryptString(493776681), True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Location = My.MySettings.Default.frmEditTagAlbumLocation
        Me.Name = StringDecryptor.DecryptString(493776715)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = StringDecryptor.DecryptString(493776765)
        Me.grdPnlBackground.ResumeLayout(False)
        Me.grdPnlBackground.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdPnlBackground As GradientLabelPanel
    Friend WithEvents txtAlbum As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents txtYear As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDiscNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
