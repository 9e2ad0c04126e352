<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExportToCSV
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
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"user@home.example", "Email from home"}, -1, System.Drawing.Color.Empty, System.Drawing.SystemColors.Window, Nothing)
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"user@work.example", "Email from work"}, -1)
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"test@mail.example", "This is a test address"}, -1)
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"543643636349561340", "From home"}, -1)
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"939485939483948394", "From work"}, -1)
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Pinecrest", "From Florida"}, -1)
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Robin", "son"}, -1, System.Drawing.Color.Empty, System.Drawing.SystemColors.Window, Nothing)
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Big Brain", "Yeah Big Brain"}, -1)
        Dim ListViewItem9 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"project@mail.example", "Project"}, -1)
        Dim ListViewItem10 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Work", "Whatever"}, -1)
        Dim ListViewItem11 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Work", "What"}, -1)
        Dim ListViewItem12 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"website", "This is a test"}, -1)
        Dim ListViewItem13 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Critical", ""}, -1)
        Dim ListViewItem14 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"NewBankAcc12", "This is a test"}, -1)
        Dim ListViewItem15 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Blueberrypink", "A favorite food"}, -1)
        Dim ListViewItem16 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Egypt", "These are the pyramids"}, -1)
        Dim ListViewItem17 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Germany", "A beautiful city"}, -1)
        Dim ListViewItem18 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Work", "Phone #"}, -1)
        Dim ListViewItem19 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Work", "Pager #"}, -1)
        Dim ListViewItem20 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Work", "Fax #"}, -1)
        Dim ListViewItem21 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Work", "Cell phone"}, -1)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cboEncoding = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboSepChar = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtExportCSVFileName = New System.Windows.Forms.TextBox
        Me.btnExport = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.tspbExportProgress = New System.Windows.Forms.ToolStripProgressBar
        Me.tsslStat = New System.Windows.Forms.ToolStripStatusLabel
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.ctxsCSVExportOptions = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxsSelectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxsSelectNone = New System.Windows.Forms.ToolStripMenuItem
        Me.ListViewCSVColumns = New CheckedListView
        Me.colColumnName = New System.Windows.Forms.ColumnHeader
        Me.colColumnDescription = New System.Windows.Forms.ColumnHeader
        Me.Panel1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.ctxsCSVExportOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Silver
        Me.Panel1.Controls.Add(Me.cboEncoding)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.cboSepChar)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtExportCSVFileName)
        Me.Panel1.Controls.Add(Me.btnExport)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(375, 107)
        Me.Panel1.TabIndex = 3
        '
        'cboEncoding
        '
        Me.cboEncoding.FormattingEnabled = True
        Me.cboEncoding.Items.AddRange(New Object() {"ASCII", "UTF-7", "UTF-8", "UTF-32", "Unicode (UTF-16)", "Default"})
        Me.cboEncoding.Location = New System.Drawing.Point(233, 34)
        Me.cboEncoding.Name = "cboEncoding"
        Me.cboEncoding.Size = New System.Drawing.Size(136, 21)
        Me.cboEncoding.TabIndex = 3
        Me.cboEncoding.Text = "ASCII"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(173, 37)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Encoding:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(350, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "If the destination directory already has a file with this name the will be replac" & _
            "ed..."
        '
        'cboSepChar
        '
        Me.cboSepChar.FormattingEnabled = True
        Me.cboSepChar.Items.AddRange(New Object() {",", vbTab, ";"})
        Me.cboSepChar.Location = New System.Drawing.Point(67, 34)
        Me.cboSepChar.Name = "cboSepChar"
        Me.cboSepChar.Size = New System.Drawing.Size(100, 21)
        Me.cboSepChar.TabIndex = 2
        Me.cboSepChar.Text = ","
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Separator:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "user@home.example"
        '
        'txtExportCSVFileName
        '
        Me.txtExportCSVFileName.Location = New System.Drawing.Point(67, 8)
        Me.txtExportCSVFileName.Name = "txtExportCSVFileName"
        Me.txtExportCSVFileName.Size = New System.Drawing.Size(302, 20)
        Me.txtExportCSVFileName.TabIndex = 1
        '
        'btnExport
        '
        Me.btnExport.Location = New System.Drawing.Point(7, 61)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(75, 23)
        Me.btnExport.TabIndex = 4
        Me.btnExport.Text = "Export"
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(88, 61)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tspbExportProgress, Me.tsslStat})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 536)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(375, 22)
        Me.StatusStrip1.TabIndex = 6
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tspbExportProgress
        '
        Me.tspbExportProgress.Name = "tspbExportProgress"
        Me.tspbExportProgress.Size = New System.Drawing.Size(100, 16)
        Me.tspbExportProgress.Visible = False
        '
        'tsslStat
        '
        Me.tsslStat.Name = "tsslStat"
        Me.tsslStat.Size = New System.Drawing.Size(42, 17)
        Me.tsslStat.Text = "Ready"
        Me.tsslStat.Visible = False
        '
        'ctxsCSVExportOptions
        '
        Me.ctxsCSVExportOptions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxsSelectAll, Me.ctxsSelectNone})
        Me.ctxsCSVExportOptions.Name = "ctxsCSVExportOptions"
        Me.ctxsCSVExportOptions.Size = New System.Drawing.Size(138, 48)
        '
        'ctxsSelectAll
        '
        Me.ctxsSelectAll.Name = "ctxsSelectAll"
        Me.ctxsSelectAll.Size = New System.Drawing.Size(137, 22)
        Me.ctxsSelectAll.Text = "Select All"
        '
        'ctxsSelectNone
        '
        Me.ctxsSelectNone.Name = "ctxsSelectNone"
        Me.ctxsSelectNone.Size = New System.Drawing.Size(137, 22)
        Me.ctxsSelectNone.Text = "Select None"
        '
        'ListViewCSVColumns
        '
        Me.ListViewCSVColumns.AllowDrop = True
        Me.ListViewCSVColumns.BackColor = System.Drawing.SystemColors.Window
        Me.ListViewCSVColumns.CheckBoxes = True
        Me.ListViewCSVColumns.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colColumnName, Me.colColumnDescription})
        Me.ListViewCSVColumns.ContextMenuStrip = Me.ctxsCSVExportOptions
        Me.ListViewCSVColumns.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListViewCSVColumns.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListViewCSVColumns.FullRowSelect = True
        Me.ListViewCSVColumns.GridLines = True
        Me.ListViewCSVColumns.HeaderCheckBox = False
        ListViewItem1.Checked = True
        ListViewItem1.StateImageIndex = 1
        ListViewItem1.Tag = "1"
        ListViewItem2.Checked = True
        ListViewItem2.StateImageIndex = 1
        ListViewItem2.Tag = "2"
        ListViewItem3.Checked = True
        ListViewItem3.StateImageIndex = 1
        ListViewItem4.Checked = True
        ListViewItem4.StateImageIndex = 1
        ListViewItem4.Tag = "4"
        ListViewItem5.Checked = True
        ListViewItem5.StateImageIndex = 1
        ListViewItem5.Tag = "5"
        ListViewItem6.Checked = True
        ListViewItem6.StateImageIndex = 1
        ListViewItem6.Tag = "6"
        ListViewItem7.Checked = True
        ListViewItem7.StateImageIndex = 1
        ListViewItem7.Tag = "7"
        ListViewItem8.Checked = True
        ListViewItem8.StateImageIndex = 1
        ListViewItem8.Tag = "8"
        ListViewItem9.Checked = True
        ListViewItem9.StateImageIndex = 1
        ListViewItem9.Tag = "9"
        ListViewItem10.Checked = True
        ListViewItem10.StateImageIndex = 1
        ListViewItem10.Tag = "10"
        ListViewItem11.Checked = True
        ListViewItem11.StateImageIndex = 1
        ListViewItem11.Tag = "11"
        ListViewItem12.Checked = True
        ListViewItem12.StateImageIndex = 1
        ListViewItem12.Tag = "12"
        ListViewItem13.Checked = True
        ListViewItem13.StateImageIndex = 1
        ListViewItem13.Tag = "13"
        ListViewItem14.Checked = True
        ListViewItem14.StateImageIndex = 1
        ListViewItem14.Tag = "14"
        ListViewItem15.Checked = True
        ListViewItem15.StateImageIndex = 1
        ListViewItem15.Tag = "15"
        ListViewItem16.Checked = True
        ListViewItem16.StateImageIndex = 1
        ListViewItem16.Tag = "16"
        ListViewItem17.Checked = True
        ListViewItem17.StateImageIndex = 1
        ListViewItem17.Tag = "17"
        ListViewItem18.Checked = True
        ListViewItem18.StateImageIndex = 1
        ListViewItem18.Tag = "18"
        ListViewItem19.Checked = True
        ListViewItem19.StateImageIndex = 1
        ListViewItem19.Tag = "19"
        ListViewItem20.Checked = True
        ListViewItem20.StateImageIndex = 1
        ListViewItem20.Tag = "20"
        ListViewItem21.Checked = True
        ListViewItem21.StateImageIndex = 1
        ListViewItem21.Tag = "21"
        Me.ListViewCSVColumns.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6, ListViewItem7, ListViewItem8, ListViewItem9, ListViewItem10, ListViewItem11, ListViewItem12, ListViewItem13, ListViewItem14, ListViewItem15, ListViewItem16, ListViewItem17, ListViewItem18, ListViewItem19, ListViewItem20, ListViewItem21})
        Me.ListViewCSVColumns.Location = New System.Drawing.Point(0, 107)
        Me.ListViewCSVColumns.Name = "ListViewCSVColumns"
        Me.ListViewCSVColumns.RowPadding = 0
        Me.ListViewCSVColumns.ShowDragMarker = False
        Me.ListViewCSVColumns.Size = New System.Drawing.Size(375, 451)
        Me.ListViewCSVColumns.TabIndex = 5
        Me.ListViewCSVColumns.UseCompatibleStateImageBehavior = False
        Me.ListViewCSVColumns.View = System.Windows.Forms.View.Details
        '
        'colColumnName
        '
        Me.colColumnName.Text = "Column Name"
        Me.colColumnName.Width = 113
        '
        'colColumnDescription
        '
        Me.colColumnDescription.Text = "Description"
        Me.colColumnDescription.Width = 258
        '
        'frmExportToCSV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(375, 558)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ListViewCSVColumns)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmExportToCSV"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Export to CSV"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ctxsCSVExportOptions.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents ListViewCSVColumns As CheckedListView
    Friend WithEvents colColumnName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colColumnDescription As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtExportCSVFileName As System.Windows.Forms.TextBox
    Friend WithEvents cboSepChar As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslStat As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tspbExportProgress As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ctxsCSVExportOptions As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ctxsSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxsSelectNone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboEncoding As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label

End Class
