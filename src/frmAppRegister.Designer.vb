<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAppRegister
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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grdPnlBackground = New GradientLabelPanel()
        Me.txtBusinessName = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtKeyNumber = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtEmailAddress = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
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
        Me.grdPnlBackground.SetTextFont(New System.Drawing.Font(StringDecryptor.DecryptString(493764925), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))
        Me.grdPnlBackground.SetTextOffsetY(0)
        Me.grdPnlBackground.Controls.Add(Me.txtBusinessName)
        Me.grdPnlBackground.Controls.Add(Me.Label6)
        Me.grdPnlBackground.Controls.Add(Me.txtKeyNumber)
        Me.grdPnlBackground.Controls.Add(Me.Label5)
        Me.grdPnlBackground.Controls.Add(Me.txtEmailAddress)
        Me.grdPnlBackground.Controls.Add(Me.Label4)
        Me.grdPnlBackground.Controls.Add(Me.txtLastName)
        Me.grdPnlBackground.Controls.Add(Me.Label3)
        Me.grdPnlBackground.Controls.Add(Me.Label1)
        Me.grdPnlBackground.Controls.Add(Me.txtFirstName)
        Me.grdPnlBackground.Controls.Add(Me.btnCancel)
        Me.grdPnlBackground.Controls.Add(Me.Label2)
        Me.grdPnlBackground.Controls.Add(Me.btnOk)
        Me.grdPnlBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdPnlBackground.ForeColor = System.Drawing.Color.DarkGray
        Me.grdPnlBackground.SetGradientAngle(90.0!)
        Me.grdPnlBackground.SetLayoutSuspended(False)
        Me.grdPnlBackground.Location = New System.Drawing.Point(0, 0)
        Me.grdPnlBackground.Name = StringDecryptor.DecryptString(493764954)
        Me.grdPnlBackground.Size = New System.Drawing.Size(450, 192)
        Me.grdPnlBackground.TabIndex = 10
        '
        'txtBusinessName
        '
        Me.txtBusinessName.Font = New System.Drawing.Font(StringDecryptor.DecryptString(493764537), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBusinessName.Location = New System.Drawing.Point(100, 167)
        Me.txtBusinessName.Name = StringDecryptor.DecryptString(493772498)
        Me.txtBusinessName.Size = New System.Drawing.Size(323, 22)
        Me.txtBusinessName.TabIndex = 3
        Me.txtBusinessName.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font(StringDecryptor.DecryptString(493764537), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 173)
        Me.Label6.Name = StringDecryptor.DecryptString(493763883)
        Me.Label6.Size = New System.Drawing.Size(84, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = StringDecryptor.DecryptString(493772484)
        Me.Label6.Visible = False
        '
        'txtKeyNumber
        '
        Me.txtKeyNumber.Font = New System.Drawing.Font(StringDecryptor.DecryptString(493764537), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKeyNumber.Location = New System.Drawing.Point(100, 112)
        Me.txtKeyNumber.Name = StringDecryptor.DecryptString(493772536)
        Me.txtKeyNumber.Size = New System.Drawing.Size(84, 22)
        Me.txtKeyNumber.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font(StringDecryptor.DecryptString(493764537), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 118)
        Me.Label5.Name = StringDecryptor.DecryptString(493763933)
        Me.Label5.Size = New System.Drawing.Size(68, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = StringDecryptor.DecryptString(493772525)
        '
        'txtEmailAddress
        '
        Me.txtEmailAddress.Font = New System.Drawing.Font(StringDecryptor.DecryptString(493764537), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmailAddress.Location = New System.Drawing.Point(100, 84)
        Me.txtEmailAddress.Name = StringDecryptor.DecryptString(493772316)
        Me.txtEmailAddress.Size = New System.Drawing.Size(323, 22)
        Me.txtEmailAddress.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font(StringDecryptor.DecryptString(493764537), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 90)
        Me.Label4.Name = StringDecryptor.DecryptString(493763958)
        Me.Label4.Size = New System.Drawing.Size(78, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = StringDecryptor.DecryptString(493772342)
        '
        'txtLastName
        '
        Me.txtLastName.Font = New System.Drawing.Font(StringDecryptor.DecryptString(493764537), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastName.Location = New System.Drawing.Point(292, 56)
        Me.txtLastName.Name = StringDecryptor.DecryptString(493772330)
        Me.txtLastName.Size = New System.Drawing.Size(131, 22)
        Me.txtLastName.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font(StringDecryptor.DecryptString(493764537), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(223, 61)
        Me.Label3.Name = StringDecryptor.DecryptString(493763951)
        Me.Label3.Size = New System.Drawing.Size(59, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = StringDecryptor.DecryptString(493772376)
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font(StringDecryptor.DecryptString(493764537), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(6, 8)
        Me.Label1.Name = StringDecryptor.DecryptString(493767619)
        Me.Label1.Size = New System.Drawing.Size(432, 44)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = StringDecryptor.DecryptString(493772360)
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtFirstName
        '
        Me.txtFirstName.Font = New System.Drawing.Font(StringDecryptor.DecryptString(493764537), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirstName.Location = New System.Drawing.Point(100, 56)
        Me.txtFirstName.Name = StringDecryptor.DecryptString(493772749)
        Me.txtFirstName.Size = New System.Drawing.Size(114, 22)
        Me.txtFirstName.TabIndex = 1
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font(StringDecryptor.DecryptString(493764537), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(232, 151)
        Me.btnCancel.Name = StringDecryptor.DecryptString(493767468)
        Me.btnCancel.Size = New System.Drawing.Size(66, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = StringDecryptor.DecryptString(493767516)
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font(StringDecryptor.DecryptString(493764537), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 61)
        Me.Label2.Name = StringDecryptor.DecryptString(493765248)
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = StringDecryptor.DecryptString(493772770)
        '
        'btnOk
        '
        Me.btnOk.Font = New System.Drawing.Font(StringDecryptor.DecryptString(493764537), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOk.Location = New System.Drawing.Point(154, 151)
        Me.btnOk.Name = StringDecryptor.DecryptString(493771008)
        Me.btnOk.Size = New System.Drawing.Size(64, 23)
        Me.btnOk.TabIndex = 6
        Me.btnOk.Text = StringDecryptor.DecryptString(493771020)
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'frmAppRegister
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(450, 192)
        Me.Controls.Add(Me.grdPnlBackground)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = StringDecryptor.DecryptString(493772561)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = StringDecryptor.DecryptString(493772548)
        Me.grdPnlBackground.ResumeLayout(False)
        Me.grdPnlBackground.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents grdPnlBackground As GradientLabelPanel
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtKeyNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtEmailAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtBusinessName As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
