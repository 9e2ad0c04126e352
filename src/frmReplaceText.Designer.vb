<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReplaceText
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
    Friend WithEvents grdPnlBackground As GradientLabelPanel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.grdPnlBackground = New GradientLabelPanel
        Me.chkReplaceInFileName = New System.Windows.Forms.CheckBox
        Me.chkReplaceInTitle = New System.Windows.Forms.CheckBox
        Me.chkReplaceInAlbum = New System.Windows.Forms.CheckBox
        Me.chkReplaceInArtist = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnPasteToNewText = New System.Windows.Forms.Button
        Me.btnPasteToOrgText = New System.Windows.Forms.Button
        Me.txtOrgText = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtNewText = New System.Windows.Forms.TextBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnOk = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkReplaceFirstOccurranceOnly = New System.Windows.Forms.CheckBox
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
        Me.grdPnlBackground.Controls.Add(Me.chkReplaceFirstOccurranceOnly)
        Me.grdPnlBackground.Controls.Add(Me.chkReplaceInFileName)
        Me.grdPnlBackground.Controls.Add(Me.chkReplaceInTitle)
        Me.grdPnlBackground.Controls.Add(Me.chkReplaceInAlbum)
        Me.grdPnlBackground.Controls.Add(Me.chkReplaceInArtist)
        Me.grdPnlBackground.Controls.Add(Me.Label3)
        Me.grdPnlBackground.Controls.Add(Me.btnPasteToNewText)
        Me.grdPnlBackground.Controls.Add(Me.btnPasteToOrgText)
        Me.grdPnlBackground.Controls.Add(Me.txtOrgText)
        Me.grdPnlBackground.Controls.Add(Me.Label1)
        Me.grdPnlBackground.Controls.Add(Me.txtNewText)
        Me.grdPnlBackground.Controls.Add(Me.btnCancel)
        Me.grdPnlBackground.Controls.Add(Me.Label2)
        Me.grdPnlBackground.Controls.Add(Me.btnOk)
        Me.grdPnlBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdPnlBackground.ForeColor = System.Drawing.Color.DarkGray
        Me.grdPnlBackground.SetGradientAngle(90.0!)
        Me.grdPnlBackground.SetLayoutSuspended(False)
        Me.grdPnlBackground.Location = New System.Drawing.Point(0, 0)
        Me.grdPnlBackground.Name = "grdPnlBackground"
        Me.grdPnlBackground.Size = New System.Drawing.Size(502, 187)
        Me.grdPnlBackground.TabIndex = 10
        '
        'chkReplaceInFileName
        '
        Me.chkReplaceInFileName.AutoSize = True
        Me.chkReplaceInFileName.BackColor = System.Drawing.Color.Transparent
        Me.chkReplaceInFileName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReplaceInFileName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReplaceInFileName.Location = New System.Drawing.Point(333, 28)
        Me.chkReplaceInFileName.Name = "chkReplaceInFileName"
        Me.chkReplaceInFileName.Size = New System.Drawing.Size(76, 17)
        Me.chkReplaceInFileName.TabIndex = 4
        Me.chkReplaceInFileName.Text = "File name"
        Me.ToolTip1.SetToolTip(Me.chkReplaceInFileName, "Render changes to file name")
        Me.chkReplaceInFileName.UseVisualStyleBackColor = False
        '
        'chkReplaceInTitle
        '
        Me.chkReplaceInTitle.AutoSize = True
        Me.chkReplaceInTitle.BackColor = System.Drawing.Color.Transparent
        Me.chkReplaceInTitle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReplaceInTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReplaceInTitle.Location = New System.Drawing.Point(233, 28)
        Me.chkReplaceInTitle.Name = "chkReplaceInTitle"
        Me.chkReplaceInTitle.Size = New System.Drawing.Size(68, 17)
        Me.chkReplaceInTitle.TabIndex = 3
        Me.chkReplaceInTitle.Text = "Song title"
        Me.ToolTip1.SetToolTip(Me.chkReplaceInTitle, "Render changes to title")
        Me.chkReplaceInTitle.UseVisualStyleBackColor = False
        '
        'chkReplaceInAlbum
        '
        Me.chkReplaceInAlbum.AutoSize = True
        Me.chkReplaceInAlbum.BackColor = System.Drawing.Color.Transparent
        Me.chkReplaceInAlbum.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReplaceInAlbum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReplaceInAlbum.Location = New System.Drawing.Point(134, 28)
        Me.chkReplaceInAlbum.Name = "chkReplaceInAlbum"
        Me.chkReplaceInAlbum.Size = New System.Drawing.Size(80, 17)
        Me.chkReplaceInAlbum.TabIndex = 2
        Me.chkReplaceInAlbum.Text = "Album name"
        Me.ToolTip1.SetToolTip(Me.chkReplaceInAlbum, "Render changes to album")
        Me.chkReplaceInAlbum.UseVisualStyleBackColor = False
        '
        'chkReplaceInArtist
        '
        Me.chkReplaceInArtist.AutoSize = True
        Me.chkReplaceInArtist.BackColor = System.Drawing.Color.Transparent
        Me.chkReplaceInArtist.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReplaceInArtist.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReplaceInArtist.Location = New System.Drawing.Point(36, 28)
        Me.chkReplaceInArtist.Name = "chkReplaceInArtist"
        Me.chkReplaceInArtist.Size = New System.Drawing.Size(74, 17)
        Me.chkReplaceInArtist.TabIndex = 1
        Me.chkReplaceInArtist.Text = "Artist name"
        Me.ToolTip1.SetToolTip(Me.chkReplaceInArtist, "Render changes to artist")
        Me.chkReplaceInArtist.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(19, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(91, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Apply changes to:"
        '
        'btnPasteToNewText
        '
        Me.btnPasteToNewText.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPasteToNewText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPasteToNewText.Location = New System.Drawing.Point(422, 94)
        Me.btnPasteToNewText.Name = "btnPasteToNewText"
        Me.btnPasteToNewText.Size = New System.Drawing.Size(64, 23)
        Me.btnPasteToNewText.TabIndex = 0
        Me.btnPasteToNewText.TabStop = False
        Me.btnPasteToNewText.Text = "Paste"
        Me.btnPasteToNewText.UseVisualStyleBackColor = True
        '
        'btnPasteToOrgText
        '
        Me.btnPasteToOrgText.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPasteToOrgText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPasteToOrgText.Location = New System.Drawing.Point(422, 55)
        Me.btnPasteToOrgText.Name = "btnPasteToOrgText"
        Me.btnPasteToOrgText.Size = New System.Drawing.Size(64, 23)
        Me.btnPasteToOrgText.TabIndex = 0
        Me.btnPasteToOrgText.TabStop = False
        Me.btnPasteToOrgText.Text = "Paste"
        Me.btnPasteToOrgText.UseVisualStyleBackColor = True
        '
        'txtOrgText
        '
        Me.txtOrgText.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrgText.Location = New System.Drawing.Point(83, 57)
        Me.txtOrgText.Name = "txtOrgText"
        Me.txtOrgText.Size = New System.Drawing.Size(323, 22)
        Me.txtOrgText.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtOrgText, "Text to Search For")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(23, 61)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Search :"
        '
        'txtNewText
        '
        Me.txtNewText.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewText.Location = New System.Drawing.Point(83, 94)
        Me.txtNewText.Name = "txtNewText"
        Me.txtNewText.Size = New System.Drawing.Size(323, 22)
        Me.txtNewText.TabIndex = 6
        Me.txtNewText.Text = "Empty"
        Me.ToolTip1.SetToolTip(Me.txtNewText, "Text to replace with")
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(258, 150)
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
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(23, 98)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Replace :"
        '
        'btnOk
        '
        Me.btnOk.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOk.Location = New System.Drawing.Point(180, 150)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(64, 23)
        Me.btnOk.TabIndex = 7
        Me.btnOk.Text = "Ok"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'chkReplaceFirstOccurranceOnly
        '
        Me.chkReplaceFirstOccurranceOnly.AutoSize = True
        Me.chkReplaceFirstOccurranceOnly.BackColor = System.Drawing.Color.Transparent
        Me.chkReplaceFirstOccurranceOnly.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReplaceFirstOccurranceOnly.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReplaceFirstOccurranceOnly.Location = New System.Drawing.Point(83, 124)
        Me.chkReplaceFirstOccurranceOnly.Name = "chkReplaceFirstOccurranceOnly"
        Me.chkReplaceFirstOccurranceOnly.Size = New System.Drawing.Size(193, 17)
        Me.chkReplaceFirstOccurranceOnly.TabIndex = 10
        Me.chkReplaceFirstOccurranceOnly.Text = "Replace only the first occurrence"
        Me.ToolTip1.SetToolTip(Me.chkReplaceFirstOccurranceOnly, "If checked, only the first occurrence will be replaced")
        Me.chkReplaceFirstOccurranceOnly.UseVisualStyleBackColor = False
        '
        'frmReplaceText
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(502, 187)
        Me.Controls.Add(Me.grdPnlBackground)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "frmReplaceText"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Replace Text"
        Me.grdPnlBackground.ResumeLayout(False)
        Me.grdPnlBackground.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtNewText As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents chkReplaceInFileName As System.Windows.Forms.CheckBox
    Friend WithEvents chkReplaceInTitle As System.Windows.Forms.CheckBox
    Friend WithEvents chkReplaceInAlbum As System.Windows.Forms.CheckBox
    Friend WithEvents chkReplaceInArtist As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnPasteToNewText As System.Windows.Forms.Button
    Friend WithEvents btnPasteToOrgText As System.Windows.Forms.Button
    Friend WithEvents txtOrgText As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chkReplaceFirstOccurranceOnly As System.Windows.Forms.CheckBox
End Class
