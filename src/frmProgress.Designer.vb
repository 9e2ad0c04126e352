Option Strict On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProgress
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

        Dim grad As New GradientSettings
        Dim grad2 As New NormalizedPointPair()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProgress))
        Me.lblCurrentAction = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.prgBarPlusCurrentProgress = New GradientProgressBar
        Me.SuspendLayout()
        '
        'lblCurrentAction
        '
        Me.lblCurrentAction.BackColor = System.Drawing.Color.Silver
        Me.lblCurrentAction.Location = New System.Drawing.Point(5, 11)
        Me.lblCurrentAction.Name = My.Resources.Resource1.lblCurrentAction_Text
        Me.lblCurrentAction.Size = New System.Drawing.Size(466, 30)
        Me.lblCurrentAction.TabIndex = 0
        Me.lblCurrentAction.Text = My.Resources.Resource1.lblCurrentAction_Text1
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(199, 73)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = My.Resources.Resource1.Cancel_Text
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'prgBarPlusCurrentProgress
        '
        Me.prgBarPlusCurrentProgress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.prgBarPlusCurrentProgress.SetBaseColor(System.Drawing.Color.LightGray)
        grad.SetGradientColors(New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))})
        grad.SetGradientOffsets(New Single() {0.0!, 4.968944E-02!, 0.9937888!, 0.9968944!, 1.0!})
        Me.prgBarPlusCurrentProgress.SetGradient(grad)
        Me.prgBarPlusCurrentProgress.SetStartColor(System.Drawing.Color.White)
        Me.prgBarPlusCurrentProgress.SetEndColor(System.Drawing.Color.RoyalBlue)
        Me.prgBarPlusCurrentProgress.SetFillExtent(GradientProgressBar.FillExtent.Full)
        Me.prgBarPlusCurrentProgress.SetBarPadding(25)
        Me.prgBarPlusCurrentProgress.SetBarMargin(New System.Windows.Forms.Padding(0))
        Me.prgBarPlusCurrentProgress.SetFillKind(GradientProgressBar.FillKind.GradientLinear)
        Me.prgBarPlusCurrentProgress.SetHatchStyle(System.Drawing.Drawing2D.HatchStyle.SmallCheckerBoard)
        Me.prgBarPlusCurrentProgress.SetGradientMode(System.Drawing.Drawing2D.LinearGradientMode.Vertical)
        Me.prgBarPlusCurrentProgress.SetBlend(Nothing)
        Me.prgBarPlusCurrentProgress.SetWrapMode(System.Drawing.Drawing2D.WrapMode.Clamp)
        Me.prgBarPlusCurrentProgress.SetColorBarKind(GradientProgressBar.ColorBarKind.Bar)
        Me.prgBarPlusCurrentProgress.SetShowBorder(True)
        Me.prgBarPlusCurrentProgress.SetBorderColor(System.Drawing.Color.LightSteelBlue)
        Me.prgBarPlusCurrentProgress.SetBorderWidth(1)
        Me.prgBarPlusCurrentProgress.GetBorderPadding().SetAll(3)
        Me.prgBarPlusCurrentProgress.GetBorderPadding().SetBottom(3)
        Me.prgBarPlusCurrentProgress.GetBorderPadding().SetLeft(3)
        Me.prgBarPlusCurrentProgress.GetBorderPadding().SetRight(3)
        Me.prgBarPlusCurrentProgress.GetBorderPadding().SetTop(3)
        Me.prgBarPlusCurrentProgress.SetAxisSelection(GradientProgressBar.AxisSelection.Both)
        Me.prgBarPlusCurrentProgress.SetShadowDepth(1)
        Me.prgBarPlusCurrentProgress.SetCornerRadius(5.0!)
        Me.prgBarPlusCurrentProgress.SetGradientDirection(GradientProgressBar.GradientDirection.Up_Right)
        grad2.SetStartPoint(CType(resources.GetObject("resource.FontShadow_Current_GradientFill.FocusCente" & _
                "rPoint"), System.Drawing.PointF))
        grad2.SetEndPoint(CType(resources.GetObject("resource.FontShadow_Current_GradientFill.Rectangle"), System.Drawing.PointF))
        Me.prgBarPlusCurrentProgress.SetGradientPoints(grad2)
        Me.prgBarPlusCurrentProgress.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prgBarPlusCurrentProgress.ForeColor = System.Drawing.SystemColors.ControlText
        Me.prgBarPlusCurrentProgress.Location = New System.Drawing.Point(7, 44)
        Me.prgBarPlusCurrentProgress.Name = "prgBarPlusCurrentProgress"
        Me.prgBarPlusCurrentProgress.SetLayoutOrientation(GradientProgressBar.LayoutOrientation.Horizontal)
        Me.prgBarPlusCurrentProgress.SetShapeKind(GradientProgressBar.ShapeKind.Rectangle)
        Me.prgBarPlusCurrentProgress.SetPatternFont(New System.Drawing.Font("Tahoma", 30.0!))
        Me.prgBarPlusCurrentProgress.SetEdgeKind(GradientProgressBar.EdgeKind.None)
        Me.prgBarPlusCurrentProgress.SetEdgeVisible(False)
        Me.prgBarPlusCurrentProgress.Size = New System.Drawing.Size(460, 20)
        Me.prgBarPlusCurrentProgress.TabIndex = 57
        Me.prgBarPlusCurrentProgress.SetTextAlignment(System.Drawing.StringAlignment.Center)
        Me.prgBarPlusCurrentProgress.SetLineAlignment(System.Drawing.StringAlignment.Center)
        Me.prgBarPlusCurrentProgress.SetTitle("TextContent")
        Me.prgBarPlusCurrentProgress.SetTextPlacement(GradientProgressBar.TextPlacement.OverBar)
        Me.prgBarPlusCurrentProgress.SetTitleEdgeKind(GradientProgressBar.EdgeKind.None)
        Me.prgBarPlusCurrentProgress.SetMarkerKind(GradientProgressBar.MarkerKind.FormatStrPercent)
        Me.prgBarPlusCurrentProgress.Value = 50
        '
        'frmProgress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(474, 104)
        Me.ControlBox = False
        Me.Controls.Add(Me.prgBarPlusCurrentProgress)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblCurrentAction)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmProgress"
        Me.Text = "Progress Indicator"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblCurrentAction As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents prgBarPlusCurrentProgress As GradientProgressBar
End Class
