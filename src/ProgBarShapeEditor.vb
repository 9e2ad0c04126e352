' Supplies a property-grid editor that picks a progress bar's gradient focal points in a modal
' FocalPointDialog. EditValue finds the GradientProgressBar being edited and scales the dialog's
' preview shape to the bar's proportions. It then copies the bar's colours, style, font, side,
' corners and focal points onto the preview. When the dialog is confirmed, the bar is refreshed
' and the preview's focal points become the new value. On cancel, or when no editor service is
' available, the old value comes back unchanged.
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Windows.Forms.Design

Friend NotInheritable Class ProgBarShapeEditor
    Inherits System.Drawing.Design.UITypeEditor

#Region "Public"

#Region "Overrides"
    Public Overrides Function GetEditStyle(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.Drawing.Design.UITypeEditorEditStyle
        Return System.Drawing.Design.UITypeEditorEditStyle.Modal
    End Function

    Public Overrides Function EditValue(ByVal context As System.ComponentModel.ITypeDescriptorContext, ByVal provider As System.IServiceProvider, ByVal value As Object) As Object
        Dim EditorService As IWindowsFormsEditorService = DirectCast(provider.GetService(GetType(IWindowsFormsEditorService)), IWindowsFormsEditorService)
        If EditorService Is Nothing Then Return value
        Dim sld As New GradientProgressBar
        ' Only an instance whose type is exactly GradientProgressBar is used directly. Any other
        ' instance is treated as an OptionsHolder and asked for its bar.
        If context.Instance.GetType Is GetType(GradientProgressBar) Then
            sld = context.Instance
        Else
            sld = DirectCast(context.Instance, OptionsHolder).GetProgressBar()
        End If
        Dim oEditor As New FocalPointDialog
        With oEditor
            Dim SliderSize As Integer = 0
            Dim TrackSize As Integer = 0
            ' A horizontal Cylon bar measures its slider length against the bar height, and a
            ' vertical one measures the bar width against the slider length. Every other kind uses
            ' the whole bar.
            If sld.GetBarKind() = GradientProgressBar.ColorBarKind.CylonBar Then
                If sld.GetOrientation() = GradientProgressBar.LayoutOrientation.Horizontal Then
                    SliderSize = sld.GetSliderSize()
                    TrackSize = sld.Height
                Else
                    SliderSize = sld.Width
                    TrackSize = sld.GetSliderSize()
                End If
            Else
                SliderSize = sld.Width
                TrackSize = sld.Height
            End If
            Dim WidthMultiplier As Single
            ' The preview keeps the bar's aspect ratio by shrinking one side and centring the
            ' shape in the panel. For example, slider 200, track 50 and a 100-wide shape give
            ' height 25 and a multiplier of 25/50 = 0.5. Equal sizes take the Else branch.
            If SliderSize > TrackSize Then
                .TheShape.Height = CInt(.TheShape.Width * (TrackSize / SliderSize))
                .TheShape.Top = (.ShapeHolderPanel.Height - .TheShape.Height) / 2
                WidthMultiplier = .TheShape.Height / TrackSize
            Else
                .TheShape.Width = CInt(.TheShape.Height * (SliderSize / TrackSize))
                .TheShape.Left = (.ShapeHolderPanel.Width - .TheShape.Width) / 2
                WidthMultiplier = .TheShape.Width / SliderSize
            End If
            .TheShape.SetShapeColor(sld.GetShapeColor())
            .TheShape.SetColorGradient(sld.GetColorGradient())
            .TheShape.SetColorBlend(sld.GetColorBlend())
            .TheShape.SetSliderStyle(sld.GetSliderStyle())
            .TheShape.SetTextFont(sld.GetTextFont())
            .TheShape.SetTextColor(sld.GetTextColor())
            .TheShape.SetSliderSide(sld.GetSliderSide())
            ' Corner radii use the same multiplier, so a radius of 10 on the bar becomes 5 in that
            ' example.
            .TheShape.SetCorners(New ProgBar.CornersProperty(CSng(sld.GetCorners().UpperLeft * WidthMultiplier), CSng(sld.GetCorners().UpperRight * WidthMultiplier), CSng(sld.GetCorners().LowerLeft * WidthMultiplier), CSng(sld.GetCorners().LowerRight * WidthMultiplier)))
            .TheShape.SetFocalPoints(New NormalizedPointPair(sld.GetFocalPoints().GetStartPoint(), sld.GetFocalPoints().GetEndPoint()))
        End With
        ' The dialog is disposed on both exits, and cancel returns the original value so the
        ' property stays unchanged.
        If EditorService.ShowDialog(oEditor) = System.Windows.Forms.DialogResult.Cancel Then
            oEditor.Dispose()
            Return value
        End If
        sld.Refresh()
        Dim oResult As Object = oEditor.TheShape.GetFocalPoints()
        oEditor.Dispose()
        Return oResult
    End Function

#End Region

#End Region

End Class
