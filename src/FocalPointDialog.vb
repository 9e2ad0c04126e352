''' <summary>
''' Dialog for editing a shape's gradient point pair, with both coordinates of each point on a 0 to
''' 1 scale. Dragging or clicking on TheShape sets the start point, and the two trackbars set the
''' end point through a 1000-step scale. Each edit is written into the pair returned by
''' GetGradientPoints, and then the shape is invalidated and the labels are refreshed. When the
''' dialog is shown it snapshots the current pair into myShapeGradient, and Cancel or Escape writes
''' a new copy of that snapshot back into the shape.
''' </summary>
Friend NotInheritable Class FocalPointDialog
#Region " Declarations"

    ''' <summary>
    ''' Snapshot of the shape's points taken when the dialog is shown, used only to restore them on
    ''' cancel.
    ''' </summary>
    Private myShapeGradient As NormalizedPointPair

#End Region

#Region " Constructor"

    Sub New()
        ' Empty pair until the Shown handler replaces it with the real snapshot.
        myShapeGradient = New NormalizedPointPair

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

#End Region

#Region " Privates"

    Private Sub FocalPointDialog_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'Exit current dialog in case of user pressing Escape:
        If e.KeyCode = Keys.Escape Then
            ' The shape is restored before the dialog closes, so Escape undoes edits just as
            ' Cancel does.
            butCancel_Click(sender, EventArgs.Empty)
            DialogResult = Windows.Forms.DialogResult.Cancel
        End If
        If e.KeyCode = Keys.Enter Then DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub MouseDown_TrackBar_Reset(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FocalXTrackBar.MouseDown, FocalYTrackBar.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' A right click recentres that axis: 500 / 1000 gives 0.5.
            DirectCast(sender, TrackBar).Value = 500
            Me.UpdateFocalFromTrackBars()
        End If
    End Sub

    Private Sub ValueChanged_tbarFocal(ByVal sender As Object, ByVal e As System.EventArgs) Handles FocalXTrackBar.Scroll, FocalYTrackBar.Scroll
        UpdateFocalFromTrackBars()
    End Sub

    Public Sub UpdateFocalFromTrackBars()
        Dim pts As NormalizedPointPair = TheShape.GetGradientPoints()
        ' Trackbar values are divided by 1000, so a value of 250 becomes 0.25.
        Dim pt As PointF = New PointF(FocalXTrackBar.Value / 1000, FocalYTrackBar.Value / 1000)
        pts.SetEndPoint(pt)
        TheShape.Invalidate()
        FxLabel.Text = TheShape.GetGradientPoints().GetEndPoint().X.ToString
        FyLabel.Text = TheShape.GetGradientPoints().GetEndPoint().Y.ToString
    End Sub

    ''' <summary>
    ''' Because it handles MouseMove too, holding the left button while dragging moves the point
    ''' continuously. A move with no button pressed still repaints and refreshes the labels.
    ''' </summary>
    Private Sub MouseDown_MoveFocalPoint(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TheShape.MouseMove, TheShape.MouseDown
        Dim pt As PointF

        'Move First Focal Point
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Dim fcs As NormalizedPointPair = TheShape.GetGradientPoints()
            ' Pixel position is divided by the control size, so x = 50 on a 200-pixel-wide shape
            ' gives 0.25.
            pt = New PointF(e.X / TheShape.Width, e.Y / TheShape.Height)
            fcs.SetStartPoint(pt)
        End If

        'Center First Focal Point
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Dim fcs As NormalizedPointPair = TheShape.GetGradientPoints()
            pt = New PointF(0.5, 0.5)
            fcs.SetStartPoint(pt)
        End If

        TheShape.Invalidate()

        ShowFocalCoordinates(TheShape.GetGradientPoints().GetStartPoint().X, TheShape.GetGradientPoints().GetStartPoint().Y)

    End Sub

#End Region

    Public Sub ShowFocalCoordinates(ByVal x As Double, ByVal y As Double)
        ' Start coordinates are rounded to four decimals, but the end-point labels show the full
        ' value.
        CxLabel.Text = "FocalPointX: " & Math.Round(x, 4)
        CyLabel.Text = "FocalPointY: " & Math.Round(y, 4)
    End Sub

    Private Sub Form1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        'First of all we have to copy the properties of the shape, reflecting in the shapegradient.
        myShapeGradient = New NormalizedPointPair(TheShape.GetGradientPoints().GetStartPoint().X, TheShape.GetGradientPoints().GetStartPoint().Y, _
                               TheShape.GetGradientPoints().GetEndPoint().X, TheShape.GetGradientPoints().GetEndPoint().Y)

        ' Scaled by 1000 to match the trackbar steps, so an end X of 0.25 sets the trackbar to
        ' 250.
        FocalXTrackBar.Value = myShapeGradient.GetEndPoint().X * 1000
        FocalYTrackBar.Value = myShapeGradient.GetEndPoint().Y * 1000
        ShowFocalCoordinates(myShapeGradient.GetStartPoint().X, myShapeGradient.GetStartPoint().Y)
        FxLabel.Text = myShapeGradient.GetEndPoint().X.ToString
        FyLabel.Text = myShapeGradient.GetEndPoint().Y.ToString
    End Sub

    Private Sub butCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        'On cancel the shape as well as the trackbar values and other fields are reset to the original value:
        TheShape.SetGradientPoints(New NormalizedPointPair(myShapeGradient.GetStartPoint().X, myShapeGradient.GetStartPoint().Y, myShapeGradient.GetEndPoint().X, myShapeGradient.GetEndPoint().Y))
    End Sub

End Class
