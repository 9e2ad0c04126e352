<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReplaceTextRegEx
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
        Me.components = New System.ComponentModel.Container()
        Me.grdPnlBackground = New GradientPanel()
        Me.btnPasteToReplaceValue = New System.Windows.Forms.Button()
        Me.btnPasteToRegExText = New System.Windows.Forms.Button()
        Me.chkReplaceInFileName = New System.Windows.Forms.CheckBox()
        Me.chkReplaceInTitle = New System.Windows.Forms.CheckBox()
        Me.chkReplaceInAlbum = New System.Windows.Forms.CheckBox()
        Me.chkReplaceInArtist = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtReplacementValue = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtRegEx = New System.Windows.Forms.TextBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grdPnlBackground.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdPnlBackground
        '
        Me.grdPnlBackground.BackColor = System.Drawing.Color.Silver
        Me.grdPnlBackground.SetDisplayText("")
        Me.grdPnlBackground.SetTextColor(System.Drawing.Color.Silver)
        Me.grdPnlBackground.SetTextFont(New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))
        Me.grdPnlBackground.SetTextOffsetY(0)
        Me.grdPnlBackground.Controls.Add(Me.btnPasteToReplaceValue)
        Me.grdPnlBackground.Controls.Add(Me.btnPasteToRegExText)
        Me.grdPnlBackground.Controls.Add(Me.chkReplaceInFileName)
        Me.grdPnlBackground.Controls.Add(Me.chkReplaceInTitle)
        Me.grdPnlBackground.Controls.Add(Me.chkReplaceInAlbum)
        Me.grdPnlBackground.Controls.Add(Me.chkReplaceInArtist)
        Me.grdPnlBackground.Controls.Add(Me.Label3)
        Me.grdPnlBackground.Controls.Add(Me.txtReplacementValue)
        Me.grdPnlBackground.Controls.Add(Me.Label1)
        Me.grdPnlBackground.Controls.Add(Me.txtRegEx)
        Me.grdPnlBackground.Controls.Add(Me.btnCancel)
        Me.grdPnlBackground.Controls.Add(Me.Label2)
        Me.grdPnlBackground.Controls.Add(Me.btnOk)
        Me.grdPnlBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdPnlBackground.ForeColor = System.Drawing.Color.DarkGray
        Me.grdPnlBackground.SetGradientAngle(90.0!)
        Me.grdPnlBackground.Location = New System.Drawing.Point(0, 0)
        Me.grdPnlBackground.Name = "grdPnlBackground"
        Me.grdPnlBackground.Size = New System.Drawing.Size(502, 172)
        Me.grdPnlBackground.TabIndex = 11
        '
        'btnPasteToReplaceValue
        '
        Me.btnPasteToReplaceValue.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPasteToReplaceValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPasteToReplaceValue.Location = New System.Drawing.Point(424, 94)
        Me.btnPasteToReplaceValue.Name = "btnPasteToReplaceValue"
        Me.btnPasteToReplaceValue.Size = New System.Drawing.Size(64, 23)
        Me.btnPasteToReplaceValue.TabIndex = 0
        Me.btnPasteToReplaceValue.TabStop = False
        Me.btnPasteToReplaceValue.Text = "paste"
        Me.btnPasteToReplaceValue.UseVisualStyleBackColor = True
        '
        'btnPasteToRegExText
        '
        Me.btnPasteToRegExText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPasteToRegExText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPasteToRegExText.Location = New System.Drawing.Point(424, 56)
        Me.btnPasteToRegExText.Name = "btnPasteToRegExText"
        Me.btnPasteToRegExText.Size = New System.Drawing.Size(64, 23)
        Me.btnPasteToRegExText.TabIndex = 0
        Me.btnPasteToRegExText.TabStop = False
        Me.btnPasteToRegExText.Text = "paste"
        Me.btnPasteToRegExText.UseVisualStyleBackColor = True
        '
        'chkReplaceInFileName
        '
        Me.chkReplaceInFileName.AutoSize = True
        Me.chkReplaceInFileName.BackColor = System.Drawing.Color.Transparent
        Me.chkReplaceInFileName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReplaceInFileName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReplaceInFileName.Location = New System.Drawing.Point(333, 28)
        Me.chkReplaceInFileName.Name = "chkReplaceInFileName"
        Me.chkReplaceInFileName.Size = New System.Drawing.Size(76, 17)
        Me.chkReplaceInFileName.TabIndex = 4
        Me.chkReplaceInFileName.Text = "File name"
        Me.ToolTip1.SetToolTip(Me.chkReplaceInFileName, "Replace in file name when renaming tracks")
        Me.chkReplaceInFileName.UseVisualStyleBackColor = False
        '
        'chkReplaceInTitle
        '
        Me.chkReplaceInTitle.AutoSize = True
        Me.chkReplaceInTitle.BackColor = System.Drawing.Color.Transparent
        Me.chkReplaceInTitle.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReplaceInTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReplaceInTitle.Location = New System.Drawing.Point(233, 28)
        Me.chkReplaceInTitle.Name = "chkReplaceInTitle"
        Me.chkReplaceInTitle.Size = New System.Drawing.Size(68, 17)
        Me.chkReplaceInTitle.TabIndex = 3
        Me.chkReplaceInTitle.Text = "Song title"
        Me.ToolTip1.SetToolTip(Me.chkReplaceInTitle, "Replace in song title")
        Me.chkReplaceInTitle.UseVisualStyleBackColor = False
        '
        'chkReplaceInAlbum
        '
        Me.chkReplaceInAlbum.AutoSize = True
        Me.chkReplaceInAlbum.BackColor = System.Drawing.Color.Transparent
        Me.chkReplaceInAlbum.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReplaceInAlbum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReplaceInAlbum.Location = New System.Drawing.Point(134, 28)
        Me.chkReplaceInAlbum.Name = "chkReplaceInAlbum"
        Me.chkReplaceInAlbum.Size = New System.Drawing.Size(80, 17)
        Me.chkReplaceInAlbum.TabIndex = 2
        Me.chkReplaceInAlbum.Text = "Album Title"
        Me.ToolTip1.SetToolTip(Me.chkReplaceInAlbum, "Replace in album title")
        Me.chkReplaceInAlbum.UseVisualStyleBackColor = False
        '
        'chkReplaceInArtist
        '
        Me.chkReplaceInArtist.AutoSize = True
        Me.chkReplaceInArtist.BackColor = System.Drawing.Color.Transparent
        Me.chkReplaceInArtist.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReplaceInArtist.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReplaceInArtist.Location = New System.Drawing.Point(36, 28)
        Me.chkReplaceInArtist.Name = "chkReplaceInArtist"
        Me.chkReplaceInArtist.Size = New System.Drawing.Size(74, 17)
        Me.chkReplaceInArtist.TabIndex = 1
        Me.chkReplaceInArtist.Text = "Artist name"
        Me.ToolTip1.SetToolTip(Me.chkReplaceInArtist, "Replace in artist name")
        Me.chkReplaceInArtist.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(19, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(91, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Replace Values In"
        '
        'txtReplacementValue
        '
        Me.txtReplacementValue.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReplacementValue.Location = New System.Drawing.Point(107, 94)
        Me.txtReplacementValue.Name = "txtReplacementValue"
        Me.txtReplacementValue.Size = New System.Drawing.Size(302, 22)
        Me.txtReplacementValue.TabIndex = 6
        Me.txtReplacementValue.Text = "[enter replace text]"
        Me.ToolTip1.SetToolTip(Me.txtReplacementValue, "Text to replace found patterns with")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(5, 98)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Replacement Value"
        '
        'txtRegEx
        '
        Me.txtRegEx.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRegEx.Location = New System.Drawing.Point(107, 57)
        Me.txtRegEx.Name = "txtRegEx"
        Me.txtRegEx.Size = New System.Drawing.Size(302, 22)
        Me.txtRegEx.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtRegEx, "Regular expression pattern to find")
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(257, 132)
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
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(5, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "RegEx to replace"
        '
        'btnOk
        '
        Me.btnOk.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOk.Location = New System.Drawing.Point(179, 132)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(64, 23)
        Me.btnOk.TabIndex = 7
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'frmReplaceTextRegEx
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(502, 172)
        Me.Controls.Add(Me.grdPnlBackground)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "frmReplaceTextRegEx"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Replace text using regular expression"
        Me.grdPnlBackground.ResumeLayout(False)
        Me.grdPnlBackground.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdPnlBackground As GradientPanel
    Friend WithEvents txtRegEx As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents txtReplacementValue As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkReplaceInFileName As System.Windows.Forms.CheckBox
    Friend WithEvents chkReplaceInTitle As System.Windows.Forms.CheckBox
    Friend WithEvents chkReplaceInAlbum As System.Windows.Forms.CheckBox
    Friend WithEvents chkReplaceInArtist As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnPasteToReplaceValue As System.Windows.Forms.Button
    Friend WithEvents btnPasteToRegExText As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
