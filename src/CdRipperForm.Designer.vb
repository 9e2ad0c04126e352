Partial Friend NotInheritable Class CdRipperForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim GradientSettings1 As GradientSettings = New GradientSettings()
        Dim NormalizedPointPair1 As NormalizedPointPair = New NormalizedPointPair()
        Dim ApplicationSettings As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CdRipperForm))
        Me.Toolbar = New System.Windows.Forms.ToolStrip
        Me.PresetCombo = New System.Windows.Forms.ToolStripComboBox
        Me.RefreshDeviceButton = New System.Windows.Forms.ToolStripDropDownButton
        Me.HelpMenuButton = New System.Windows.Forms.ToolStripDropDownButton
        Me.ToolsMenuButton = New System.Windows.Forms.ToolStripDropDownButton
        Me.OptionsMenuButton = New System.Windows.Forms.ToolStripDropDownButton
        Me.FileMenuButton = New System.Windows.Forms.ToolStripDropDownButton
        Me.ToolSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.CopyTrackNamesButton = New System.Windows.Forms.ToolStripDropDownButton
        Me.PrintTrackListButton = New System.Windows.Forms.ToolStripDropDownButton
        Me.NormalizeTrackNamesButton = New System.Windows.Forms.ToolStripDropDownButton
        Me.StatusBar = New System.Windows.Forms.StatusStrip
        Me.StatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.TrackEventsTimer = New System.Windows.Forms.Timer(Me._components)
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.ToolTip8 = New System.Windows.Forms.ToolTip(Me._components)
        Me.SelectTracksMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.UncheckAllMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UncheckSelectedMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CheckAllMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CheckSelectedMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Player = New BackgroundPanel
        Me.CoverGroup = New System.Windows.Forms.GroupBox
        Me.OutputBox = New System.Windows.Forms.TextBox
        Me.ArtworkViewer = New GradientProgressBar
        Me.LameGroup = New System.Windows.Forms.GroupBox
        Me.VbrCheck = New System.Windows.Forms.CheckBox
        Me.CrcCheck = New System.Windows.Forms.CheckBox
        Me.LameCheck = New System.Windows.Forms.CheckBox
        Me.OptionsGroup = New System.Windows.Forms.GroupBox
        Me.WriteTagCheck = New System.Windows.Forms.CheckBox
        Me.CloseButton = New System.Windows.Forms.Button
        Me.TagWriter = New Yeti.MMedia.Mp3.EditMp3Writer
        Me.FileSizeLabel = New System.Windows.Forms.Label
        Me.GenreBox = New System.Windows.Forms.ComboBox
        Me.CoverCheck = New System.Windows.Forms.CheckBox
        Me.TagGroup = New System.Windows.Forms.GroupBox
        Me.AutoPrefixCheckBox = New System.Windows.Forms.CheckBox
        Me.SaveButton = New System.Windows.Forms.Button
        Me.SearchBox = New System.Windows.Forms.TextBox
        Me.SearchCaption = New System.Windows.Forms.Label
        Me.KeepDateCheck = New System.Windows.Forms.CheckBox
        Me.KeepTagCheck = New System.Windows.Forms.CheckBox
        Me.StripTagCheck = New System.Windows.Forms.CheckBox
        Me.PaddingCheck = New System.Windows.Forms.CheckBox
        Me.FormatGroup = New System.Windows.Forms.GroupBox
        Me.CdDiscNumberTextBox = New System.Windows.Forms.TextBox
        Me.DiscNumberLabel = New System.Windows.Forms.Label
        Me.TotalTimeTextBox = New System.Windows.Forms.TextBox
        Me.PlaybackPanel = New PlaybackControl
        Me.BrowseButton = New System.Windows.Forms.Button
        Me.PathLabel = New System.Windows.Forms.Label
        Me.TitleLabel = New System.Windows.Forms.Label
        Me.CoverPicture = New System.Windows.Forms.PictureBox
        Me.SizeLabel = New System.Windows.Forms.Label
        Me.SeekTrackBar = New System.Windows.Forms.TrackBar
        Me.ArtPicture = New System.Windows.Forms.PictureBox
        Me.VolumeTrackBar = New System.Windows.Forms.TrackBar
        Me.TrackList = New ReorderListView
        Me.TitleColumn = New System.Windows.Forms.ColumnHeader
        Me.ArtistColumn = New System.Windows.Forms.ColumnHeader
        Me.AlbumColumn = New System.Windows.Forms.ColumnHeader
        Me.GenreColumn = New System.Windows.Forms.ColumnHeader
        Me.EncodingBox = New System.Windows.Forms.ComboBox
        Me.BitrateLabel = New System.Windows.Forms.Label
        Me.TitleBox = New System.Windows.Forms.TextBox
        Me.TitleCaption = New System.Windows.Forms.Label
        Me.ArtistBox = New System.Windows.Forms.TextBox
        Me.ArtistCaption = New System.Windows.Forms.Label
        Me.AlbumBox = New System.Windows.Forms.TextBox
        Me.AlbumCaption = New System.Windows.Forms.Label
        Me.Toolbar.SuspendLayout()
        Me.StatusBar.SuspendLayout()
        Me.SelectTracksMenu.SuspendLayout()
        Me.Player.SuspendLayout()
        Me.CoverGroup.SuspendLayout()
        Me.LameGroup.SuspendLayout()
        Me.OptionsGroup.SuspendLayout()
        Me.TagGroup.SuspendLayout()
        Me.FormatGroup.SuspendLayout()
        CType(Me.CoverPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SeekTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArtPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VolumeTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.Toolbar.AllowItemReorder = True
        Me.Toolbar.AutoSize = False
        Me.Toolbar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PresetCombo, Me.RefreshDeviceButton, Me.HelpMenuButton, Me.ToolsMenuButton, Me.OptionsMenuButton, Me.FileMenuButton, Me.ToolSeparator, Me.CopyTrackNamesButton, Me.PrintTrackListButton, Me.NormalizeTrackNamesButton})
        Me.Toolbar.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.Toolbar.Location = New System.Drawing.Point(0, 0)
        Me.Toolbar.Name = "ToolStrip1"
        Me.Toolbar.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Toolbar.Size = New System.Drawing.Size(1006, 38)
        Me.Toolbar.TabIndex = 5
        Me.Toolbar.Text = "ToolStrip1"
        '
        'PlaylistSearch
        '
        Me.PresetCombo.AutoSize = False
        Me.PresetCombo.BackColor = System.Drawing.SystemColors.Window
        Me.PresetCombo.Margin = New System.Windows.Forms.Padding(8, 7, 8, 0)
        Me.PresetCombo.Name = "PlaylistSearch"
        Me.PresetCombo.Size = New System.Drawing.Size(40, 23)
        '
        'tsAddSong
        '
        Me.RefreshDeviceButton.AutoToolTip = False
        Me.RefreshDeviceButton.Image = CType(ImageResources.LoadImage18(), System.Drawing.Image)
        Me.RefreshDeviceButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RefreshDeviceButton.Name = "tsAddSong"
        Me.RefreshDeviceButton.ShowDropDownArrow = False
        Me.RefreshDeviceButton.Size = New System.Drawing.Size(50, 35)
        Me.RefreshDeviceButton.Text = "Read disc"
        Me.RefreshDeviceButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsLink
        '
        Me.HelpMenuButton.AutoToolTip = False
        Me.HelpMenuButton.Image = CType(ImageResources.LoadImage11(), System.Drawing.Image)
        Me.HelpMenuButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpMenuButton.Name = "tsLink"
        Me.HelpMenuButton.ShowDropDownArrow = False
        Me.HelpMenuButton.Size = New System.Drawing.Size(55, 35)
        Me.HelpMenuButton.Text = "Rip"
        Me.HelpMenuButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.HelpMenuButton.Visible = False
        '
        'tsUnlink
        '
        Me.ToolsMenuButton.AutoToolTip = False
        Me.ToolsMenuButton.Image = CType(ImageResources.LoadImage2(), System.Drawing.Image)
        Me.ToolsMenuButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolsMenuButton.Name = "tsUnlink"
        Me.ToolsMenuButton.ShowDropDownArrow = False
        Me.ToolsMenuButton.Size = New System.Drawing.Size(36, 35)
        Me.ToolsMenuButton.Text = "Eject"
        Me.ToolsMenuButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolsMenuButton.Visible = False
        '
        'tsRemove
        '
        Me.OptionsMenuButton.AutoToolTip = False
        Me.OptionsMenuButton.Image = CType(ImageResources.LoadImage19(), System.Drawing.Image)
        Me.OptionsMenuButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OptionsMenuButton.Name = "tsRemove"
        Me.OptionsMenuButton.ShowDropDownArrow = False
        Me.OptionsMenuButton.Size = New System.Drawing.Size(80, 35)
        Me.OptionsMenuButton.Text = "Options"
        Me.OptionsMenuButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.OptionsMenuButton.Visible = False
        '
        'tsEdit
        '
        Me.FileMenuButton.AutoToolTip = False
        Me.FileMenuButton.Image = CType(ImageResources.LoadImage1(), System.Drawing.Image)
        Me.FileMenuButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FileMenuButton.Name = "tsEdit"
        Me.FileMenuButton.ShowDropDownArrow = False
        Me.FileMenuButton.Size = New System.Drawing.Size(29, 35)
        Me.FileMenuButton.Text = "Exit"
        Me.FileMenuButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsSeperator2
        '
        Me.ToolSeparator.AutoSize = False
        Me.ToolSeparator.Name = "tsSeperator2"
        Me.ToolSeparator.Size = New System.Drawing.Size(6, 37)
        '
        'tsPlaylist
        '
        Me.CopyTrackNamesButton.AutoToolTip = False
        Me.CopyTrackNamesButton.Image = CType(ImageResources.LoadImage12(), System.Drawing.Image)
        Me.CopyTrackNamesButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyTrackNamesButton.Name = "tsPlaylist"
        Me.CopyTrackNamesButton.ShowDropDownArrow = False
        Me.CopyTrackNamesButton.Size = New System.Drawing.Size(76, 35)
        Me.CopyTrackNamesButton.Text = "Copy list"
        Me.CopyTrackNamesButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsProperties
        '
        Me.PrintTrackListButton.AutoToolTip = False
        Me.PrintTrackListButton.Image = CType(ImageResources.LoadImage16(), System.Drawing.Image)
        Me.PrintTrackListButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintTrackListButton.Name = "tsProperties"
        Me.PrintTrackListButton.ShowDropDownArrow = False
        Me.PrintTrackListButton.Size = New System.Drawing.Size(73, 35)
        Me.PrintTrackListButton.Text = "Print list"
        Me.PrintTrackListButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsSkinBuilder
        '
        Me.NormalizeTrackNamesButton.AutoToolTip = False
        Me.NormalizeTrackNamesButton.Image = CType(ImageResources.LoadImage10(), System.Drawing.Image)
        Me.NormalizeTrackNamesButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NormalizeTrackNamesButton.Name = "tsSkinBuilder"
        Me.NormalizeTrackNamesButton.ShowDropDownArrow = False
        Me.NormalizeTrackNamesButton.Size = New System.Drawing.Size(65, 35)
        Me.NormalizeTrackNamesButton.Text = "Proper case"
        Me.NormalizeTrackNamesButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'StatusStrip1
        '
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabel})
        Me.StatusBar.Location = New System.Drawing.Point(0, 565)
        Me.StatusBar.Name = "StatusStrip1"
        Me.StatusBar.Size = New System.Drawing.Size(1006, 22)
        Me.StatusBar.TabIndex = 7
        Me.StatusBar.Text = "StatusStrip1"
        '
        'lbl_Timeplayed
        '
        Me.StatusLabel.Name = "lbl_Timeplayed"
        Me.StatusLabel.Size = New System.Drawing.Size(42, 17)
        Me.StatusLabel.Text = "0:00:00"
        '
        'RefreshTimer
        '
        Me.TrackEventsTimer.Interval = 250
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'ContextMenuStrip1
        '
        Me.SelectTracksMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UncheckAllMenuItem, Me.CheckAllMenuItem, Me.UncheckSelectedMenuItem, Me.CheckSelectedMenuItem})
        Me.SelectTracksMenu.Name = "ContextMenuStrip1"
        Me.SelectTracksMenu.Size = New System.Drawing.Size(168, 92)
        '
        'OpenTagEditorToolStripMenuItem
        '
        Me.UncheckAllMenuItem.Name = "OpenTagEditorToolStripMenuItem"
        Me.UncheckAllMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.UncheckAllMenuItem.Text = "Uncheck all"
        '
        'RemoveToolStripMenuItem
        '
        Me.UncheckSelectedMenuItem.Name = "RemoveToolStripMenuItem"
        Me.UncheckSelectedMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.UncheckSelectedMenuItem.Text = "Uncheck selected"
        '
        'DeleteToolStripMenuItem
        '
        Me.CheckAllMenuItem.Name = "DeleteToolStripMenuItem"
        Me.CheckAllMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.CheckAllMenuItem.Text = "Check all"
        '
        'ToolStripMenuItem1
        '
        Me.CheckSelectedMenuItem.Name = "ToolStripMenuItem1"
        Me.CheckSelectedMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.CheckSelectedMenuItem.Text = "Check selected"
        '
        'GradientPanel1
        '
        Me.Player.BackColor = System.Drawing.Color.Silver
        Me.Player.Controls.Add(Me.CoverGroup)
        Me.Player.Controls.Add(Me.LameGroup)
        Me.Player.Controls.Add(Me.OptionsGroup)
        Me.Player.Controls.Add(Me.TagGroup)
        Me.Player.Controls.Add(Me.FormatGroup)
        Me.Player.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Player.Location = New System.Drawing.Point(0, 38)
        Me.Player.Name = "GradientPanel1"
        Me.Player.Size = New System.Drawing.Size(1006, 527)
        Me.Player.TabIndex = 8
        '
        'LyricBox
        '
        Me.CoverGroup.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CoverGroup.Controls.Add(Me.OutputBox)
        Me.CoverGroup.Controls.Add(Me.ArtworkViewer)
        Me.CoverGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoverGroup.Location = New System.Drawing.Point(535, 227)
        Me.CoverGroup.Name = "LyricBox"
        Me.CoverGroup.Size = New System.Drawing.Size(463, 292)
        Me.CoverGroup.TabIndex = 5
        Me.CoverGroup.TabStop = False
        Me.CoverGroup.Text = "Progress"
        Me.CoverGroup.Visible = False
        '
        'tbLyricBox
        '
        Me.OutputBox.AcceptsReturn = True
        Me.OutputBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OutputBox.BackColor = System.Drawing.Color.Silver
        Me.OutputBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OutputBox.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutputBox.ForeColor = System.Drawing.Color.Black
        Me.OutputBox.Location = New System.Drawing.Point(10, 19)
        Me.OutputBox.Multiline = True
        Me.OutputBox.Name = "tbLyricBox"
        Me.OutputBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.OutputBox.Size = New System.Drawing.Size(444, 237)
        Me.OutputBox.TabIndex = 1
        '
        'ProgressBar1
        '
        Me.ArtworkViewer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ArtworkViewer.SetBaseColor(System.Drawing.Color.LightGray)
        GradientSettings1.SetGradientColors(New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))})
        GradientSettings1.SetGradientOffsets(New Single() {0!, 0.04968944!, 0.9937888!, 0.9968944!, 1!})
        Me.ArtworkViewer.SetGradient(GradientSettings1)
        Me.ArtworkViewer.SetStartColor(System.Drawing.Color.White)
        Me.ArtworkViewer.SetEndColor(System.Drawing.Color.RoyalBlue)
        Me.ArtworkViewer.SetFillExtent(GradientProgressBar.FillExtent.Full)
        Me.ArtworkViewer.SetBarPadding(25)
        Me.ArtworkViewer.SetBarMargin(New System.Windows.Forms.Padding(0))
        Me.ArtworkViewer.SetFillKind(GradientProgressBar.FillKind.GradientLinear)
        Me.ArtworkViewer.SetHatchStyle(System.Drawing.Drawing2D.HatchStyle.SmallCheckerBoard)
        Me.ArtworkViewer.SetGradientMode(System.Drawing.Drawing2D.LinearGradientMode.Vertical)
        Me.ArtworkViewer.SetBlend(Nothing)
        Me.ArtworkViewer.SetWrapMode(System.Drawing.Drawing2D.WrapMode.Clamp)
        Me.ArtworkViewer.SetColorBarKind(GradientProgressBar.ColorBarKind.Bar)
        Me.ArtworkViewer.SetShowBorder(True)
        Me.ArtworkViewer.SetBorderColor(System.Drawing.Color.LightSteelBlue)
        Me.ArtworkViewer.SetBorderWidth(1)
        Me.ArtworkViewer.GetBorderPadding().SetAll(3)
        Me.ArtworkViewer.GetBorderPadding().SetRight(3)
        Me.ArtworkViewer.GetBorderPadding().SetTop(3)
        Me.ArtworkViewer.GetBorderPadding().SetBottom(3)
        Me.ArtworkViewer.GetBorderPadding().SetLeft(3)
        Me.ArtworkViewer.SetAxisSelection(GradientProgressBar.AxisSelection.Both)
        Me.ArtworkViewer.SetShadowDepth(1)
        Me.ArtworkViewer.SetCornerRadius(5.0!)
        Me.ArtworkViewer.SetGradientDirection(GradientProgressBar.GradientDirection.Up_Right)
        NormalizedPointPair1.SetStartPoint(CType(ApplicationSettings.GetObject(StringDecryptor.DecryptString(493773716)), System.Drawing.PointF))
        NormalizedPointPair1.SetEndPoint(CType(ApplicationSettings.GetObject(StringDecryptor.DecryptString(493773748)), System.Drawing.PointF))
        Me.ArtworkViewer.SetGradientPoints(NormalizedPointPair1)
        Me.ArtworkViewer.Font = New System.Drawing.Font("Arial Unicode MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ArtworkViewer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ArtworkViewer.Location = New System.Drawing.Point(10, 264)
        Me.ArtworkViewer.Name = "ProgressBar1"
        Me.ArtworkViewer.SetLayoutOrientation(GradientProgressBar.LayoutOrientation.Horizontal)
        Me.ArtworkViewer.SetShapeKind(GradientProgressBar.ShapeKind.Rectangle)
        Me.ArtworkViewer.SetPatternFont(New System.Drawing.Font("Microsoft San Serif", 30.0!))
        Me.ArtworkViewer.SetEdgeKind(GradientProgressBar.EdgeKind.None)
        Me.ArtworkViewer.SetEdgeVisible(False)
        Me.ArtworkViewer.Size = New System.Drawing.Size(444, 20)
        Me.ArtworkViewer.TabIndex = 7
        Me.ArtworkViewer.SetTextAlignment(System.Drawing.StringAlignment.Center)
        Me.ArtworkViewer.SetLineAlignment(System.Drawing.StringAlignment.Center)
        Me.ArtworkViewer.SetTitle("Click here to change title.")
        Me.ArtworkViewer.SetTextPlacement(GradientProgressBar.TextPlacement.OverBar)
        Me.ArtworkViewer.SetTitleEdgeKind(GradientProgressBar.EdgeKind.None)
        Me.ArtworkViewer.SetMarkerKind(GradientProgressBar.MarkerKind.FormatStrPercent)
        Me.ArtworkViewer.SetValue(10)
        Me.ArtworkViewer.Visible = False
        '
        'FlowOptionBox
        '
        Me.LameGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LameGroup.Controls.Add(Me.VbrCheck)
        Me.LameGroup.Controls.Add(Me.CrcCheck)
        Me.LameGroup.Controls.Add(Me.LameCheck)
        Me.LameGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LameGroup.Location = New System.Drawing.Point(535, 171)
        Me.LameGroup.Name = "FlowOptionBox"
        Me.LameGroup.Size = New System.Drawing.Size(463, 49)
        Me.LameGroup.TabIndex = 4
        Me.LameGroup.TabStop = False
        Me.LameGroup.Text = "Other options:"
        '
        'chkBoxFadeIn
        '
        Me.VbrCheck.AutoSize = True
        Me.VbrCheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VbrCheck.Location = New System.Drawing.Point(166, 21)
        Me.VbrCheck.Name = "chkBoxFadeIn"
        Me.VbrCheck.Size = New System.Drawing.Size(126, 17)
        Me.VbrCheck.TabIndex = 2
        Me.VbrCheck.Text = "Create M3U list"
        Me.ToolTip8.SetToolTip(Me.VbrCheck, "Write an M3U list of the ripped tracks into the target folder.")
        Me.VbrCheck.UseVisualStyleBackColor = True
        '
        'chkBoxShowLyrics
        '
        Me.CrcCheck.AutoSize = True
        Me.CrcCheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CrcCheck.Location = New System.Drawing.Point(18, 21)
        Me.CrcCheck.Name = "chkBoxShowLyrics"
        Me.CrcCheck.Size = New System.Drawing.Size(126, 17)
        Me.CrcCheck.TabIndex = 1
        Me.CrcCheck.Text = "Eject when done"
        Me.ToolTip8.SetToolTip(Me.CrcCheck, "Eject the disc when ripping has finished.")
        Me.CrcCheck.UseVisualStyleBackColor = True
        '
        'chkBoxShowTrack
        '
        Me.LameCheck.AutoSize = True
        Me.LameCheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LameCheck.Location = New System.Drawing.Point(321, 21)
        Me.LameCheck.Name = "chkBoxShowTrack"
        Me.LameCheck.Size = New System.Drawing.Size(108, 17)
        Me.LameCheck.TabIndex = 3
        Me.LameCheck.Text = "Keep WAV files"
        Me.ToolTip8.SetToolTip(Me.LameCheck, "Keep the WAV files beside the MP3 files.")
        Me.LameCheck.UseVisualStyleBackColor = True
        '
        'ButtonBox 
        '
        Me.OptionsGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OptionsGroup.Controls.Add(Me.WriteTagCheck)
        Me.OptionsGroup.Controls.Add(Me.CloseButton)
        Me.OptionsGroup.Controls.Add(Me.TagWriter)
        Me.OptionsGroup.Controls.Add(Me.FileSizeLabel)
        Me.OptionsGroup.Controls.Add(Me.GenreBox)
        Me.OptionsGroup.Controls.Add(Me.CoverCheck)
        Me.OptionsGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionsGroup.Location = New System.Drawing.Point(535, 116)
        Me.OptionsGroup.Name = "ButtonBox"
        Me.OptionsGroup.Size = New System.Drawing.Size(463, 48)
        Me.OptionsGroup.TabIndex = 3
        Me.OptionsGroup.TabStop = False
        Me.OptionsGroup.Text = "MP3 encoding:"
        '
        'chkBoxVisual
        '
        Me.WriteTagCheck.AutoSize = True
        Me.WriteTagCheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WriteTagCheck.Location = New System.Drawing.Point(18, 20)
        Me.WriteTagCheck.Name = "chkBoxVisual"
        Me.WriteTagCheck.Size = New System.Drawing.Size(103, 17)
        Me.WriteTagCheck.TabIndex = 1
        Me.WriteTagCheck.Text = "Encode to MP3"
        Me.ToolTip8.SetToolTip(Me.WriteTagCheck, "Encode the ripped tracks to MP3.")
        Me.WriteTagCheck.UseVisualStyleBackColor = True
        '
        'btnTimerRemove
        '
        Me.CloseButton.BackColor = System.Drawing.SystemColors.Control
        Me.CloseButton.Location = New System.Drawing.Point(384, 15)
        Me.CloseButton.Name = "btnTimerRemove"
        Me.CloseButton.Size = New System.Drawing.Size(70, 25)
        Me.CloseButton.TabIndex = 4
        Me.CloseButton.Text = "Remove"
        Me.CloseButton.UseVisualStyleBackColor = True
        Me.CloseButton.Visible = False
        '
        'bassVisual1
        '
        Me.TagWriter.Config = CType(ApplicationSettings.GetObject("bassVisual1.Config"), Yeti.MMedia.AudioWriterConfig)
        Me.TagWriter.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TagWriter.Location = New System.Drawing.Point(404, 13)
        Me.TagWriter.Name = "bassVisual1"
        Me.TagWriter.Size = New System.Drawing.Size(53, 50)
        Me.TagWriter.TabIndex = 0
        Me.TagWriter.Visible = False
        '
        'Label9
        '
        Me.FileSizeLabel.AutoSize = True
        Me.FileSizeLabel.Location = New System.Drawing.Point(138, 21)
        Me.FileSizeLabel.Name = "Label9"
        Me.FileSizeLabel.Size = New System.Drawing.Size(48, 13)
        Me.FileSizeLabel.TabIndex = 13
        Me.FileSizeLabel.Text = "Bit rate:"
        '
        'ComboBoxfft
        '
        Me.GenreBox.FormattingEnabled = True
        Me.GenreBox.Items.AddRange(New Object() {"96", "128", "160", "192", "256", "320"})
        Me.GenreBox.Location = New System.Drawing.Point(201, 17)
        Me.GenreBox.Name = "ComboBoxfft"
        Me.GenreBox.Size = New System.Drawing.Size(58, 21)
        Me.GenreBox.TabIndex = 2
        Me.ToolTip8.SetToolTip(Me.GenreBox, "MP3 bit rate in kbit/s.")
        '
        'chkBoxcPeak
        '
        Me.CoverCheck.AutoSize = True
        Me.CoverCheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoverCheck.Location = New System.Drawing.Point(292, 20)
        Me.CoverCheck.Name = "chkBoxcPeak"
        Me.CoverCheck.Size = New System.Drawing.Size(106, 17)
        Me.CoverCheck.TabIndex = 3
        Me.CoverCheck.Text = "Tag tracks"
        Me.ToolTip8.SetToolTip(Me.CoverCheck, "Write artist, album, title, track, year, genre and cover into the MP3 files.")
        Me.CoverCheck.UseVisualStyleBackColor = True
        '
        'PrefGroup
        '
        Me.TagGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TagGroup.BackColor = System.Drawing.Color.Transparent
        Me.TagGroup.Controls.Add(Me.AutoPrefixCheckBox)
        Me.TagGroup.Controls.Add(Me.SaveButton)
        Me.TagGroup.Controls.Add(Me.SearchBox)
        Me.TagGroup.Controls.Add(Me.SearchCaption)
        Me.TagGroup.Controls.Add(Me.KeepDateCheck)
        Me.TagGroup.Controls.Add(Me.KeepTagCheck)
        Me.TagGroup.Controls.Add(Me.StripTagCheck)
        Me.TagGroup.Controls.Add(Me.PaddingCheck)
        Me.TagGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TagGroup.Location = New System.Drawing.Point(535, 3)
        Me.TagGroup.Name = "PrefGroup"
        Me.TagGroup.Size = New System.Drawing.Size(463, 106)
        Me.TagGroup.TabIndex = 2
        Me.TagGroup.TabStop = False
        Me.TagGroup.Text = "Save tracks to:"
        '
        'chkBoxSaveOnExit
        '
        Me.AutoPrefixCheckBox.AutoSize = True
        Me.AutoPrefixCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoPrefixCheckBox.Location = New System.Drawing.Point(233, 77)
        Me.AutoPrefixCheckBox.Name = "chkBoxSaveOnExit"
        Me.AutoPrefixCheckBox.Size = New System.Drawing.Size(205, 17)
        Me.AutoPrefixCheckBox.TabIndex = 7
        Me.AutoPrefixCheckBox.Text = "Prefix titles with track no."
        Me.ToolTip8.SetToolTip(Me.AutoPrefixCheckBox, "Put the track number before each track title in the tags.")
        Me.AutoPrefixCheckBox.UseVisualStyleBackColor = True
        '
        'btnLaunchBrowser
        '
        Me.SaveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SaveButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveButton.Location = New System.Drawing.Point(414, 23)
        Me.SaveButton.Name = "btnLaunchBrowser"
        Me.SaveButton.Size = New System.Drawing.Size(35, 23)
        Me.SaveButton.TabIndex = 2
        Me.SaveButton.Text = "..."
        Me.ToolTip8.SetToolTip(Me.SaveButton, "Browse")
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'txtBoxCache
        '
        Me.SearchBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SearchBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchBox.Location = New System.Drawing.Point(68, 23)
        Me.SearchBox.Name = "txtBoxCache"
        Me.SearchBox.Size = New System.Drawing.Size(334, 22)
        Me.SearchBox.TabIndex = 1
        '
        'Label17
        '
        Me.SearchCaption.AutoSize = True
        Me.SearchCaption.BackColor = System.Drawing.Color.Transparent
        Me.SearchCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SearchCaption.Location = New System.Drawing.Point(18, 27)
        Me.SearchCaption.Name = "Label17"
        Me.SearchCaption.Size = New System.Drawing.Size(41, 13)
        Me.SearchCaption.TabIndex = 15
        Me.SearchCaption.Text = "Folder:"
        '
        'chkBoxMinAuto
        '
        Me.KeepDateCheck.AutoSize = True
        Me.KeepDateCheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeepDateCheck.Location = New System.Drawing.Point(317, 52)
        Me.KeepDateCheck.Name = "chkBoxMinAuto"
        Me.KeepDateCheck.Size = New System.Drawing.Size(140, 17)
        Me.KeepDateCheck.TabIndex = 5
        Me.KeepDateCheck.Text = "Prefix album folder with year"
        Me.ToolTip8.SetToolTip(Me.KeepDateCheck, "Put the year before the album folder name.")
        Me.KeepDateCheck.UseVisualStyleBackColor = True
        '
        'chkBoxRandomize
        '
        Me.KeepTagCheck.AutoSize = True
        Me.KeepTagCheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeepTagCheck.Location = New System.Drawing.Point(18, 77)
        Me.KeepTagCheck.Name = "chkBoxRandomize"
        Me.KeepTagCheck.Size = New System.Drawing.Size(199, 17)
        Me.KeepTagCheck.TabIndex = 6
        Me.KeepTagCheck.Text = "Prefix file names with track no."
        Me.ToolTip8.SetToolTip(Me.KeepTagCheck, "Put the track number before each file name.")
        Me.KeepTagCheck.UseVisualStyleBackColor = True
        '
        'chkBoxPlayFolder
        '
        Me.StripTagCheck.AutoSize = True
        Me.StripTagCheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StripTagCheck.Location = New System.Drawing.Point(166, 52)
        Me.StripTagCheck.Name = "chkBoxPlayFolder"
        Me.StripTagCheck.Size = New System.Drawing.Size(131, 17)
        Me.StripTagCheck.TabIndex = 4
        Me.StripTagCheck.Text = "Create album folder"
        Me.ToolTip8.SetToolTip(Me.StripTagCheck, "Create a folder for the album.")
        Me.StripTagCheck.UseVisualStyleBackColor = True
        '
        'chkBoxRename
        '
        Me.PaddingCheck.AutoSize = True
        Me.PaddingCheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PaddingCheck.Location = New System.Drawing.Point(18, 52)
        Me.PaddingCheck.Name = "chkBoxRename"
        Me.PaddingCheck.Size = New System.Drawing.Size(125, 17)
        Me.PaddingCheck.TabIndex = 3
        Me.PaddingCheck.Text = "Create artist folder"
        Me.ToolTip8.SetToolTip(Me.PaddingCheck, "Create a folder for the artist.")
        Me.PaddingCheck.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.FormatGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FormatGroup.BackColor = System.Drawing.Color.Transparent
        Me.FormatGroup.Controls.Add(Me.CdDiscNumberTextBox)
        Me.FormatGroup.Controls.Add(Me.DiscNumberLabel)
        Me.FormatGroup.Controls.Add(Me.TotalTimeTextBox)
        Me.FormatGroup.Controls.Add(Me.PlaybackPanel)
        Me.FormatGroup.Controls.Add(Me.BrowseButton)
        Me.FormatGroup.Controls.Add(Me.PathLabel)
        Me.FormatGroup.Controls.Add(Me.TitleLabel)
        Me.FormatGroup.Controls.Add(Me.CoverPicture)
        Me.FormatGroup.Controls.Add(Me.SizeLabel)
        Me.FormatGroup.Controls.Add(Me.SeekTrackBar)
        Me.FormatGroup.Controls.Add(Me.ArtPicture)
        Me.FormatGroup.Controls.Add(Me.VolumeTrackBar)
        Me.FormatGroup.Controls.Add(Me.TrackList)
        Me.FormatGroup.Controls.Add(Me.EncodingBox)
        Me.FormatGroup.Controls.Add(Me.BitrateLabel)
        Me.FormatGroup.Controls.Add(Me.TitleBox)
        Me.FormatGroup.Controls.Add(Me.TitleCaption)
        Me.FormatGroup.Controls.Add(Me.ArtistBox)
        Me.FormatGroup.Controls.Add(Me.ArtistCaption)
        Me.FormatGroup.Controls.Add(Me.AlbumBox)
        Me.FormatGroup.Controls.Add(Me.AlbumCaption)
        Me.FormatGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormatGroup.Location = New System.Drawing.Point(6, 3)
        Me.FormatGroup.Name = "GroupBox2"
        Me.FormatGroup.Size = New System.Drawing.Size(519, 516)
        Me.FormatGroup.TabIndex = 1
        Me.FormatGroup.TabStop = False
        Me.FormatGroup.Text = "Disc:"
        '
        'txtPlaylistCount
        '
        Me.CdDiscNumberTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CdDiscNumberTextBox.Location = New System.Drawing.Point(349, 47)
        Me.CdDiscNumberTextBox.Name = "txtPlaylistCount"
        Me.CdDiscNumberTextBox.Size = New System.Drawing.Size(30, 22)
        Me.CdDiscNumberTextBox.TabIndex = 3
        '
        'Label12
        '
        Me.DiscNumberLabel.AutoSize = True
        Me.DiscNumberLabel.BackColor = System.Drawing.Color.Transparent
        Me.DiscNumberLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DiscNumberLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DiscNumberLabel.Location = New System.Drawing.Point(299, 51)
        Me.DiscNumberLabel.Name = "Label12"
        Me.DiscNumberLabel.Size = New System.Drawing.Size(38, 13)
        Me.DiscNumberLabel.TabIndex = 66
        Me.DiscNumberLabel.Text = "Disc no.:"
        '
        'txtBoxTotalTime
        '
        Me.TotalTimeTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TotalTimeTextBox.BackColor = System.Drawing.Color.Silver
        Me.TotalTimeTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalTimeTextBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TotalTimeTextBox.Location = New System.Drawing.Point(465, 486)
        Me.TotalTimeTextBox.Margin = New System.Windows.Forms.Padding(0)
        Me.TotalTimeTextBox.Name = "txtBoxTotalTime"
        Me.TotalTimeTextBox.Size = New System.Drawing.Size(46, 22)
        Me.TotalTimeTextBox.TabIndex = 64
        Me.TotalTimeTextBox.Visible = False
        '
        'SkinPanel1
        '
        Me.PlaybackPanel.BackColor = System.Drawing.Color.Transparent
        Me.PlaybackPanel.SetPlaying(False)
        Me.PlaybackPanel.Location = New System.Drawing.Point(10, 108)
        Me.PlaybackPanel.Name = "SkinPanel1"
        Me.PlaybackPanel.Size = New System.Drawing.Size(122, 21)
        Me.PlaybackPanel.TabIndex = 5
        '
        'btnPlayReset
        '
        Me.BrowseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BrowseButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BrowseButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BrowseButton.Location = New System.Drawing.Point(391, 136)
        Me.BrowseButton.Name = "btnPlayReset"
        Me.BrowseButton.Size = New System.Drawing.Size(120, 25)
        Me.BrowseButton.TabIndex = 6
        Me.BrowseButton.Text = "Fetch cover"
        Me.ToolTip8.SetToolTip(Me.BrowseButton, "Look up the album cover.")
        Me.BrowseButton.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.PathLabel.AutoSize = True
        Me.PathLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PathLabel.Location = New System.Drawing.Point(346, 138)
        Me.PathLabel.Name = "Label4"
        Me.PathLabel.Size = New System.Drawing.Size(34, 13)
        Me.PathLabel.TabIndex = 63
        Me.PathLabel.Text = "0:00:00"
        Me.PathLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labelPlayTime
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TitleLabel.Location = New System.Drawing.Point(11, 138)
        Me.TitleLabel.Name = "labelPlayTime"
        Me.TitleLabel.Size = New System.Drawing.Size(34, 13)
        Me.TitleLabel.TabIndex = 62
        Me.TitleLabel.Text = "0:00:00"
        '
        'lblPlayBall
        '
        Me.CoverPicture.Image = CType(ImageResources.LoadImage21(), System.Drawing.Image)
        Me.CoverPicture.Location = New System.Drawing.Point(142, 112)
        Me.CoverPicture.Name = "lblPlayBall"
        Me.CoverPicture.Size = New System.Drawing.Size(18, 18)
        Me.CoverPicture.TabIndex = 61
        Me.CoverPicture.TabStop = False
        '
        'Label24
        '
        Me.SizeLabel.AutoSize = True
        Me.SizeLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.SizeLabel.Location = New System.Drawing.Point(347, 113)
        Me.SizeLabel.Name = "Label24"
        Me.SizeLabel.Size = New System.Drawing.Size(28, 13)
        Me.SizeLabel.TabIndex = 60
        Me.SizeLabel.Text = "2200"
        '
        'TrackPlayStatus
        '
        Me.SeekTrackBar.AutoSize = False
        Me.SeekTrackBar.BackColor = System.Drawing.Color.Silver
        Me.SeekTrackBar.Location = New System.Drawing.Point(160, 110)
        Me.SeekTrackBar.Maximum = 100
        Me.SeekTrackBar.Name = "TrackPlayStatus"
        Me.SeekTrackBar.Size = New System.Drawing.Size(184, 21)
        Me.SeekTrackBar.TabIndex = 6
        Me.SeekTrackBar.TickFrequency = 10
        Me.SeekTrackBar.TickStyle = System.Windows.Forms.TickStyle.None
        Me.SeekTrackBar.Value = 50
        '
        'TrackPhoto
        '
        Me.ArtPicture.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ArtPicture.Image = CType(ImageResources.LoadImage9(), System.Drawing.Image)
        Me.ArtPicture.Location = New System.Drawing.Point(391, 15)
        Me.ArtPicture.Name = "TrackPhoto"
        Me.ArtPicture.Size = New System.Drawing.Size(120, 118)
        Me.ArtPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ArtPicture.TabIndex = 50
        Me.ArtPicture.TabStop = False
        '
        'TrackSeek
        '
        Me.VolumeTrackBar.AutoSize = False
        Me.VolumeTrackBar.BackColor = System.Drawing.Color.Silver
        Me.VolumeTrackBar.Location = New System.Drawing.Point(51, 135)
        Me.VolumeTrackBar.Name = "TrackSeek"
        Me.VolumeTrackBar.Size = New System.Drawing.Size(293, 21)
        Me.VolumeTrackBar.TabIndex = 6
        Me.VolumeTrackBar.TabStop = False
        Me.VolumeTrackBar.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'AdvListViewMain
        '
        Me.TrackList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TrackList.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TrackList.CheckBoxes = True
        Me.TrackList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.TitleColumn, Me.ArtistColumn, Me.AlbumColumn, Me.GenreColumn})
        Me.TrackList.ContextMenuStrip = Me.SelectTracksMenu
        Me.TrackList.FullRowSelect = True
        Me.TrackList.GridLines = True
        Me.TrackList.SetItemsReordered(False)
        Me.TrackList.Location = New System.Drawing.Point(6, 164)
        Me.TrackList.Name = "AdvListViewMain"
        Me.TrackList.SetSortColumn(0)
        Me.TrackList.SetSuppressFocus(False)
        Me.TrackList.Size = New System.Drawing.Size(507, 346)
        Me.TrackList.TabIndex = 20
        Me.TrackList.UseCompatibleStateImageBehavior = False
        Me.TrackList.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.TitleColumn.Text = "File"
        Me.TitleColumn.Width = 108
        '
        'ColumnHeader2
        '
        Me.ArtistColumn.Text = "Title"
        Me.ArtistColumn.Width = 323
        '
        'ColumnHeader3
        '
        Me.AlbumColumn.Text = "Time"
        Me.AlbumColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.AlbumColumn.Width = 45
        '
        'ColumnHeader4
        '
        Me.GenreColumn.Text = "No."
        Me.GenreColumn.Width = 0
        '
        'FilesListBox
        '
        Me.EncodingBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.EncodingBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.EncodingBox.FormattingEnabled = True
        Me.EncodingBox.Location = New System.Drawing.Point(167, 75)
        Me.EncodingBox.Name = "FilesListBox"
        Me.EncodingBox.Size = New System.Drawing.Size(212, 21)
        Me.EncodingBox.TabIndex = 5
        '
        'Label2
        '
        Me.BitrateLabel.AutoSize = True
        Me.BitrateLabel.BackColor = System.Drawing.Color.Transparent
        Me.BitrateLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BitrateLabel.Location = New System.Drawing.Point(109, 80)
        Me.BitrateLabel.Name = "Label2"
        Me.BitrateLabel.Size = New System.Drawing.Size(54, 13)
        Me.BitrateLabel.TabIndex = 18
        Me.BitrateLabel.Text = "Genre:"
        '
        'txtBoxDuration
        '
        Me.TitleBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleBox.Location = New System.Drawing.Point(53, 75)
        Me.TitleBox.Name = "txtBoxDuration"
        Me.TitleBox.Size = New System.Drawing.Size(46, 22)
        Me.TitleBox.TabIndex = 4
        '
        'Label6
        '
        Me.TitleCaption.AutoSize = True
        Me.TitleCaption.BackColor = System.Drawing.Color.Transparent
        Me.TitleCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TitleCaption.Location = New System.Drawing.Point(11, 79)
        Me.TitleCaption.Name = "Label6"
        Me.TitleCaption.Size = New System.Drawing.Size(28, 13)
        Me.TitleCaption.TabIndex = 8
        Me.TitleCaption.Text = "Year:"
        '
        'txtTrackYear
        '
        Me.ArtistBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ArtistBox.Location = New System.Drawing.Point(53, 47)
        Me.ArtistBox.Name = "txtTrackYear"
        Me.ArtistBox.Size = New System.Drawing.Size(240, 22)
        Me.ArtistBox.TabIndex = 2
        Me.ToolTip8.SetToolTip(Me.ArtistBox, "Album title")
        '
        'Label9
        '
        Me.ArtistCaption.AutoSize = True
        Me.ArtistCaption.BackColor = System.Drawing.Color.Transparent
        Me.ArtistCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ArtistCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ArtistCaption.Location = New System.Drawing.Point(11, 51)
        Me.ArtistCaption.Name = "Label9"
        Me.ArtistCaption.Size = New System.Drawing.Size(28, 13)
        Me.ArtistCaption.TabIndex = 6
        Me.ArtistCaption.Text = "Album:"
        '
        'txtBoxTitle
        '
        Me.AlbumBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlbumBox.Location = New System.Drawing.Point(53, 19)
        Me.AlbumBox.Name = "txtBoxTitle"
        Me.AlbumBox.Size = New System.Drawing.Size(326, 22)
        Me.AlbumBox.TabIndex = 1
        Me.ToolTip8.SetToolTip(Me.AlbumBox, "Artist")
        '
        'Label16
        '
        Me.AlbumCaption.AutoSize = True
        Me.AlbumCaption.BackColor = System.Drawing.Color.Transparent
        Me.AlbumCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlbumCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AlbumCaption.Location = New System.Drawing.Point(11, 23)
        Me.AlbumCaption.Name = "Label16"
        Me.AlbumCaption.Size = New System.Drawing.Size(34, 13)
        Me.AlbumCaption.TabIndex = 4
        Me.AlbumCaption.Text = "Artist:"
        '
        'MusicPlayer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1006, 587)
        Me.Controls.Add(Me.Player)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.Toolbar)
        Me.DoubleBuffered = True
        Me.Name = "MusicPlayer"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "CD Ripper"
        Me.Toolbar.ResumeLayout(False)
        Me.Toolbar.PerformLayout()
        Me.StatusBar.ResumeLayout(False)
        Me.StatusBar.PerformLayout()
        Me.SelectTracksMenu.ResumeLayout(False)
        Me.Player.ResumeLayout(False)
        Me.CoverGroup.ResumeLayout(False)
        Me.CoverGroup.PerformLayout()
        Me.LameGroup.ResumeLayout(False)
        Me.LameGroup.PerformLayout()
        Me.OptionsGroup.ResumeLayout(False)
        Me.OptionsGroup.PerformLayout()
        Me.TagGroup.ResumeLayout(False)
        Me.TagGroup.PerformLayout()
        Me.FormatGroup.ResumeLayout(False)
        Me.FormatGroup.PerformLayout()
        CType(Me.CoverPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SeekTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArtPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VolumeTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Toolbar As System.Windows.Forms.ToolStrip
    Friend WithEvents PresetCombo As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents HelpMenuButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolsMenuButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents OptionsMenuButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents FileMenuButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StatusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents StatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Player As BackgroundPanel
    Friend WithEvents CoverGroup As System.Windows.Forms.GroupBox
    Friend WithEvents OutputBox As System.Windows.Forms.TextBox
    Friend WithEvents ArtworkViewer As GradientProgressBar
    Friend WithEvents LameGroup As System.Windows.Forms.GroupBox
    Friend WithEvents VbrCheck As System.Windows.Forms.CheckBox
    Friend WithEvents CrcCheck As System.Windows.Forms.CheckBox
    Friend WithEvents LameCheck As System.Windows.Forms.CheckBox
    Friend WithEvents OptionsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents WriteTagCheck As System.Windows.Forms.CheckBox
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents TagWriter As Yeti.MMedia.Mp3.EditMp3Writer
    Friend WithEvents FileSizeLabel As System.Windows.Forms.Label
    Friend WithEvents GenreBox As System.Windows.Forms.ComboBox
    Friend WithEvents CoverCheck As System.Windows.Forms.CheckBox
    Friend WithEvents TagGroup As System.Windows.Forms.GroupBox
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents SearchBox As System.Windows.Forms.TextBox
    Friend WithEvents SearchCaption As System.Windows.Forms.Label
    Friend WithEvents KeepDateCheck As System.Windows.Forms.CheckBox
    Friend WithEvents KeepTagCheck As System.Windows.Forms.CheckBox
    Friend WithEvents StripTagCheck As System.Windows.Forms.CheckBox
    Friend WithEvents PaddingCheck As System.Windows.Forms.CheckBox
    Friend WithEvents FormatGroup As System.Windows.Forms.GroupBox
    Friend WithEvents PlaybackPanel As PlaybackControl
    Friend WithEvents BrowseButton As System.Windows.Forms.Button
    Friend WithEvents PathLabel As System.Windows.Forms.Label
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents CoverPicture As System.Windows.Forms.PictureBox
    Friend WithEvents SizeLabel As System.Windows.Forms.Label
    Friend WithEvents SeekTrackBar As System.Windows.Forms.TrackBar
    Friend WithEvents ArtPicture As System.Windows.Forms.PictureBox
    Friend WithEvents VolumeTrackBar As System.Windows.Forms.TrackBar
    Friend WithEvents TrackList As ReorderListView
    Friend WithEvents TitleColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents ArtistColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents AlbumColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents GenreColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents EncodingBox As System.Windows.Forms.ComboBox
    Friend WithEvents BitrateLabel As System.Windows.Forms.Label
    Friend WithEvents TitleBox As System.Windows.Forms.TextBox
    Friend WithEvents TitleCaption As System.Windows.Forms.Label
    Friend WithEvents ArtistBox As System.Windows.Forms.TextBox
    Friend WithEvents ArtistCaption As System.Windows.Forms.Label
    Friend WithEvents AlbumBox As System.Windows.Forms.TextBox
    Friend WithEvents AlbumCaption As System.Windows.Forms.Label

End Class
