<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectionState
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
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tpAlbum = New System.Windows.Forms.TabPage()
        Me.splitMain = New System.Windows.Forms.SplitContainer()
        Me.lvTracks = New System.Windows.Forms.ListView()
        Me.colNumber = New System.Windows.Forms.ColumnHeader()
        Me.colTitle = New System.Windows.Forms.ColumnHeader()
        Me.colCredit = New System.Windows.Forms.ColumnHeader()
        Me.picCover = New System.Windows.Forms.PictureBox()
        Me.searchPanel = New System.Windows.Forms.Panel()
        Me.lblArtist = New System.Windows.Forms.Label()
        Me.txtArtist = New System.Windows.Forms.TextBox()
        Me.lblAlbum = New System.Windows.Forms.Label()
        Me.txtAlbum = New System.Windows.Forms.TextBox()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.tpOptions = New System.Windows.Forms.TabPage()
        Me.chkMatchTracks = New System.Windows.Forms.CheckBox()
        Me.chkSetTagsToFiles = New System.Windows.Forms.CheckBox()
        Me.buttonPanel = New System.Windows.Forms.Panel()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.tabMain.SuspendLayout()
        Me.tpAlbum.SuspendLayout()
        Me.splitMain.Panel1.SuspendLayout()
        Me.splitMain.Panel2.SuspendLayout()
        Me.splitMain.SuspendLayout()
        CType(Me.picCover, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.searchPanel.SuspendLayout()
        Me.tpOptions.SuspendLayout()
        Me.buttonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tpAlbum)
        Me.tabMain.Controls.Add(Me.tpOptions)
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMain.Name = "tabMain"
        Me.tabMain.TabIndex = 0
        '
        'tpAlbum
        '
        Me.tpAlbum.Controls.Add(Me.splitMain)
        Me.tpAlbum.Controls.Add(Me.searchPanel)
        Me.tpAlbum.Name = "tpAlbum"
        Me.tpAlbum.TabIndex = 0
        Me.tpAlbum.Text = "Album"
        '
        'splitMain
        '
        Me.splitMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitMain.Name = "splitMain"
        Me.splitMain.Orientation = System.Windows.Forms.Orientation.Vertical
        '
        'splitMain.Panel1
        '
        Me.splitMain.Panel1.Controls.Add(Me.lvTracks)
        '
        'splitMain.Panel2
        '
        Me.splitMain.Panel2.Controls.Add(Me.picCover)
        Me.splitMain.TabIndex = 1
        '
        'lvTracks
        '
        Me.lvTracks.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colNumber, Me.colTitle, Me.colCredit})
        Me.lvTracks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvTracks.FullRowSelect = True
        Me.lvTracks.HideSelection = False
        Me.lvTracks.Name = "lvTracks"
        Me.lvTracks.TabIndex = 0
        Me.lvTracks.View = System.Windows.Forms.View.Details
        '
        'colNumber
        '
        Me.colNumber.Text = "#"
        Me.colNumber.Width = 35
        '
        'colTitle
        '
        Me.colTitle.Text = "Title"
        Me.colTitle.Width = 200
        '
        'colCredit
        '
        Me.colCredit.Text = "Credit"
        Me.colCredit.Width = 120
        '
        'picCover
        '
        Me.picCover.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picCover.Name = "picCover"
        Me.picCover.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCover.TabIndex = 0
        Me.picCover.TabStop = False
        '
        'searchPanel
        '
        Me.searchPanel.Controls.Add(Me.lblArtist)
        Me.searchPanel.Controls.Add(Me.txtArtist)
        Me.searchPanel.Controls.Add(Me.lblAlbum)
        Me.searchPanel.Controls.Add(Me.txtAlbum)
        Me.searchPanel.Controls.Add(Me.btnSearch)
        Me.searchPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.searchPanel.Name = "searchPanel"
        Me.searchPanel.Size = New System.Drawing.Size(536, 32)
        Me.searchPanel.TabIndex = 0
        '
        'lblArtist
        '
        Me.lblArtist.Location = New System.Drawing.Point(4, 8)
        Me.lblArtist.Name = "lblArtist"
        Me.lblArtist.Size = New System.Drawing.Size(50, 20)
        Me.lblArtist.TabIndex = 0
        Me.lblArtist.Text = "Artist:"
        '
        'txtArtist
        '
        Me.txtArtist.Location = New System.Drawing.Point(56, 4)
        Me.txtArtist.Name = "txtArtist"
        Me.txtArtist.Size = New System.Drawing.Size(170, 22)
        Me.txtArtist.TabIndex = 1
        '
        'lblAlbum
        '
        Me.lblAlbum.Location = New System.Drawing.Point(234, 8)
        Me.lblAlbum.Name = "lblAlbum"
        Me.lblAlbum.Size = New System.Drawing.Size(50, 20)
        Me.lblAlbum.TabIndex = 2
        Me.lblAlbum.Text = "Album:"
        '
        'txtAlbum
        '
        Me.txtAlbum.Location = New System.Drawing.Point(286, 4)
        Me.txtAlbum.Name = "txtAlbum"
        Me.txtAlbum.Size = New System.Drawing.Size(150, 22)
        Me.txtAlbum.TabIndex = 3
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(444, 3)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 24)
        Me.btnSearch.TabIndex = 4
        Me.btnSearch.Text = "Search"
        '
        'tpOptions
        '
        Me.tpOptions.Controls.Add(Me.chkMatchTracks)
        Me.tpOptions.Controls.Add(Me.chkSetTagsToFiles)
        Me.tpOptions.Name = "tpOptions"
        Me.tpOptions.TabIndex = 1
        Me.tpOptions.Text = "Options"
        '
        'chkMatchTracks
        '
        Me.chkMatchTracks.Location = New System.Drawing.Point(12, 12)
        Me.chkMatchTracks.Name = "chkMatchTracks"
        Me.chkMatchTracks.Size = New System.Drawing.Size(400, 22)
        Me.chkMatchTracks.TabIndex = 0
        Me.chkMatchTracks.Text = "Match album tracks to the selected rows in order"
        '
        'chkSetTagsToFiles
        '
        Me.chkSetTagsToFiles.Location = New System.Drawing.Point(12, 40)
        Me.chkSetTagsToFiles.Name = "chkSetTagsToFiles"
        Me.chkSetTagsToFiles.Size = New System.Drawing.Size(400, 22)
        Me.chkSetTagsToFiles.TabIndex = 1
        Me.chkSetTagsToFiles.Text = "Set tags to files"
        '
        'buttonPanel
        '
        Me.buttonPanel.Controls.Add(Me.lblStatus)
        Me.buttonPanel.Controls.Add(Me.btnApply)
        Me.buttonPanel.Controls.Add(Me.btnClose)
        Me.buttonPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.buttonPanel.Location = New System.Drawing.Point(0, 385)
        Me.buttonPanel.Name = "buttonPanel"
        Me.buttonPanel.Size = New System.Drawing.Size(544, 36)
        Me.buttonPanel.TabIndex = 1
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(8, 10)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(300, 20)
        Me.lblStatus.TabIndex = 0
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.Enabled = False
        Me.btnApply.Location = New System.Drawing.Point(368, 5)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(80, 26)
        Me.btnApply.TabIndex = 1
        Me.btnApply.Text = "Apply"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(456, 5)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 26)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Close"
        '
        'SelectionState
        '
        Me.AcceptButton = Me.btnSearch
        Me.ClientSize = New System.Drawing.Size(544, 421)
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.buttonPanel)
        Me.MinimumSize = New System.Drawing.Size(420, 360)
        Me.Name = "SelectionState"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Album Lookup"
        Me.tabMain.ResumeLayout(False)
        Me.tpAlbum.ResumeLayout(False)
        Me.splitMain.Panel1.ResumeLayout(False)
        Me.splitMain.Panel2.ResumeLayout(False)
        Me.splitMain.ResumeLayout(False)
        CType(Me.picCover, System.ComponentModel.ISupportInitialize).EndInit()
        Me.searchPanel.ResumeLayout(False)
        Me.searchPanel.PerformLayout()
        Me.tpOptions.ResumeLayout(False)
        Me.buttonPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents tpAlbum As System.Windows.Forms.TabPage
    Friend WithEvents splitMain As System.Windows.Forms.SplitContainer
    Friend WithEvents lvTracks As System.Windows.Forms.ListView
    Friend WithEvents colNumber As System.Windows.Forms.ColumnHeader
    Friend WithEvents colTitle As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCredit As System.Windows.Forms.ColumnHeader
    Friend WithEvents picCover As System.Windows.Forms.PictureBox
    Friend WithEvents searchPanel As System.Windows.Forms.Panel
    Friend WithEvents lblArtist As System.Windows.Forms.Label
    Friend WithEvents txtArtist As System.Windows.Forms.TextBox
    Friend WithEvents lblAlbum As System.Windows.Forms.Label
    Friend WithEvents txtAlbum As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents tpOptions As System.Windows.Forms.TabPage
    Friend WithEvents chkMatchTracks As System.Windows.Forms.CheckBox
    Friend WithEvents chkSetTagsToFiles As System.Windows.Forms.CheckBox
    Friend WithEvents buttonPanel As System.Windows.Forms.Panel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
