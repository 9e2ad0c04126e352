Imports System.Runtime.CompilerServices

Friend NotInheritable Class GradientStyleEditor
    Inherits System.Drawing.Design.UITypeEditor
    ''' <summary>
    ''' Asks for a drop-down editor only when a design-time context exists; without one the base
    ''' style is returned.
    ''' </summary>
    Public Overrides Function GetEditStyle(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.Drawing.Design.UITypeEditorEditStyle
        If context IsNot Nothing Then
            Return System.Drawing.Design.UITypeEditorEditStyle.DropDown
        End If
        Return MyBase.GetEditStyle(context)
    End Function
    ''' <summary>
    ''' Shows a GradientPicker in the property grid's drop-down, seeded from the control being
    ''' edited. Once the drop-down closes, it returns a new GradientSettings built from the picker's
    ''' stops and path center. Without a context, a provider or an editor service, the base
    ''' behaviour takes over.
    ''' </summary>
    Public Overrides Function EditValue(ByVal context As System.ComponentModel.ITypeDescriptorContext, ByVal provider As System.IServiceProvider, ByVal value As Object) As Object
        If (context IsNot Nothing) And (provider IsNot Nothing) Then
            Dim editorService As Windows.Forms.Design.IWindowsFormsEditorService = CType(provider.GetService(GetType(System.Windows.Forms.Design.IWindowsFormsEditorService)), Windows.Forms.Design.IWindowsFormsEditorService)
            If editorService IsNot Nothing Then
                Using Editor As New GradientPicker(editorService)
                Dim sgc As GradientProgressBar
                ' Exact type check: the instance is used directly only when its type is
                ' GradientProgressBar itself. Any other instance, a subclass included, is cast to
                ' OptionsHolder, and its GradientControl is edited instead.
                If context.Instance.GetType() Is GetType(GradientProgressBar) Then
                    sgc = CType(context.Instance, GradientProgressBar)
                Else
                    sgc = CType(context.Instance, OptionsHolder).GradientControl
                End If
                With Editor
                    ' The picker has three fill modes: Rectangle and Text both map to Rectangle,
                    ' Ellipse maps to Ellipse, and every other shape maps to Triangle.
                    Select Case sgc.GradientShape
                        Case GradientProgressBar.ShapeKind.Rectangle, _
                        GradientProgressBar.ShapeKind.Text
                            .GradientShape = GradientPicker.FillMode.Rectangle
                        Case GradientProgressBar.ShapeKind.Ellipse
                            .GradientShape = GradientPicker.FillMode.Ellipse
                        Case Else
                            .GradientShape = GradientPicker.FillMode.Triangle
                    End Select

                    If sgc.GradientStyle = GradientProgressBar.FillKind.GradientPath Then
                        .GradientStyle = GradientPicker.GradientKind.Path
                        ' Copies the control's center pair into the picker, building a new PointF
                        ' from the start point's coordinates.
                        .PathCenterPoint = New NormalizedPointPair(New PointF(sgc.PathCenterPoint.GetStartPoint().X, sgc.PathCenterPoint.GetStartPoint().Y), sgc.PathCenterPoint.GetEndPoint())
                    Else
                        .GradientStyle = GradientPicker.GradientKind.Linear
                        .LinearAngle = sgc.LinearAngle
                    End If

                    .Stops = sgc.PathInterpolationStops
                End With
                ' Blocks until the user closes the drop-down, so the picker values read next are
                ' the edited ones.
                editorService.DropDownControl(Editor)
                Return (New GradientSettings(Editor.Stops, Editor.PathCenterPoint))
                End Using
            End If
        End If
        Return MyBase.EditValue(context, provider, value)
    End Function
    Public Overrides Function GetPaintValueSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function
    ''' <summary>
    ''' Draws the preview swatch: a white background, then a left-to-right gradient across the
    ''' bounds using the setting's colors and offsets. The brush's two black colors are replaced by
    ''' InterpolationColors. GDI+ requires the offsets to match the colors in count and to run from
    ''' 0 to 1.
    ''' </summary>
    Public Overrides Sub PaintValue(ByVal e As System.Drawing.Design.PaintValueEventArgs)
        e.Graphics.FillRectangle(Brushes.White, e.Bounds)
        Dim pathStops As GradientSettings = CType(e.Value, GradientSettings)
        Using linearBrush As New Drawing2D.LinearGradientBrush(e.Bounds, Color.Black, Color.Black, Drawing2D.LinearGradientMode.Horizontal)
            Dim colorBlend As New Drawing2D.ColorBlend
            With colorBlend
                .Colors = pathStops.GetGradientColors()
                .Positions = pathStops.GetGradientOffsets()
            End With
            linearBrush.InterpolationColors = colorBlend
            e.Graphics.FillRectangle(linearBrush, e.Bounds)
        End Using
    End Sub

End Class
