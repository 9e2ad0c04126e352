<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditTagMulti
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.BackgroundPanel = New GradientLabelPanel()
        Me.ComposersFormatLabel = New System.Windows.Forms.Label()
        Me.EditCommentsButton = New System.Windows.Forms.Button()
        Me.ComposersTextBox = New System.Windows.Forms.TextBox()
        Me.ComposersLabel = New System.Windows.Forms.Label()
        Me.PasteGroupingButton = New System.Windows.Forms.Button()
        Me.GroupingTextBox = New System.Windows.Forms.TextBox()
        Me.GroupingLabel = New System.Windows.Forms.Label()
        Me.UseFileNameButton = New System.Windows.Forms.Button()
        Me.NextButton = New System.Windows.Forms.Button()
        Me.LastButton = New System.Windows.Forms.Button()
        Me.TrackTitleTextBox = New System.Windows.Forms.TextBox()
        Me.TrackTitleLabel = New System.Windows.Forms.Label()
        Me.TrackNumberTextBox = New System.Windows.Forms.TextBox()
        Me.TrackNumberLabel = New System.Windows.Forms.Label()
        Me.PasteAlbumArtistButton = New System.Windows.Forms.Button()
        Me.AlbumArtistTextBox = New System.Windows.Forms.TextBox()
        Me.AlbumArtistLabel = New System.Windows.Forms.Label()
        Me.PasteArtistButton = New System.Windows.Forms.Button()
        Me.CopyGenreButton = New System.Windows.Forms.Button()
        Me.V1GenreComboBox = New System.Windows.Forms.ComboBox()
        Me.V1GenreLabel = New System.Windows.Forms.Label()
        Me.V2GenreTextBox = New System.Windows.Forms.TextBox()
        Me.V2GenreLabel = New System.Windows.Forms.Label()
        Me.UseFolderNameButton = New System.Windows.Forms.Button()
        Me.AlbumTextBox = New System.Windows.Forms.TextBox()
        Me.AlbumLabel = New System.Windows.Forms.Label()
        Me.DiscNumberTextBox = New System.Windows.Forms.TextBox()
        Me.DiscNumberLabel = New System.Windows.Forms.Label()
        Me.YearTextBox = New System.Windows.Forms.TextBox()
        Me.YearLabel = New System.Windows.Forms.Label()
        Me.ArtistTextBox = New System.Windows.Forms.TextBox()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.ArtistLabel = New System.Windows.Forms.Label()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.BackgroundPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'BackgroundPanel
        '
        Me.BackgroundPanel.BackColor = System.Drawing.Color.Silver
        Me.BackgroundPanel.SetText("")
        Me.BackgroundPanel.SetTextColor(System.Drawing.Color.Silver)
        Me.BackgroundPanel.SetTextFont(New System.Drawing.Font("Open Sans", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))
        Me.BackgroundPanel.SetTextOffsetY(0)
        Me.BackgroundPanel.Controls.Add(Me.ComposersFormatLabel)
        Me.BackgroundPanel.Controls.Add(Me.EditCommentsButton)
        Me.BackgroundPanel.Controls.Add(Me.ComposersTextBox)
        Me.BackgroundPanel.Controls.Add(Me.ComposersLabel)
        Me.BackgroundPanel.Controls.Add(Me.PasteGroupingButton)
        Me.BackgroundPanel.Controls.Add(Me.GroupingTextBox)
        Me.BackgroundPanel.Controls.Add(Me.GroupingLabel)
        Me.BackgroundPanel.Controls.Add(Me.UseFileNameButton)
        Me.BackgroundPanel.Controls.Add(Me.NextButton)
        Me.BackgroundPanel.Controls.Add(Me.LastButton)
        Me.BackgroundPanel.Controls.Add(Me.TrackTitleTextBox)
        Me.BackgroundPanel.Controls.Add(Me.TrackTitleLabel)
        Me.BackgroundPanel.Controls.Add(Me.TrackNumberTextBox)
        Me.BackgroundPanel.Controls.Add(Me.TrackNumberLabel)
        Me.BackgroundPanel.Controls.Add(Me.PasteAlbumArtistButton)
        Me.BackgroundPanel.Controls.Add(Me.AlbumArtistTextBox)
        Me.BackgroundPanel.Controls.Add(Me.AlbumArtistLabel)
        Me.BackgroundPanel.Controls.Add(Me.PasteArtistButton)
        Me.BackgroundPanel.Controls.Add(Me.CopyGenreButton)
        Me.BackgroundPanel.Controls.Add(Me.V1GenreComboBox)
        Me.BackgroundPanel.Controls.Add(Me.V1GenreLabel)
        Me.BackgroundPanel.Controls.Add(Me.V2GenreTextBox)
        Me.BackgroundPanel.Controls.Add(Me.V2GenreLabel)
        Me.BackgroundPanel.Controls.Add(Me.UseFolderNameButton)
        Me.BackgroundPanel.Controls.Add(Me.AlbumTextBox)
        Me.BackgroundPanel.Controls.Add(Me.AlbumLabel)
        Me.BackgroundPanel.Controls.Add(Me.DiscNumberTextBox)
        Me.BackgroundPanel.Controls.Add(Me.DiscNumberLabel)
        Me.BackgroundPanel.Controls.Add(Me.YearTextBox)
        Me.BackgroundPanel.Controls.Add(Me.YearLabel)
        Me.BackgroundPanel.Controls.Add(Me.ArtistTextBox)
        Me.BackgroundPanel.Controls.Add(Me.CancelButton)
        Me.BackgroundPanel.Controls.Add(Me.ArtistLabel)
        Me.BackgroundPanel.Controls.Add(Me.OkButton)
        Me.BackgroundPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BackgroundPanel.ForeColor = System.Drawing.Color.DarkGray
        Me.BackgroundPanel.SetGradientAngle(90.0!)
        Me.BackgroundPanel.SetLayoutSuspended(False)
        Me.BackgroundPanel.Location = New System.Drawing.Point(0, 0)
        Me.BackgroundPanel.Name = "grdPnlBackground"
        Me.BackgroundPanel.Size = New System.Drawing.Size(527, 322)
        Me.BackgroundPanel.TabIndex = 11
        '
        'ComposersFormatLabel
        '
        Me.ComposersFormatLabel.AutoSize = True
        Me.ComposersFormatLabel.BackColor = System.Drawing.Color.Transparent
        Me.ComposersFormatLabel.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComposersFormatLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ComposersFormatLabel.Location = New System.Drawing.Point(56, 267)
        Me.ComposersFormatLabel.Name = "lblComposersFormat"
        Me.ComposersFormatLabel.Size = New System.Drawing.Size(450, 13)
        Me.ComposersFormatLabel.TabIndex = 31
        Me.ComposersFormatLabel.Text = "Use ; to separate multiple Composers or write with ; to clear composers list."
        '
        'EditCommentsButton
        '
        Me.EditCommentsButton.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditCommentsButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EditCommentsButton.Location = New System.Drawing.Point(406, 288)
        Me.EditCommentsButton.Name = "btnEditComments"
        Me.EditCommentsButton.Size = New System.Drawing.Size(109, 23)
        Me.EditCommentsButton.TabIndex = 22
        Me.EditCommentsButton.Text = "Comments"
        Me.EditCommentsButton.UseVisualStyleBackColor = True
        '
        'ComposersTextBox
        '
        Me.ComposersTextBox.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComposersTextBox.Location = New System.Drawing.Point(88, 242)
        Me.ComposersTextBox.Name = "txtComposers"
        Me.ComposersTextBox.Size = New System.Drawing.Size(418, 22)
        Me.ComposersTextBox.TabIndex = 12
        '
        'ComposersLabel
        '
        Me.ComposersLabel.AutoSize = True
        Me.ComposersLabel.BackColor = System.Drawing.Color.Transparent
        Me.ComposersLabel.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComposersLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ComposersLabel.Location = New System.Drawing.Point(19, 246)
        Me.ComposersLabel.Name = "Label11"
        Me.ComposersLabel.Size = New System.Drawing.Size(64, 13)
        Me.ComposersLabel.TabIndex = 30
        Me.ComposersLabel.Text = "Composers"
        '
        'PasteGroupingButton
        '
        Me.PasteGroupingButton.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasteGroupingButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PasteGroupingButton.Location = New System.Drawing.Point(459, 208)
        Me.PasteGroupingButton.Name = "btnPasteToGrouping"
        Me.PasteGroupingButton.Size = New System.Drawing.Size(56, 23)
        Me.PasteGroupingButton.TabIndex = 17
        Me.PasteGroupingButton.Text = "Paste"
        Me.PasteGroupingButton.UseVisualStyleBackColor = True
        '
        'GroupingTextBox
        '
        Me.GroupingTextBox.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupingTextBox.Location = New System.Drawing.Point(88, 209)
        Me.GroupingTextBox.Name = "txtGrouping"
        Me.GroupingTextBox.Size = New System.Drawing.Size(365, 22)
        Me.GroupingTextBox.TabIndex = 11
        '
        'GroupingLabel
        '
        Me.GroupingLabel.AutoSize = True
        Me.GroupingLabel.BackColor = System.Drawing.Color.Transparent
        Me.GroupingLabel.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupingLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupingLabel.Location = New System.Drawing.Point(25, 213)
        Me.GroupingLabel.Name = "Label10"
        Me.GroupingLabel.Size = New System.Drawing.Size(57, 13)
        Me.GroupingLabel.TabIndex = 27
        Me.GroupingLabel.Text = "Grouping"
        '
        'UseFileNameButton
        '
        Me.UseFileNameButton.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UseFileNameButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UseFileNameButton.Location = New System.Drawing.Point(432, 111)
        Me.UseFileNameButton.Name = "btnUseFileNameForTrackTitle"
        Me.UseFileNameButton.Size = New System.Drawing.Size(83, 23)
        Me.UseFileNameButton.TabIndex = 16
        Me.UseFileNameButton.Text = StringDecryptor.DecryptString(493777831)
        Me.UseFileNameButton.UseVisualStyleBackColor = True
        '
        'NextButton
        '
        Me.NextButton.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NextButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NextButton.Location = New System.Drawing.Point(87, 288)
        Me.NextButton.Name = "btnNext"
        Me.NextButton.Size = New System.Drawing.Size(72, 23)
        Me.NextButton.TabIndex = 19
        Me.NextButton.Text = "Next Item"
        Me.NextButton.UseVisualStyleBackColor = True
        '
        'LastButton
        '
        Me.LastButton.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LastButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LastButton.Location = New System.Drawing.Point(9, 288)
        Me.LastButton.Name = "btnLast"
        Me.LastButton.Size = New System.Drawing.Size(72, 23)
        Me.LastButton.TabIndex = 18
        Me.LastButton.Text = "Last Item"
        Me.LastButton.UseVisualStyleBackColor = True
        '
        'TrackTitleTextBox
        '
        Me.TrackTitleTextBox.Enabled = False
        Me.TrackTitleTextBox.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrackTitleTextBox.Location = New System.Drawing.Point(136, 111)
        Me.TrackTitleTextBox.Name = "txtTrackTitle"
        Me.TrackTitleTextBox.Size = New System.Drawing.Size(290, 22)
        Me.TrackTitleTextBox.TabIndex = 5
        '
        'TrackTitleLabel
        '
        Me.TrackTitleLabel.AutoSize = True
        Me.TrackTitleLabel.BackColor = System.Drawing.Color.Transparent
        Me.TrackTitleLabel.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrackTitleLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TrackTitleLabel.Location = New System.Drawing.Point(103, 116)
        Me.TrackTitleLabel.Name = "Label9"
        Me.TrackTitleLabel.Size = New System.Drawing.Size(28, 13)
        Me.TrackTitleLabel.TabIndex = 22
        Me.TrackTitleLabel.Text = "Title"
        '
        'TrackNumberTextBox
        '
        Me.TrackNumberTextBox.Enabled = False
        Me.TrackNumberTextBox.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrackNumberTextBox.Location = New System.Drawing.Point(61, 111)
        Me.TrackNumberTextBox.Name = "txtTrackNumber"
        Me.TrackNumberTextBox.Size = New System.Drawing.Size(34, 22)
        Me.TrackNumberTextBox.TabIndex = 4
        '
        'TrackNumberLabel
        '
        Me.TrackNumberLabel.AutoSize = True
        Me.TrackNumberLabel.BackColor = System.Drawing.Color.Transparent
        Me.TrackNumberLabel.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrackNumberLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TrackNumberLabel.Location = New System.Drawing.Point(9, 116)
        Me.TrackNumberLabel.Name = "Label8"
        Me.TrackNumberLabel.Size = New System.Drawing.Size(43, 13)
        Me.TrackNumberLabel.TabIndex = 20
        Me.TrackNumberLabel.Text = "Trk #"
        '
        'PasteAlbumArtistButton
        '
        Me.PasteAlbumArtistButton.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasteAlbumArtistButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PasteAlbumArtistButton.Location = New System.Drawing.Point(432, 44)
        Me.PasteAlbumArtistButton.Name = "btnPasteToAlbumArtistFromArtist"
        Me.PasteAlbumArtistButton.Size = New System.Drawing.Size(83, 23)
        Me.PasteAlbumArtistButton.TabIndex = 14
        Me.PasteAlbumArtistButton.Text = "Paste"
        Me.PasteAlbumArtistButton.UseVisualStyleBackColor = True
        '
        'AlbumArtistTextBox
        '
        Me.AlbumArtistTextBox.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlbumArtistTextBox.Location = New System.Drawing.Point(88, 45)
        Me.AlbumArtistTextBox.Name = "txtAlbumArtist"
        Me.AlbumArtistTextBox.Size = New System.Drawing.Size(338, 22)
        Me.AlbumArtistTextBox.TabIndex = 2
        '
        'AlbumArtistLabel
        '
        Me.AlbumArtistLabel.AutoSize = True
        Me.AlbumArtistLabel.BackColor = System.Drawing.Color.Transparent
        Me.AlbumArtistLabel.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlbumArtistLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AlbumArtistLabel.Location = New System.Drawing.Point(11, 49)
        Me.AlbumArtistLabel.Name = "Label7"
        Me.AlbumArtistLabel.Size = New System.Drawing.Size(70, 13)
        Me.AlbumArtistLabel.TabIndex = 18
        Me.AlbumArtistLabel.Text = "Album Artist"
        '
        'PasteArtistButton
        '
        Me.PasteArtistButton.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasteArtistButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PasteArtistButton.Location = New System.Drawing.Point(459, 12)
        Me.PasteArtistButton.Name = "btnPaste"
        Me.PasteArtistButton.Size = New System.Drawing.Size(56, 23)
        Me.PasteArtistButton.TabIndex = 13
        Me.PasteArtistButton.Text = "Paste"
        Me.PasteArtistButton.UseVisualStyleBackColor = True
        '
        'CopyGenreButton
        '
        Me.CopyGenreButton.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CopyGenreButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CopyGenreButton.Location = New System.Drawing.Point(432, 144)
        Me.CopyGenreButton.Name = "btnCopyV1GenreToV2Genre"
        Me.CopyGenreButton.Size = New System.Drawing.Size(83, 23)
        Me.CopyGenreButton.TabIndex = 9
        Me.CopyGenreButton.Text = "Copy"
        Me.CopyGenreButton.UseVisualStyleBackColor = True
        '
        'V1GenreComboBox
        '
        Me.V1GenreComboBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.V1GenreComboBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.V1GenreComboBox.FormattingEnabled = True
        Me.V1GenreComboBox.ItemHeight = 13
        Me.V1GenreComboBox.Location = New System.Drawing.Point(246, 145)
        Me.V1GenreComboBox.Name = "cboV1Genre"
        Me.V1GenreComboBox.Size = New System.Drawing.Size(180, 21)
        Me.V1GenreComboBox.TabIndex = 8
        '
        'V1GenreLabel
        '
        Me.V1GenreLabel.AutoSize = True
        Me.V1GenreLabel.BackColor = System.Drawing.Color.Transparent
        Me.V1GenreLabel.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.V1GenreLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.V1GenreLabel.Location = New System.Drawing.Point(178, 148)
        Me.V1GenreLabel.Name = "Label5"
        Me.V1GenreLabel.Size = New System.Drawing.Size(54, 13)
        Me.V1GenreLabel.TabIndex = 16
        Me.V1GenreLabel.Text = "V1Genre"
        '
        'V2GenreTextBox
        '
        Me.V2GenreTextBox.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.V2GenreTextBox.Location = New System.Drawing.Point(245, 176)
        Me.V2GenreTextBox.Name = "txtV2Genre"
        Me.V2GenreTextBox.Size = New System.Drawing.Size(261, 22)
        Me.V2GenreTextBox.TabIndex = 10
        '
        'V2GenreLabel
        '
        Me.V2GenreLabel.AutoSize = True
        Me.V2GenreLabel.BackColor = System.Drawing.Color.Transparent
        Me.V2GenreLabel.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.V2GenreLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.V2GenreLabel.Location = New System.Drawing.Point(178, 179)
        Me.V2GenreLabel.Name = "Label6"
        Me.V2GenreLabel.Size = New System.Drawing.Size(54, 13)
        Me.V2GenreLabel.TabIndex = 15
        Me.V2GenreLabel.Text = "V2Genre"
        '
        'UseFolderNameButton
        '
        Me.UseFolderNameButton.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UseFolderNameButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UseFolderNameButton.Location = New System.Drawing.Point(432, 77)
        Me.UseFolderNameButton.Name = "btnUseFolderForAlbumName"
        Me.UseFolderNameButton.Size = New System.Drawing.Size(83, 23)
        Me.UseFolderNameButton.TabIndex = 15
        Me.UseFolderNameButton.Text = "Use Folder"
        Me.UseFolderNameButton.UseVisualStyleBackColor = True
        '
        'AlbumTextBox
        '
        Me.AlbumTextBox.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlbumTextBox.Location = New System.Drawing.Point(88, 78)
        Me.AlbumTextBox.Name = "txtAlbum"
        Me.AlbumTextBox.Size = New System.Drawing.Size(338, 22)
        Me.AlbumTextBox.TabIndex = 3
        '
        'AlbumLabel
        '
        Me.AlbumLabel.AutoSize = True
        Me.AlbumLabel.BackColor = System.Drawing.Color.Transparent
        Me.AlbumLabel.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlbumLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AlbumLabel.Location = New System.Drawing.Point(10, 82)
        Me.AlbumLabel.Name = "Label1"
        Me.AlbumLabel.Size = New System.Drawing.Size(72, 13)
        Me.AlbumLabel.TabIndex = 11
        Me.AlbumLabel.Text = "Album"
        '
        'DiscNumberTextBox
        '
        Me.DiscNumberTextBox.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DiscNumberTextBox.Location = New System.Drawing.Point(136, 145)
        Me.DiscNumberTextBox.Name = "txtDiscNumber"
        Me.DiscNumberTextBox.Size = New System.Drawing.Size(28, 22)
        Me.DiscNumberTextBox.TabIndex = 7
        '
        'DiscNumberLabel
        '
        Me.DiscNumberLabel.AutoSize = True
        Me.DiscNumberLabel.BackColor = System.Drawing.Color.Transparent
        Me.DiscNumberLabel.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DiscNumberLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DiscNumberLabel.Location = New System.Drawing.Point(101, 149)
        Me.DiscNumberLabel.Name = "Label4"
        Me.DiscNumberLabel.Size = New System.Drawing.Size(28, 13)
        Me.DiscNumberLabel.TabIndex = 9
        Me.DiscNumberLabel.Text = "Disc"
        '
        'YearTextBox
        '
        Me.YearTextBox.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YearTextBox.Location = New System.Drawing.Point(59, 145)
        Me.YearTextBox.Name = "txtYear"
        Me.YearTextBox.Size = New System.Drawing.Size(36, 22)
        Me.YearTextBox.TabIndex = 6
        '
        'YearLabel
        '
        Me.YearLabel.AutoSize = True
        Me.YearLabel.BackColor = System.Drawing.Color.Transparent
        Me.YearLabel.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YearLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YearLabel.Location = New System.Drawing.Point(19, 148)
        Me.YearLabel.Name = "Label3"
        Me.YearLabel.Size = New System.Drawing.Size(28, 13)
        Me.YearLabel.TabIndex = 7
        Me.YearLabel.Text = "Year"
        '
        'ArtistTextBox
        '
        Me.ArtistTextBox.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ArtistTextBox.Location = New System.Drawing.Point(88, 13)
        Me.ArtistTextBox.Name = "txtArtist"
        Me.ArtistTextBox.Size = New System.Drawing.Size(365, 22)
        Me.ArtistTextBox.TabIndex = 1
        '
        'CancelButton
        '
        Me.CancelButton.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancelButton.Location = New System.Drawing.Point(270, 288)
        Me.CancelButton.Name = "btnCancel"
        Me.CancelButton.Size = New System.Drawing.Size(66, 23)
        Me.CancelButton.TabIndex = 21
        Me.CancelButton.Text = "Exit (Esc Key)"
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'ArtistLabel
        '
        Me.ArtistLabel.AutoSize = True
        Me.ArtistLabel.BackColor = System.Drawing.Color.Transparent
        Me.ArtistLabel.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ArtistLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ArtistLabel.Location = New System.Drawing.Point(46, 17)
        Me.ArtistLabel.Name = "Label2"
        Me.ArtistLabel.Size = New System.Drawing.Size(34, 13)
        Me.ArtistLabel.TabIndex = 4
        Me.ArtistLabel.Text = "Artist"
        '
        'OkButton
        '
        Me.OkButton.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OkButton.Location = New System.Drawing.Point(192, 288)
        Me.OkButton.Name = "btnOk"
        Me.OkButton.Size = New System.Drawing.Size(64, 23)
        Me.OkButton.TabIndex = 20
        Me.OkButton.Text = "Ok"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'frmEditTagMulti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(527, 322)
        Me.Controls.Add(Me.BackgroundPanel)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "frmEditTagMulti"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "Multiple Tags Edit Form"
        Me.Text = "Edit Tags For Selected Files"
        Me.BackgroundPanel.ResumeLayout(False)
        Me.BackgroundPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BackgroundPanel As GradientLabelPanel
    Friend WithEvents AlbumTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AlbumLabel As System.Windows.Forms.Label
    Friend WithEvents DiscNumberTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DiscNumberLabel As System.Windows.Forms.Label
    Friend WithEvents YearTextBox As System.Windows.Forms.TextBox
    Friend WithEvents YearLabel As System.Windows.Forms.Label
    Friend WithEvents ArtistTextBox As System.Windows.Forms.TextBox
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents ArtistLabel As System.Windows.Forms.Label
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents UseFolderNameButton As System.Windows.Forms.Button
    Friend WithEvents PasteArtistButton As System.Windows.Forms.Button
    Friend WithEvents CopyGenreButton As System.Windows.Forms.Button
    Friend WithEvents V1GenreComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents V1GenreLabel As System.Windows.Forms.Label
    Friend WithEvents V2GenreTextBox As System.Windows.Forms.TextBox
    Friend WithEvents V2GenreLabel As System.Windows.Forms.Label
    Friend WithEvents PasteAlbumArtistButton As System.Windows.Forms.Button
    Friend WithEvents AlbumArtistTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AlbumArtistLabel As System.Windows.Forms.Label
    Friend WithEvents TrackNumberTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TrackNumberLabel As System.Windows.Forms.Label
    Friend WithEvents TrackTitleTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TrackTitleLabel As System.Windows.Forms.Label
    Friend WithEvents NextButton As System.Windows.Forms.Button
    Friend WithEvents LastButton As System.Windows.Forms.Button
    Friend WithEvents UseFileNameButton As System.Windows.Forms.Button
    Friend WithEvents PasteGroupingButton As System.Windows.Forms.Button
    Friend WithEvents GroupingTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GroupingLabel As System.Windows.Forms.Label
    Friend WithEvents ComposersTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ComposersLabel As System.Windows.Forms.Label
    Friend WithEvents EditCommentsButton As System.Windows.Forms.Button
    Friend WithEvents ComposersFormatLabel As System.Windows.Forms.Label
End Class
