<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FocalPointDialog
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
        Dim bgs As New GradientSettings
        Dim fpp As New NormalizedPointPair
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FocalPointDialog))
        Me.ApplyButton = New System.Windows.Forms.Button
        Me.FocalXTrackBar = New System.Windows.Forms.TrackBar
        Me.FocalYTrackBar = New System.Windows.Forms.TrackBar
        Me.ShapeHolderPanel = New System.Windows.Forms.Panel
        Me.TheShape = New GradientProgressBar
        Me.FyLabel = New System.Windows.Forms.Label
        Me.FxLabel = New System.Windows.Forms.Label
        Me.CxLabel = New System.Windows.Forms.Label
        Me.CyLabel = New System.Windows.Forms.Label
        Me.CancelButton = New System.Windows.Forms.Button
        CType(Me.FocalXTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FocalYTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ShapeHolderPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'ApplyButton
        '
        Me.ApplyButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ApplyButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ApplyButton.Location = New System.Drawing.Point(106, 301)
        Me.ApplyButton.Name = "butApply"
        Me.ApplyButton.Size = New System.Drawing.Size(67, 23)
        Me.ApplyButton.TabIndex = 0
        Me.ApplyButton.Text = "Apply"
        '
        'FocalXTrackBar
        '
        Me.FocalXTrackBar.LargeChange = 10
        Me.FocalXTrackBar.Location = New System.Drawing.Point(12, 218)
        Me.FocalXTrackBar.Maximum = 1000
        Me.FocalXTrackBar.Name = "tbarFocalX"
        Me.FocalXTrackBar.Size = New System.Drawing.Size(200, 45)
        Me.FocalXTrackBar.TabIndex = 3
        Me.FocalXTrackBar.TickFrequency = 50
        Me.FocalXTrackBar.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.FocalXTrackBar.Value = 500
        '
        'FocalYTrackBar
        '
        Me.FocalYTrackBar.Location = New System.Drawing.Point(218, 12)
        Me.FocalYTrackBar.Maximum = 1000
        Me.FocalYTrackBar.Name = "tbarFocalY"
        Me.FocalYTrackBar.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.FocalYTrackBar.Size = New System.Drawing.Size(45, 200)
        Me.FocalYTrackBar.TabIndex = 3
        Me.FocalYTrackBar.TickFrequency = 50
        Me.FocalYTrackBar.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.FocalYTrackBar.Value = 500
        '
        'ShapeHolderPanel
        '
        Me.ShapeHolderPanel.Controls.Add(Me.TheShape)
        Me.ShapeHolderPanel.Location = New System.Drawing.Point(12, 12)
        Me.ShapeHolderPanel.Name = "panShapeHolder"
        Me.ShapeHolderPanel.Size = New System.Drawing.Size(200, 200)
        Me.ShapeHolderPanel.TabIndex = 4
        '
        'TheShape
        '
        Dim ldarr As System.Drawing.Color() = New System.Drawing.Color(1) {}
        ldarr(0) = System.Drawing.Color.White
        ldarr(1) = System.Drawing.Color.White
        bgs.SetGradientColors(ldarr)
        Dim pnarr As Single() = New Single(1) {}
        pnarr(0) = 0.0!
        pnarr(1) = 1.0!
        bgs.SetGradientOffsets(pnarr)
        Me.TheShape.SetGradient(bgs)
        Me.TheShape.SetStartColor(System.Drawing.Color.Blue)
        Me.TheShape.SetEndColor(System.Drawing.Color.White)
        Me.TheShape.SetFillExtent(GradientProgressBar.FillExtent.Full)
        Me.TheShape.SetBarPadding(25)
        Me.TheShape.Padding = New System.Windows.Forms.Padding(0)
        Me.TheShape.SetFillKind(GradientProgressBar.FillKind.Solid)
        Me.TheShape.SetHatchStyle(System.Drawing.Drawing2D.HatchStyle.SmallCheckerBoard)
        Me.TheShape.SetGradientMode(System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.TheShape.BackgroundImage = Nothing
        Me.TheShape.SetWrapMode(System.Drawing.Drawing2D.WrapMode.Clamp)
        Me.TheShape.SetColorBarKind(GradientProgressBar.ColorBarKind.Bar)
        Me.TheShape.SetCornerRadius(5.0!)
        Me.TheShape.SetBorderWidth(1)
        Me.TheShape.GetBorderPadding().SetBottom(0)
        Me.TheShape.GetBorderPadding().SetLeft(0)
        Me.TheShape.GetBorderPadding().SetRight(0)
        Me.TheShape.GetBorderPadding().SetTop(0)
        Me.TheShape.SetAxisSelection(GradientProgressBar.AxisSelection.Both)
        Me.TheShape.SetGradientDirection(GradientProgressBar.GradientDirection.Up_Right)
        fpp.SetStartPoint(CType(resources.GetObject("TheShape.CenterPoint"), System.Drawing.PointF))
        fpp.SetEndPoint(CType(resources.GetObject("TheShape.FirstFocalPoint"), System.Drawing.PointF))
        Me.TheShape.SetGradientPoints(fpp)
        Me.TheShape.Location = New System.Drawing.Point(0, 0)
        Me.TheShape.Name = "TheShape"
        Me.TheShape.SetLayoutOrientation(GradientProgressBar.LayoutOrientation.Horizontal)
        Me.TheShape.SetShapeKind(GradientProgressBar.ShapeKind.Rectangle)
        Me.TheShape.SetPatternFont(New System.Drawing.Font("", 30.0!))
        Me.TheShape.SetEdgeKind(GradientProgressBar.EdgeKind.None)
        Me.TheShape.Size = New System.Drawing.Size(200, 200)
        Me.TheShape.TabIndex = 0
        Me.TheShape.SetTextAlignment(System.Drawing.StringAlignment.Center)
        Me.TheShape.SetLineAlignment(System.Drawing.StringAlignment.Center)
        Me.TheShape.SetTextPlacement(GradientProgressBar.TextPlacement.OverBar)
        Me.TheShape.SetTitleEdgeKind(GradientProgressBar.EdgeKind.None)
        Me.TheShape.SetMarkerKind(GradientProgressBar.MarkerKind.None)
        Me.TheShape.Value = 100
        '
        'FyLabel
        '
        Me.FyLabel.Location = New System.Drawing.Point(220, 208)
        Me.FyLabel.Name = "lblFy"
        Me.FyLabel.Size = New System.Drawing.Size(37, 17)
        Me.FyLabel.TabIndex = 5
        Me.FyLabel.Text = "Text"
        Me.FyLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FxLabel
        '
        Me.FxLabel.Location = New System.Drawing.Point(206, 230)
        Me.FxLabel.Name = "lblFx"
        Me.FxLabel.Size = New System.Drawing.Size(37, 17)
        Me.FxLabel.TabIndex = 5
        Me.FxLabel.Text = "Text"
        Me.FxLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CxLabel
        '
        Me.CxLabel.AutoSize = True
        Me.CxLabel.Location = New System.Drawing.Point(14, 272)
        Me.CxLabel.Name = "lblCx"
        Me.CxLabel.Size = New System.Drawing.Size(48, 13)
        Me.CxLabel.TabIndex = 6
        Me.CxLabel.Text = "CenterX"
        '
        'CyLabel
        '
        Me.CyLabel.AutoSize = True
        Me.CyLabel.Location = New System.Drawing.Point(132, 272)
        Me.CyLabel.Name = "lblCy"
        Me.CyLabel.Size = New System.Drawing.Size(48, 13)
        Me.CyLabel.TabIndex = 7
        Me.CyLabel.Text = "CenterY"
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Location = New System.Drawing.Point(179, 301)
        Me.CancelButton.Name = "butCancel"
        Me.CancelButton.Size = New System.Drawing.Size(67, 23)
        Me.CancelButton.TabIndex = 0
        Me.CancelButton.Text = "Cancel"
        '
        'FocalPointDialog
        '
        Me.AcceptButton = Me.ApplyButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(258, 336)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.ApplyButton)
        Me.Controls.Add(Me.CyLabel)
        Me.Controls.Add(Me.CxLabel)
        Me.Controls.Add(Me.FxLabel)
        Me.Controls.Add(Me.FyLabel)
        Me.Controls.Add(Me.ShapeHolderPanel)
        Me.Controls.Add(Me.FocalYTrackBar)
        Me.Controls.Add(Me.FocalXTrackBar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FocalPointDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configure the Focal Points for Shape Gradient with two Focal Points"
        CType(Me.FocalXTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FocalYTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ShapeHolderPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ApplyButton As System.Windows.Forms.Button
    Friend WithEvents FocalXTrackBar As System.Windows.Forms.TrackBar
    Friend WithEvents FocalYTrackBar As System.Windows.Forms.TrackBar
    Friend WithEvents ShapeHolderPanel As System.Windows.Forms.Panel
    Friend WithEvents FyLabel As System.Windows.Forms.Label
    Friend WithEvents FxLabel As System.Windows.Forms.Label
    Friend WithEvents CxLabel As System.Windows.Forms.Label
    Friend WithEvents CyLabel As System.Windows.Forms.Label
    Friend WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents TheShape As GradientProgressBar
End Class
