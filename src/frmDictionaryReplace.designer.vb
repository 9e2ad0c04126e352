<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDictionaryReplace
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDictionaryReplace))
        Me.grdPnlBackground = New Mp3TagExpress.GradientPanel()
        Me.chkReplaceInFileName = New System.Windows.Forms.CheckBox()
        Me.chkReplaceInTitle = New System.Windows.Forms.CheckBox()
        Me.chkReplaceInAlbum = New System.Windows.Forms.CheckBox()
        Me.chkReplaceInArtist = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnAddTerm = New System.Windows.Forms.Button()
        Me.btnEditTerm = New System.Windows.Forms.Button()
        Me.btnDeleteTerm = New System.Windows.Forms.Button()
        Me.lvReplacementTerms = New System.Windows.Forms.ListView()
        Me.colValueToReplace = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colReplacementValue = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.grdPnlBackground.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdPnlBackground
        '
        Me.grdPnlBackground.BackColor = System.Drawing.Color.Silver
        Me.grdPnlBackground.CaptionText = String.Empty
        Me.grdPnlBackground.CaptionTextBackColor = System.Drawing.Color.Silver
        Me.grdPnlBackground.CaptionTextFont = New System.Drawing.Font(Global.Mp3TagExpress.LocalizedStrings.GetString(1479170882), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdPnlBackground.CaptionTextMargin = 0
        Me.grdPnlBackground.Controls.Add(Me.GroupBox1)
        Me.grdPnlBackground.Controls.Add(Me.chkReplaceInFileName)
        Me.grdPnlBackground.Controls.Add(Me.chkReplaceInTitle)
        Me.grdPnlBackground.Controls.Add(Me.chkReplaceInAlbum)
        Me.grdPnlBackground.Controls.Add(Me.chkReplaceInArtist)
        Me.grdPnlBackground.Controls.Add(Me.Label3)
        Me.grdPnlBackground.Controls.Add(Me.btnCancel)
        Me.grdPnlBackground.Controls.Add(Me.btnOk)
        Me.grdPnlBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdPnlBackground.ForeColor = System.Drawing.Color.DarkGray
        Me.grdPnlBackground.GradientAngle = 90.0!
        Me.grdPnlBackground.GradientType = False
        Me.grdPnlBackground.Location = New System.Drawing.Point(0, 0)
        Me.grdPnlBackground.Name = Global.Mp3TagExpress.LocalizedStrings.GetString(1479170921)
        Me.grdPnlBackground.Size = New System.Drawing.Size(437, 305)
        Me.grdPnlBackground.TabIndex = 11
        '
        'chkReplaceInFileName
        '
        Me.chkReplaceInFileName.AutoSize = True
        Me.chkReplaceInFileName.BackColor = System.Drawing.Color.Transparent
        Me.chkReplaceInFileName.Font = New System.Drawing.Font(Global.Mp3TagExpress.LocalizedStrings.GetString(1479156174), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReplaceInFileName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReplaceInFileName.Location = New System.Drawing.Point(333, 28)
        Me.chkReplaceInFileName.Name = Global.Mp3TagExpress.LocalizedStrings.GetString(1479174347)
        Me.chkReplaceInFileName.Size = New System.Drawing.Size(76, 17)
        Me.chkReplaceInFileName.TabIndex = 4
        Me.chkReplaceInFileName.Text = Global.Mp3TagExpress.LocalizedStrings.GetString(1479176123)
        Me.chkReplaceInFileName.UseVisualStyleBackColor = False
        '
        'chkReplaceInTitle
        '
        Me.chkReplaceInTitle.AutoSize = True
        Me.chkReplaceInTitle.BackColor = System.Drawing.Color.Transparent
        Me.chkReplaceInTitle.Font = New System.Drawing.Font(Global.Mp3TagExpress.LocalizedStrings.GetString(1479156174), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReplaceInTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReplaceInTitle.Location = New System.Drawing.Point(233, 28)
        Me.chkReplaceInTitle.Name = Global.Mp3TagExpress.LocalizedStrings.GetString(1479174390)
        Me.chkReplaceInTitle.Size = New System.Drawing.Size(68, 17)
        Me.chkReplaceInTitle.TabIndex = 3
        Me.chkReplaceInTitle.Text = Global.Mp3TagExpress.LocalizedStrings.GetString(1479174174)
        Me.chkReplaceInTitle.UseVisualStyleBackColor = False
        '
        'chkReplaceInAlbum
        '
        Me.chkReplaceInAlbum.AutoSize = True
        Me.chkReplaceInAlbum.BackColor = System.Drawing.Color.Transparent
        Me.chkReplaceInAlbum.Font = New System.Drawing.Font(Global.Mp3TagExpress.LocalizedStrings.GetString(1479156174), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReplaceInAlbum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReplaceInAlbum.Location = New System.Drawing.Point(134, 28)
        Me.chkReplaceInAlbum.Name = Global.Mp3TagExpress.LocalizedStrings.GetString(1479174158)
        Me.chkReplaceInAlbum.Size = New System.Drawing.Size(80, 17)
        Me.chkReplaceInAlbum.TabIndex = 2
        Me.chkReplaceInAlbum.Text = Global.Mp3TagExpress.LocalizedStrings.GetString(1479174198)
        Me.chkReplaceInAlbum.UseVisualStyleBackColor = False
        '
        'chkReplaceInArtist
        '
        Me.chkReplaceInArtist.AutoSize = True
        Me.chkReplaceInArtist.BackColor = System.Drawing.Color.Transparent
        Me.chkReplaceInArtist.Font = New System.Drawing.Font(Global.Mp3TagExpress.LocalizedStrings.GetString(1479156174), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReplaceInArtist.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReplaceInArtist.Location = New System.Drawing.Point(36, 28)
        Me.chkReplaceInArtist.Name = Global.Mp3TagExpress.LocalizedStrings.GetString(1479174182)
        Me.chkReplaceInArtist.Size = New System.Drawing.Size(74, 17)
        Me.chkReplaceInArtist.TabIndex = 1
        Me.chkReplaceInArtist.Text = Global.Mp3TagExpress.LocalizedStrings.GetString(1479174223)
        Me.chkReplaceInArtist.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font(Global.Mp3TagExpress.LocalizedStrings.GetString(1479156174), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(19, 9)
        Me.Label3.Name = Global.Mp3TagExpress.LocalizedStrings.GetString(1479171772)
        Me.Label3.Size = New System.Drawing.Size(91, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = Global.Mp3TagExpress.LocalizedStrings.GetString(1479174268)
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font(Global.Mp3TagExpress.LocalizedStrings.GetString(1479156174), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(224, 273)
        Me.btnCancel.Name = Global.Mp3TagExpress.LocalizedStrings.GetString(1479168945)
        Me.btnCancel.Size = New System.Drawing.Size(66, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = Global.Mp3TagExpress.LocalizedStrings.GetString(1479164068)
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.Font = New System.Drawing.Font(Global.Mp3TagExpress.LocalizedStrings.GetString(1479156174), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOk.Location = New System.Drawing.Point(147, 273)
        Me.btnOk.Name = Global.Mp3TagExpress.LocalizedStrings.GetString(1479164103)
        Me.btnOk.Size = New System.Drawing.Size(64, 23)
        Me.btnOk.TabIndex = 6
        Me.btnOk.Text = Global.Mp3TagExpress.LocalizedStrings.GetString(1479164147)
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.btnDeleteTerm)
        Me.GroupBox1.Controls.Add(Me.btnEditTerm)
        Me.GroupBox1.Controls.Add(Me.btnAddTerm)
        Me.GroupBox1.Controls.Add(Me.lvReplacementTerms)
        Me.GroupBox1.Font = New System.Drawing.Font(Global.Mp3TagExpress.LocalizedStrings.GetString(1479156174), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 51)
        Me.GroupBox1.Name = Global.Mp3TagExpress.LocalizedStrings.GetString(1479168185)
        Me.GroupBox1.Size = New System.Drawing.Size(413, 213)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = Global.Mp3TagExpress.LocalizedStrings.GetString(1479174482)
        '
        'btnDeleteTerm
        '
        Me.btnDeleteTerm.Image = CType(resources.GetObject(Global.Mp3TagExpress.LocalizedStrings.GetString(1479174525)), System.Drawing.Image)
        Me.btnDeleteTerm.Location = New System.Drawing.Point(8, 95)
        Me.btnDeleteTerm.Name = Global.Mp3TagExpress.LocalizedStrings.GetString(1479174299)
        Me.btnDeleteTerm.Size = New System.Drawing.Size(36, 32)
        Me.btnDeleteTerm.TabIndex = 3
        Me.btnDeleteTerm.UseVisualStyleBackColor = True
        '
        'btnEditTerm
        '
        Me.btnEditTerm.Image = CType(Global.DrawingResources.TagArtworkArrowDownGrey, System.Drawing.Image)
        Me.btnEditTerm.Location = New System.Drawing.Point(8, 57)
        Me.btnEditTerm.Name = Global.Mp3TagExpress.LocalizedStrings.GetString(1479174287)
        Me.btnEditTerm.Size = New System.Drawing.Size(36, 32)
        Me.btnEditTerm.TabIndex = 2
        Me.btnEditTerm.UseVisualStyleBackColor = True
        '
        'btnAddTerm
        '
        Me.btnAddTerm.Image = CType(Global.DrawingResources.TagArtworkArrowUpGrey, System.Drawing.Image)
        Me.btnAddTerm.Location = New System.Drawing.Point(8, 19)
        Me.btnAddTerm.Name = Global.Mp3TagExpress.LocalizedStrings.GetString(1479174333)
        Me.btnAddTerm.Size = New System.Drawing.Size(36, 32)
        Me.btnAddTerm.TabIndex = 1
        Me.btnAddTerm.UseVisualStyleBackColor = True
        '
        'lvReplacementTerms
        '
        Me.lvReplacementTerms.CheckBoxes = True
        Me.lvReplacementTerms.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colValueToReplace, Me.colReplacementValue})
        Me.lvReplacementTerms.FullRowSelect = True
        Me.lvReplacementTerms.HideSelection = False
        Me.lvReplacementTerms.Location = New System.Drawing.Point(50, 19)
        Me.lvReplacementTerms.MultiSelect = False
        Me.lvReplacementTerms.Name = Global.Mp3TagExpress.LocalizedStrings.GetString(1479174306)
        Me.lvReplacementTerms.Size = New System.Drawing.Size(352, 182)
        Me.lvReplacementTerms.TabIndex = 4
        Me.lvReplacementTerms.UseCompatibleStateImageBehavior = False
        Me.lvReplacementTerms.View = System.Windows.Forms.View.Details
        '
        'colValueToReplace
        '
        Me.colValueToReplace.Text = Global.Mp3TagExpress.LocalizedStrings.GetString(1479174766)
        Me.colValueToReplace.Width = 160
        '
        'colReplacementValue
        '
        Me.colReplacementValue.Text = Global.Mp3TagExpress.LocalizedStrings.GetString(1479174750)
        Me.colReplacementValue.Width = 169
        '
        'frmDictionaryReplace
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(437, 305)
        Me.Controls.Add(Me.grdPnlBackground)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = Global.Mp3TagExpress.LocalizedStrings.GetString(1479174246)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = Global.Mp3TagExpress.LocalizedStrings.GetString(1479174029)
        Me.grdPnlBackground.ResumeLayout(false)
        Me.grdPnlBackground.PerformLayout
        Me.GroupBox1.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents grdPnlBackground As Mp3TagExpress.GradientPanel
    Friend WithEvents chkReplaceInFileName As System.Windows.Forms.CheckBox
    Friend WithEvents chkReplaceInTitle As System.Windows.Forms.CheckBox
    Friend WithEvents chkReplaceInAlbum As System.Windows.Forms.CheckBox
    Friend WithEvents chkReplaceInArtist As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnAddTerm As System.Windows.Forms.Button
    Friend WithEvents lvReplacementTerms As System.Windows.Forms.ListView
    Friend WithEvents btnDeleteTerm As System.Windows.Forms.Button
    Friend WithEvents btnEditTerm As System.Windows.Forms.Button
    Friend WithEvents colValueToReplace As System.Windows.Forms.ColumnHeader
    Friend WithEvents colReplacementValue As System.Windows.Forms.ColumnHeader
End Class
