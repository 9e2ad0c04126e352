<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TextPrintForm
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TextPrintForm))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbtnClose = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsbtnSaveTracksList = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsbtnSelectFont = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsbtnPrint = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.RichTextBoxPrintCtrl1 = New PrintableRichTextBox()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.FontPickerDialog = New System.Windows.Forms.FontDialog()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AllowItemReorder = True
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnClose, Me.tsbtnSaveTracksList, Me.tsbtnSelectFont, Me.tsbtnPrint, Me.ToolStripSeparator5})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.Size = New System.Drawing.Size(481, 38)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbtnClose
        '
        Me.tsbtnClose.AutoToolTip = False
        Me.tsbtnClose.Image = ImageResources.LoadImage1()
        Me.tsbtnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnClose.Name = "tsbtnClose"
        Me.tsbtnClose.ShowDropDownArrow = False
        Me.tsbtnClose.Size = New System.Drawing.Size(40, 35)
        Me.tsbtnClose.Text = "Close"
        Me.tsbtnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbtnSaveTracksList
        '
        Me.tsbtnSaveTracksList.AutoToolTip = False
        Me.tsbtnSaveTracksList.Image = CType(resources.GetObject("tsbtnSaveTracksList.Image"), System.Drawing.Image)
        Me.tsbtnSaveTracksList.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnSaveTracksList.Name = "tsbtnSaveTracksList"
        Me.tsbtnSaveTracksList.ShowDropDownArrow = False
        Me.tsbtnSaveTracksList.Size = New System.Drawing.Size(35, 35)
        Me.tsbtnSaveTracksList.Text = "Save"
        Me.tsbtnSaveTracksList.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbtnSaveTracksList.Visible = False
        '
        'tsbtnSelectFont
        '
        Me.tsbtnSelectFont.AutoToolTip = False
        Me.tsbtnSelectFont.Image = ImageResources.LoadImage6()
        Me.tsbtnSelectFont.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnSelectFont.Name = "tsbtnSelectFont"
        Me.tsbtnSelectFont.ShowDropDownArrow = False
        Me.tsbtnSelectFont.Size = New System.Drawing.Size(35, 35)
        Me.tsbtnSelectFont.Text = "Font"
        Me.tsbtnSelectFont.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbtnPrint
        '
        Me.tsbtnPrint.AutoToolTip = False
        Me.tsbtnPrint.Image = ImageResources.LoadImage16()
        Me.tsbtnPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnPrint.Name = "tsbtnPrint"
        Me.tsbtnPrint.ShowDropDownArrow = False
        Me.tsbtnPrint.Size = New System.Drawing.Size(36, 35)
        Me.tsbtnPrint.Text = "Print"
        Me.tsbtnPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.AutoSize = False
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 37)
        '
        'RichTextBoxPrintCtrl1
        '
        Me.RichTextBoxPrintCtrl1.AcceptsTab = True
        Me.RichTextBoxPrintCtrl1.BackColor = System.Drawing.Color.White
        Me.RichTextBoxPrintCtrl1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.RichTextBoxPrintCtrl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBoxPrintCtrl1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBoxPrintCtrl1.ForeColor = System.Drawing.Color.Black
        Me.RichTextBoxPrintCtrl1.Location = New System.Drawing.Point(0, 38)
        Me.RichTextBoxPrintCtrl1.Name = "RichTextBoxPrintCtrl1"
        Me.RichTextBoxPrintCtrl1.Size = New System.Drawing.Size(481, 480)
        Me.RichTextBoxPrintCtrl1.TabIndex = 4
        Me.RichTextBoxPrintCtrl1.Text = String.Empty
        '
        'PrintDialog1
        '
        Me.PrintDialog1.Document = Me.PrintDocument1
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintDocument1
        '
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
        'TextPrintForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(481, 518)
        Me.Controls.Add(Me.RichTextBoxPrintCtrl1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "ShowFontForm"
        Me.Text = "ShowFontForm"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbtnClose As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsbtnSaveTracksList As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsbtnSelectFont As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsbtnPrint As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RichTextBoxPrintCtrl1 As PrintableRichTextBox
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents FontPickerDialog As System.Windows.Forms.FontDialog
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
End Class
