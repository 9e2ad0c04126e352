<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFileLoadException
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If components IsNot Nothing Then
                    components.Dispose()
                End If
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFileLoadException))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbtnLyricsClose = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsbtnLyricsSave = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsbtnLyricsSelectFont = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsbtnLyricsPrint = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbtnPlaylistLyrics = New System.Windows.Forms.ToolStripDropDownButton()
        Me.RichTextBoxPrintCtrl1 = New PrintableRichTextBox()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.FontPickerDialog = New System.Windows.Forms.FontDialog()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ToolStrip1.SuspendLayout()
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
        Me.ToolStrip1.Size = New System.Drawing.Size(1008, 38)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbtnLyricsClose
        '
        Me.tsbtnLyricsClose.AutoToolTip = False
        Me.tsbtnLyricsClose.Image = CType(DrawingResources.cross_script, System.Drawing.Image)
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
        Me.tsbtnLyricsSave.Image = CType(DrawingResources.SaveHS, System.Drawing.Image)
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
        Me.tsbtnLyricsSelectFont.Image = CType(DrawingResources.font, System.Drawing.Image)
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
        Me.tsbtnLyricsPrint.Image = CType(DrawingResources.printer_blue, System.Drawing.Image)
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
        Me.tsbtnPlaylistLyrics.Image = CType(DrawingResources.MusicSMS, System.Drawing.Image)
        Me.tsbtnPlaylistLyrics.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnPlaylistLyrics.Name = "tsbtnPlaylistLyrics"
        Me.tsbtnPlaylistLyrics.ShowDropDownArrow = False
        Me.tsbtnPlaylistLyrics.Size = New System.Drawing.Size(41, 35)
        Me.tsbtnPlaylistLyrics.Text = "View"
        Me.tsbtnPlaylistLyrics.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbtnPlaylistLyrics.Visible = False
        '
        'RichTextBoxPrintCtrl1
        '
        Me.RichTextBoxPrintCtrl1.AcceptsTab = True
        Me.RichTextBoxPrintCtrl1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RichTextBoxPrintCtrl1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.RichTextBoxPrintCtrl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBoxPrintCtrl1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBoxPrintCtrl1.ForeColor = System.Drawing.Color.Black
        Me.RichTextBoxPrintCtrl1.Location = New System.Drawing.Point(0, 38)
        Me.RichTextBoxPrintCtrl1.Name = "RichTextBoxPrintCtrl1"
        Me.RichTextBoxPrintCtrl1.ReadOnly = True
        Me.RichTextBoxPrintCtrl1.Size = New System.Drawing.Size(1008, 624)
        Me.RichTextBoxPrintCtrl1.TabIndex = 4
        Me.RichTextBoxPrintCtrl1.Text = ""
        '
        'PrintDialog1
        '
        Me.PrintDialog1.Document = Me.PrintDocument1
        Me.PrintDialog1.UseEXDialog = True
        '
        'PageSetupDialog1
        '
        Me.PageSetupDialog1.Document = Me.PrintDocument1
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
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.FileName = "Lyrics"
        '
        'frmFileLoadException
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 662)
        Me.Controls.Add(Me.RichTextBoxPrintCtrl1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "frmFileLoadException"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "File Load Exceptions"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbtnLyricsClose As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsbtnLyricsSave As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsbtnLyricsSelectFont As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsbtnLyricsPrint As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbtnPlaylistLyrics As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents RichTextBoxPrintCtrl1 As PrintableRichTextBox
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents FontPickerDialog As System.Windows.Forms.FontDialog
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
