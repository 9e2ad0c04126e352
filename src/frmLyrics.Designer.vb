<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLyrics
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLyrics))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.tsbtnLyricsClose = New System.Windows.Forms.ToolStripDropDownButton
        Me.tsbtnLyricsSave = New System.Windows.Forms.ToolStripDropDownButton
        Me.tsbtnLyricsSelectFont = New System.Windows.Forms.ToolStripDropDownButton
        Me.tsbtnLyricsPrint = New System.Windows.Forms.ToolStripDropDownButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbtnPlaylistLyrics = New System.Windows.Forms.ToolStripDropDownButton
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.tsslStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.RichTextBoxPrintCtrl1 = New PrintableRichTextBox
        Me.FontPickerDialog = New System.Windows.Forms.FontDialog
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.ctxsLyrics = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxMnuItmCopyLyrics = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxMnuItmPasteLyrics = New System.Windows.Forms.ToolStripMenuItem
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.grdPnlAudioLibraryBackground = New GradientLabelPanel
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnAudioLibraryZapDatabase = New System.Windows.Forms.Button
        Me.btnLookupLyrics = New System.Windows.Forms.Button
        Me.btnTestAddRecord = New System.Windows.Forms.Button
        Me.txtArtist = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.ctxsLyrics.SuspendLayout()
        Me.grdPnlAudioLibraryBackground.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AllowItemReorder = True
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnLyricsClose, Me.tsbtnLyricsSave, Me.tsbtnLyricsSelectFont, Me.tsbtnLyricsPrint, Me.ToolStripSeparator5, Me.tsbtnPlaylistLyrics})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.Size = New System.Drawing.Size(634, 38)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbtnLyricsClose
        '
        Me.tsbtnLyricsClose.AutoToolTip = False
        Me.tsbtnLyricsClose.Image = CType(UiResources.GetBitmap6(), System.Drawing.Image)
        Me.tsbtnLyricsClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnLyricsClose.Name = "tsbtnLyricsClose"
        Me.tsbtnLyricsClose.ShowDropDownArrow = False
        Me.tsbtnLyricsClose.Size = New System.Drawing.Size(40, 35)
        Me.tsbtnLyricsClose.Text = "Close"
        Me.tsbtnLyricsClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbtnLyricsSave
        '
        Me.tsbtnLyricsSave.AutoToolTip = False
        Me.tsbtnLyricsSave.Image = CType(UiResources.GetBitmap32(), System.Drawing.Image)
        Me.tsbtnLyricsSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnLyricsSave.Name = "tsbtnLyricsSave"
        Me.tsbtnLyricsSave.ShowDropDownArrow = False
        Me.tsbtnLyricsSave.Size = New System.Drawing.Size(35, 35)
        Me.tsbtnLyricsSave.Text = "Save"
        Me.tsbtnLyricsSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbtnLyricsSelectFont
        '
        Me.tsbtnLyricsSelectFont.AutoToolTip = False
        Me.tsbtnLyricsSelectFont.Image = CType(UiResources.GetBitmap14(), System.Drawing.Image)
        Me.tsbtnLyricsSelectFont.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnLyricsSelectFont.Name = "tsbtnLyricsSelectFont"
        Me.tsbtnLyricsSelectFont.ShowDropDownArrow = False
        Me.tsbtnLyricsSelectFont.Size = New System.Drawing.Size(35, 35)
        Me.tsbtnLyricsSelectFont.Text = "Font"
        Me.tsbtnLyricsSelectFont.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbtnLyricsPrint
        '
        Me.tsbtnLyricsPrint.AutoToolTip = False
        Me.tsbtnLyricsPrint.Image = CType(UiResources.GetBitmap26(), System.Drawing.Image)
        Me.tsbtnLyricsPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnLyricsPrint.Name = "tsbtnLyricsPrint"
        Me.tsbtnLyricsPrint.ShowDropDownArrow = False
        Me.tsbtnLyricsPrint.Size = New System.Drawing.Size(36, 35)
        Me.tsbtnLyricsPrint.Text = "Print"
        Me.tsbtnLyricsPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.AutoSize = False
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 37)
        '
        'tsbtnPlaylistLyrics
        '
        Me.tsbtnPlaylistLyrics.AutoToolTip = False
        Me.tsbtnPlaylistLyrics.Image = CType(UiResources.GetBitmap17(), System.Drawing.Image)
        Me.tsbtnPlaylistLyrics.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnPlaylistLyrics.Name = "tsbtnPlaylistLyrics"
        Me.tsbtnPlaylistLyrics.ShowDropDownArrow = False
        Me.tsbtnPlaylistLyrics.Size = New System.Drawing.Size(41, 35)
        Me.tsbtnPlaylistLyrics.Text = "Lyrics"
        Me.tsbtnPlaylistLyrics.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbtnPlaylistLyrics.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslStatus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 590)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(634, 22)
        Me.StatusStrip1.TabIndex = 55
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tsslStatus
        '
        Me.tsslStatus.Name = "tsslStatus"
        Me.tsslStatus.Size = New System.Drawing.Size(0, 17)
        '
        'RichTextBoxPrintCtrl1
        '
        Me.RichTextBoxPrintCtrl1.AcceptsTab = True
        Me.RichTextBoxPrintCtrl1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.RichTextBoxPrintCtrl1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.RichTextBoxPrintCtrl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBoxPrintCtrl1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBoxPrintCtrl1.ForeColor = System.Drawing.Color.Black
        Me.RichTextBoxPrintCtrl1.Location = New System.Drawing.Point(0, 75)
        Me.RichTextBoxPrintCtrl1.Name = "RichTextBoxPrintCtrl1"
        Me.RichTextBoxPrintCtrl1.Size = New System.Drawing.Size(634, 515)
        Me.RichTextBoxPrintCtrl1.TabIndex = 3
        Me.RichTextBoxPrintCtrl1.Text = ""
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'ctxsLyrics
        '
        Me.ctxsLyrics.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxMnuItmCopyLyrics, Me.ctxMnuItmPasteLyrics})
        Me.ctxsLyrics.Name = "ctxsLyrics"
        Me.ctxsLyrics.Size = New System.Drawing.Size(136, 48)
        '
        'ctxMnuItmCopyLyrics
        '
        Me.ctxMnuItmCopyLyrics.Name = "ctxMnuItmCopyLyrics"
        Me.ctxMnuItmCopyLyrics.Size = New System.Drawing.Size(135, 22)
        Me.ctxMnuItmCopyLyrics.Text = "Copy All"
        '
        'ctxMnuItmPasteLyrics
        '
        Me.ctxMnuItmPasteLyrics.Name = "ctxMnuItmPasteLyrics"
        Me.ctxMnuItmPasteLyrics.Size = New System.Drawing.Size(135, 22)
        Me.ctxMnuItmPasteLyrics.Text = "Paste All"
        '
        'PageSetupDialog1
        '
        Me.PageSetupDialog1.Document = Me.PrintDocument1
        '
        'PrintDialog1
        '
        Me.PrintDialog1.Document = Me.PrintDocument1
        Me.PrintDialog1.UseEXDialog = True
        '
        'grdPnlAudioLibraryBackground
        '
        Me.grdPnlAudioLibraryBackground.BackColor = System.Drawing.Color.Silver
        Me.grdPnlAudioLibraryBackground.SetText("")
        Me.grdPnlAudioLibraryBackground.SetTextColor(System.Drawing.Color.Silver)
        Me.grdPnlAudioLibraryBackground.SetTextFont(New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))
        Me.grdPnlAudioLibraryBackground.SetTextOffsetY(0)
        Me.grdPnlAudioLibraryBackground.Controls.Add(Me.txtTitle)
        Me.grdPnlAudioLibraryBackground.Controls.Add(Me.Label2)
        Me.grdPnlAudioLibraryBackground.Controls.Add(Me.btnAudioLibraryZapDatabase)
        Me.grdPnlAudioLibraryBackground.Controls.Add(Me.btnLookupLyrics)
        Me.grdPnlAudioLibraryBackground.Controls.Add(Me.btnTestAddRecord)
        Me.grdPnlAudioLibraryBackground.Controls.Add(Me.txtArtist)
        Me.grdPnlAudioLibraryBackground.Controls.Add(Me.Label1)
        Me.grdPnlAudioLibraryBackground.Dock = System.Windows.Forms.DockStyle.Top
        Me.grdPnlAudioLibraryBackground.ForeColor = System.Drawing.Color.DarkGray
        Me.grdPnlAudioLibraryBackground.SetGradientAngle(90.0!)
        Me.grdPnlAudioLibraryBackground.SetLayoutSuspended(False)
        Me.grdPnlAudioLibraryBackground.Location = New System.Drawing.Point(0, 38)
        Me.grdPnlAudioLibraryBackground.Name = "grdPnlAudioLibraryBackground"
        Me.grdPnlAudioLibraryBackground.Size = New System.Drawing.Size(634, 37)
        Me.grdPnlAudioLibraryBackground.TabIndex = 2
        '
        'txtTitle
        '
        Me.txtTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitle.Location = New System.Drawing.Point(366, 8)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(261, 22)
        Me.txtTitle.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(324, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(28, 13)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Title"
        '
        'btnAudioLibraryZapDatabase
        '
        Me.btnAudioLibraryZapDatabase.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAudioLibraryZapDatabase.Location = New System.Drawing.Point(795, 9)
        Me.btnAudioLibraryZapDatabase.Name = "btnAudioLibraryZapDatabase"
        Me.btnAudioLibraryZapDatabase.Size = New System.Drawing.Size(90, 23)
        Me.btnAudioLibraryZapDatabase.TabIndex = 18
        Me.btnAudioLibraryZapDatabase.Text = "Save Lyrics"
        Me.btnAudioLibraryZapDatabase.UseVisualStyleBackColor = True
        '
        'btnLookupLyrics
        '
        Me.btnLookupLyrics.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLookupLyrics.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnLookupLyrics.Location = New System.Drawing.Point(8, 7)
        Me.btnLookupLyrics.Name = "btnLookupLyrics"
        Me.btnLookupLyrics.Size = New System.Drawing.Size(67, 23)
        Me.btnLookupLyrics.TabIndex = 1
        Me.btnLookupLyrics.Text = "Lookup"
        Me.ToolTip1.SetToolTip(Me.btnLookupLyrics, "Lookup")
        Me.btnLookupLyrics.UseVisualStyleBackColor = True
        '
        'btnTestAddRecord
        '
        Me.btnTestAddRecord.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnTestAddRecord.Location = New System.Drawing.Point(891, 9)
        Me.btnTestAddRecord.Name = "btnTestAddRecord"
        Me.btnTestAddRecord.Size = New System.Drawing.Size(137, 23)
        Me.btnTestAddRecord.TabIndex = 15
        Me.btnTestAddRecord.Text = "Add Record"
        Me.btnTestAddRecord.UseVisualStyleBackColor = True
        Me.btnTestAddRecord.Visible = False
        '
        'txtArtist
        '
        Me.txtArtist.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtArtist.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtArtist.Location = New System.Drawing.Point(123, 8)
        Me.txtArtist.Name = "txtArtist"
        Me.txtArtist.Size = New System.Drawing.Size(189, 22)
        Me.txtArtist.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(81, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Artist"
        '
        'frmLyrics
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(634, 612)
        Me.Controls.Add(Me.RichTextBoxPrintCtrl1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.grdPnlAudioLibraryBackground)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "frmLyrics"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Lyrics Viewer"
        Me.TopMost = True
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ctxsLyrics.ResumeLayout(False)
        Me.grdPnlAudioLibraryBackground.ResumeLayout(False)
        Me.grdPnlAudioLibraryBackground.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbtnLyricsClose As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsbtnLyricsSave As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsbtnLyricsSelectFont As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsbtnLyricsPrint As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbtnPlaylistLyrics As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents grdPnlAudioLibraryBackground As GradientLabelPanel
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnAudioLibraryZapDatabase As System.Windows.Forms.Button
    Friend WithEvents btnLookupLyrics As System.Windows.Forms.Button
    Friend WithEvents btnTestAddRecord As System.Windows.Forms.Button
    Friend WithEvents txtArtist As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents RichTextBoxPrintCtrl1 As PrintableRichTextBox
    Friend WithEvents FontPickerDialog As System.Windows.Forms.FontDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents ctxsLyrics As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ctxMnuItmCopyLyrics As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxMnuItmPasteLyrics As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
