<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmColumnVisibility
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
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"colTaggingListViewVisibleStatus", "Status"}, -1, System.Drawing.Color.Empty, System.Drawing.SystemColors.Window, Nothing)
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"colTaggingListViewVisibleFileName", "File Name"}, -1, System.Drawing.Color.Empty, System.Drawing.SystemColors.Window, Nothing)
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"colTaggingListViewVisibleHasArtwork", "Has Artwork"}, -1, System.Drawing.Color.Empty, System.Drawing.SystemColors.Window, Nothing)
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"colTaggingListViewVisibleArtist", "Artist"}, -1)
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"colTaggingListViewVisibleAlbumArtist", "Album Artist"}, -1)
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"colTaggingListViewVisibleComposers", "Composer(s)"}, -1)
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"colTaggingListViewVisibleAlbum", "Album"}, -1)
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"colTaggingListViewVisibleDiscNumber", "Disc Number"}, -1)
        Dim ListViewItem9 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"colTaggingListViewVisibleTrackNumber", "Track Number"}, -1)
        Dim ListViewItem10 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"colTaggingListViewVisibleTitle", "Title"}, -1)
        Dim ListViewItem11 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"colTaggingListViewVisibleTime", "Time"}, -1)
        Dim ListViewItem12 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"colTaggingListViewVisibleHasLyrics", "Has Lyrics"}, -1)
        Dim ListViewItem13 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"colTaggingListViewVisibleYear", "Year"}, -1)
        Dim ListViewItem14 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"colTaggingListViewVisibleV1Genre", "ID3 V1 Genre"}, -1)
        Dim ListViewItem15 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"colTaggingListViewVisibleV2Genre", "ID3 V2 Genre"}, -1)
        Dim ListViewItem16 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"colTaggingListViewVisibleGrouping", "Work"}, -1)
        Dim ListViewItem17 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"colTaggingListViewVisibleBPM", "BPM"}, -1)
        Dim ListViewItem18 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"colTaggingListViewVisibleID3TagVer", "ID3 Ver"}, -1)
        Dim ListViewItem19 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"colTaggingListViewVisibleBitRate", "Bit Rate"}, -1)
        Dim ListViewItem20 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"colTaggingListViewVisibleFrequency", "Frequence"}, -1)
        Dim ListViewItem21 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"colTaggingListViewVisibleChannels", "Channels"}, -1)
        Dim ListViewItem22 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"colTaggingListViewVisibleFileDate", "File Date"}, -1)
        Dim ListViewItem23 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"colTaggingListViewVisibleFileSize", "File Size"}, -1)
        Dim ListViewItem24 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"colTaggingListViewVisibleComments", "Comments"}, -1)
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ListViewDisplayColumns = New System.Windows.Forms.ListView()
        Me.colColumnName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colColumnDescription = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(88, 4)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 1
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(3, 4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnApply)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 486)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(375, 33)
        Me.Panel1.TabIndex = 2
        '
        'ListViewDisplayColumns
        '
        Me.ListViewDisplayColumns.BackColor = System.Drawing.SystemColors.Window
        Me.ListViewDisplayColumns.CheckBoxes = True
        Me.ListViewDisplayColumns.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colColumnName, Me.colColumnDescription})
        Me.ListViewDisplayColumns.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListViewDisplayColumns.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListViewDisplayColumns.FullRowSelect = True
        Me.ListViewDisplayColumns.GridLines = True
        ListViewItem1.StateImageIndex = 0
        ListViewItem1.Tag = "colTaggingListViewWidthStatus"
        ListViewItem2.StateImageIndex = 0
        ListViewItem2.Tag = "colTaggingListViewWidthFileName"
        ListViewItem3.StateImageIndex = 0
        ListViewItem3.Tag = "colTaggingListViewWidthHasArtwork"
        ListViewItem4.StateImageIndex = 0
        ListViewItem4.Tag = "colTaggingListViewWidthArtist"
        ListViewItem5.StateImageIndex = 0
        ListViewItem6.StateImageIndex = 0
        ListViewItem6.Tag = "colTaggingListViewWidthComposers"
        ListViewItem7.StateImageIndex = 0
        ListViewItem7.Tag = "colTaggingListViewWidthAlbum"
        ListViewItem8.StateImageIndex = 0
        ListViewItem8.Tag = "colTaggingListViewWidthDiscNumber"
        ListViewItem9.StateImageIndex = 0
        ListViewItem9.Tag = "colTaggingListViewWidthTrackNumber"
        ListViewItem10.StateImageIndex = 0
        ListViewItem10.Tag = "colTaggingListViewWidthTitle"
        ListViewItem11.StateImageIndex = 0
        ListViewItem11.Tag = "colTaggingListViewWidthTime"
        ListViewItem12.StateImageIndex = 0
        ListViewItem12.Tag = "colTaggingListViewWidthHasLyrics"
        ListViewItem13.StateImageIndex = 0
        ListViewItem13.Tag = "colTaggingListViewWidthYear"
        ListViewItem14.StateImageIndex = 0
        ListViewItem14.Tag = "colTaggingListViewWidthV1Genre"
        ListViewItem15.StateImageIndex = 0
        ListViewItem15.Tag = "colTaggingListViewWidthV2Genre"
        ListViewItem16.StateImageIndex = 0
        ListViewItem16.Tag = "colTaggingListViewWidthGrouping"
        ListViewItem17.StateImageIndex = 0
        ListViewItem17.Tag = "colTaggingListViewWidthBPM"
        ListViewItem18.StateImageIndex = 0
        ListViewItem18.Tag = "colTaggingListViewWidthID3TagVer"
        ListViewItem19.StateImageIndex = 0
        ListViewItem19.Tag = "colTaggingListViewWidthBitRate"
        ListViewItem20.StateImageIndex = 0
        ListViewItem20.Tag = "colTaggingListViewWidthFrequency"
        ListViewItem21.StateImageIndex = 0
        ListViewItem21.Tag = "colTaggingListViewWidthChannels"
        ListViewItem22.StateImageIndex = 0
        ListViewItem22.Tag = "colTaggingListViewWidthFileDate"
        ListViewItem23.StateImageIndex = 0
        ListViewItem23.Tag = "colTaggingListViewWidthFileSize"
        ListViewItem24.StateImageIndex = 0
        ListViewItem24.Tag = "colTaggingListViewWidthComments"
        Me.ListViewDisplayColumns.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6, ListViewItem7, ListViewItem8, ListViewItem9, ListViewItem10, ListViewItem11, ListViewItem12, ListViewItem13, ListViewItem14, ListViewItem15, ListViewItem16, ListViewItem17, ListViewItem18, ListViewItem19, ListViewItem20, ListViewItem21, ListViewItem22, ListViewItem23, ListViewItem24})
        Me.ListViewDisplayColumns.Location = New System.Drawing.Point(0, 0)
        Me.ListViewDisplayColumns.MultiSelect = False
        Me.ListViewDisplayColumns.Name = "ListViewDisplayColumns"
        Me.ListViewDisplayColumns.Size = New System.Drawing.Size(375, 486)
        Me.ListViewDisplayColumns.TabIndex = 1
        Me.ListViewDisplayColumns.UseCompatibleStateImageBehavior = False
        Me.ListViewDisplayColumns.View = System.Windows.Forms.View.Details
        '
        'colColumnName
        '
        Me.colColumnName.Text = "Column"
        Me.colColumnName.Width = 113
        '
        'colColumnDescription
        '
        Me.colColumnDescription.Text = "Description"
        Me.colColumnDescription.Width = 241
        '
        'frmColumnVisibility
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(375, 519)
        Me.Controls.Add(Me.ListViewDisplayColumns)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmColumnVisibility"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "General½"
        Me.Text = "Column Visibility"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ListViewDisplayColumns As System.Windows.Forms.ListView
    Friend WithEvents colColumnName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colColumnDescription As System.Windows.Forms.ColumnHeader
End Class
