<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EqualizerPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkEqEnabled = New System.Windows.Forms.CheckBox
        Me.tbEqMasterGain = New System.Windows.Forms.TrackBar
        Me.tbEqBand10 = New System.Windows.Forms.TrackBar
        Me.tbEqBand9 = New System.Windows.Forms.TrackBar
        Me.tbEqBand8 = New System.Windows.Forms.TrackBar
        Me.tbEqBand7 = New System.Windows.Forms.TrackBar
        Me.tbEqBand6 = New System.Windows.Forms.TrackBar
        Me.tbEqBand5 = New System.Windows.Forms.TrackBar
        Me.tbEqBand4 = New System.Windows.Forms.TrackBar
        Me.tbEqBand3 = New System.Windows.Forms.TrackBar
        Me.tbEqBand2 = New System.Windows.Forms.TrackBar
        Me.tbEqBand1 = New System.Windows.Forms.TrackBar
        Me.btnPlaylistSaveEqSettingsForTracks = New System.Windows.Forms.Button
        CType(Me.tbEqMasterGain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbEqBand10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbEqBand9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbEqBand8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbEqBand7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbEqBand6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbEqBand5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbEqBand4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbEqBand3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbEqBand2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbEqBand1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(228, 5)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(26, 13)
        Me.Label11.TabIndex = 63
        Me.Label11.Text = "14"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(202, 5)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(26, 13)
        Me.Label10.TabIndex = 62
        Me.Label10.Text = "8 kHz"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(177, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(26, 13)
        Me.Label9.TabIndex = 61
        Me.Label9.Text = "4 kHz"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(155, 5)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(20, 13)
        Me.Label8.TabIndex = 60
        Me.Label8.Text = "2 k"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(130, 5)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(20, 13)
        Me.Label7.TabIndex = 59
        Me.Label7.Text = "1 k"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(105, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(20, 13)
        Me.Label6.TabIndex = 58
        Me.Label6.Text = "500"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(77, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(25, 13)
        Me.Label5.TabIndex = 57
        Me.Label5.Text = "250"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(52, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 13)
        Me.Label4.TabIndex = 56
        Me.Label4.Text = "125"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(27, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(25, 13)
        Me.Label3.TabIndex = 55
        Me.Label3.Text = "62.5"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(5, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(19, 13)
        Me.Label2.TabIndex = 54
        Me.Label2.Text = "31"
        '
        'chkEqEnabled
        '
        Me.chkEqEnabled.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkEqEnabled.AutoSize = True
        Me.chkEqEnabled.Checked = True
        Me.chkEqEnabled.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEqEnabled.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkEqEnabled.Location = New System.Drawing.Point(6, 124)
        Me.chkEqEnabled.Name = "chkEqEnabled"
        Me.chkEqEnabled.Size = New System.Drawing.Size(65, 17)
        Me.chkEqEnabled.TabIndex = 52
        Me.chkEqEnabled.Text = "Enabled"
        Me.chkEqEnabled.UseVisualStyleBackColor = True
        '
        'tbEqMasterGain
        '
        Me.tbEqMasterGain.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbEqMasterGain.AutoSize = False
        Me.tbEqMasterGain.Location = New System.Drawing.Point(70, 122)
        Me.tbEqMasterGain.Name = "tbEqMasterGain"
        Me.tbEqMasterGain.Size = New System.Drawing.Size(164, 25)
        Me.tbEqMasterGain.TabIndex = 51
        Me.tbEqMasterGain.Tag = "0"
        Me.tbEqMasterGain.Value = 5
        '
        'tbEqBand10
        '
        Me.tbEqBand10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbEqBand10.AutoSize = False
        Me.tbEqBand10.Location = New System.Drawing.Point(229, 16)
        Me.tbEqBand10.Maximum = 15
        Me.tbEqBand10.Minimum = -15
        Me.tbEqBand10.Name = "tbEqBand10"
        Me.tbEqBand10.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tbEqBand10.Size = New System.Drawing.Size(25, 109)
        Me.tbEqBand10.TabIndex = 50
        Me.tbEqBand10.TickFrequency = 2
        '
        'tbEqBand9
        '
        Me.tbEqBand9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbEqBand9.AutoSize = False
        Me.tbEqBand9.Location = New System.Drawing.Point(204, 16)
        Me.tbEqBand9.Maximum = 15
        Me.tbEqBand9.Minimum = -15
        Me.tbEqBand9.Name = "tbEqBand9"
        Me.tbEqBand9.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tbEqBand9.Size = New System.Drawing.Size(25, 109)
        Me.tbEqBand9.TabIndex = 49
        Me.tbEqBand9.TickFrequency = 2
        '
        'tbEqBand8
        '
        Me.tbEqBand8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbEqBand8.AutoSize = False
        Me.tbEqBand8.Location = New System.Drawing.Point(179, 16)
        Me.tbEqBand8.Maximum = 15
        Me.tbEqBand8.Minimum = -15
        Me.tbEqBand8.Name = "tbEqBand8"
        Me.tbEqBand8.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tbEqBand8.Size = New System.Drawing.Size(25, 109)
        Me.tbEqBand8.TabIndex = 48
        Me.tbEqBand8.TickFrequency = 2
        '
        'tbEqBand7
        '
        Me.tbEqBand7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbEqBand7.AutoSize = False
        Me.tbEqBand7.Location = New System.Drawing.Point(154, 16)
        Me.tbEqBand7.Maximum = 15
        Me.tbEqBand7.Minimum = -15
        Me.tbEqBand7.Name = "tbEqBand7"
        Me.tbEqBand7.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tbEqBand7.Size = New System.Drawing.Size(25, 109)
        Me.tbEqBand7.TabIndex = 47
        Me.tbEqBand7.TickFrequency = 2
        '
        'tbEqBand6
        '
        Me.tbEqBand6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbEqBand6.AutoSize = False
        Me.tbEqBand6.Location = New System.Drawing.Point(129, 16)
        Me.tbEqBand6.Maximum = 15
        Me.tbEqBand6.Minimum = -15
        Me.tbEqBand6.Name = "tbEqBand6"
        Me.tbEqBand6.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tbEqBand6.Size = New System.Drawing.Size(25, 109)
        Me.tbEqBand6.TabIndex = 46
        Me.tbEqBand6.TickFrequency = 2
        '
        'tbEqBand5
        '
        Me.tbEqBand5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbEqBand5.AutoSize = False
        Me.tbEqBand5.Location = New System.Drawing.Point(104, 16)
        Me.tbEqBand5.Maximum = 15
        Me.tbEqBand5.Minimum = -15
        Me.tbEqBand5.Name = "tbEqBand5"
        Me.tbEqBand5.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tbEqBand5.Size = New System.Drawing.Size(25, 109)
        Me.tbEqBand5.TabIndex = 45
        Me.tbEqBand5.TickFrequency = 2
        '
        'tbEqBand4
        '
        Me.tbEqBand4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbEqBand4.AutoSize = False
        Me.tbEqBand4.Location = New System.Drawing.Point(79, 16)
        Me.tbEqBand4.Maximum = 15
        Me.tbEqBand4.Minimum = -15
        Me.tbEqBand4.Name = "tbEqBand4"
        Me.tbEqBand4.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tbEqBand4.Size = New System.Drawing.Size(25, 109)
        Me.tbEqBand4.TabIndex = 44
        Me.tbEqBand4.TickFrequency = 2
        '
        'tbEqBand3
        '
        Me.tbEqBand3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbEqBand3.AutoSize = False
        Me.tbEqBand3.Location = New System.Drawing.Point(54, 16)
        Me.tbEqBand3.Maximum = 15
        Me.tbEqBand3.Minimum = -15
        Me.tbEqBand3.Name = "tbEqBand3"
        Me.tbEqBand3.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tbEqBand3.Size = New System.Drawing.Size(25, 109)
        Me.tbEqBand3.TabIndex = 43
        Me.tbEqBand3.TickFrequency = 2
        '
        'tbEqBand2
        '
        Me.tbEqBand2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbEqBand2.AutoSize = False
        Me.tbEqBand2.Location = New System.Drawing.Point(29, 16)
        Me.tbEqBand2.Maximum = 15
        Me.tbEqBand2.Minimum = -15
        Me.tbEqBand2.Name = "tbEqBand2"
        Me.tbEqBand2.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tbEqBand2.Size = New System.Drawing.Size(25, 109)
        Me.tbEqBand2.TabIndex = 42
        Me.tbEqBand2.TickFrequency = 2
        '
        'tbEqBand1
        '
        Me.tbEqBand1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbEqBand1.AutoSize = False
        Me.tbEqBand1.Location = New System.Drawing.Point(4, 16)
        Me.tbEqBand1.Maximum = 15
        Me.tbEqBand1.Minimum = -15
        Me.tbEqBand1.Name = "tbEqBand1"
        Me.tbEqBand1.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tbEqBand1.Size = New System.Drawing.Size(25, 109)
        Me.tbEqBand1.TabIndex = 41
        Me.tbEqBand1.TickFrequency = 2
        '
        'btnPlaylistSaveEqSettingsForTracks
        '
        Me.btnPlaylistSaveEqSettingsForTracks.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPlaylistSaveEqSettingsForTracks.Image = UiResources.GetBitmap13()
        Me.btnPlaylistSaveEqSettingsForTracks.Location = New System.Drawing.Point(233, 122)
        Me.btnPlaylistSaveEqSettingsForTracks.Name = "btnPlaylistSaveEqSettingsForTracks"
        Me.btnPlaylistSaveEqSettingsForTracks.Size = New System.Drawing.Size(26, 23)
        Me.btnPlaylistSaveEqSettingsForTracks.TabIndex = 64
        Me.btnPlaylistSaveEqSettingsForTracks.UseVisualStyleBackColor = True
        Me.btnPlaylistSaveEqSettingsForTracks.Visible = False
        '
        'EqualizerPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.Controls.Add(Me.btnPlaylistSaveEqSettingsForTracks)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chkEqEnabled)
        Me.Controls.Add(Me.tbEqMasterGain)
        Me.Controls.Add(Me.tbEqBand10)
        Me.Controls.Add(Me.tbEqBand9)
        Me.Controls.Add(Me.tbEqBand8)
        Me.Controls.Add(Me.tbEqBand7)
        Me.Controls.Add(Me.tbEqBand6)
        Me.Controls.Add(Me.tbEqBand5)
        Me.Controls.Add(Me.tbEqBand4)
        Me.Controls.Add(Me.tbEqBand3)
        Me.Controls.Add(Me.tbEqBand2)
        Me.Controls.Add(Me.tbEqBand1)
        Me.DoubleBuffered = True
        Me.Name = "ucEqualizer"
        Me.Size = New System.Drawing.Size(265, 150)
        CType(Me.tbEqMasterGain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbEqBand10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbEqBand9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbEqBand8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbEqBand7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbEqBand6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbEqBand5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbEqBand4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbEqBand3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbEqBand2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbEqBand1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkEqEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents tbEqMasterGain As System.Windows.Forms.TrackBar
    Friend WithEvents tbEqBand10 As System.Windows.Forms.TrackBar
    Friend WithEvents tbEqBand9 As System.Windows.Forms.TrackBar
    Friend WithEvents tbEqBand8 As System.Windows.Forms.TrackBar
    Friend WithEvents tbEqBand7 As System.Windows.Forms.TrackBar
    Friend WithEvents tbEqBand6 As System.Windows.Forms.TrackBar
    Friend WithEvents tbEqBand5 As System.Windows.Forms.TrackBar
    Friend WithEvents tbEqBand4 As System.Windows.Forms.TrackBar
    Friend WithEvents tbEqBand3 As System.Windows.Forms.TrackBar
    Friend WithEvents tbEqBand2 As System.Windows.Forms.TrackBar
    Friend WithEvents tbEqBand1 As System.Windows.Forms.TrackBar
    Friend WithEvents btnPlaylistSaveEqSettingsForTracks As System.Windows.Forms.Button

End Class
