Imports System.Drawing.Drawing2D

''' <summary>
''' A progress bar drawn with a gradient fill and a text (a title or the percentage) over the bar.
''' </summary>
Public Class GradientProgressBar
    Inherits Control

    Public Enum FillExtent
        Full
        [Partial]
    End Enum

    Public Enum FillKind
        Solid
        GradientLinear
        GradientPath
        Hatch
        Texture
    End Enum

    Public Enum ColorBarKind
        Bar
        CylonBar
    End Enum

    Public Enum AxisSelection
        None
        Horizontal
        Vertical
        Both
    End Enum

    Public Enum GradientDirection
        Up_Right
        Up_Left
        Down_Right
        Down_Left
    End Enum

    Public Enum LayoutOrientation
        Horizontal
        Vertical
    End Enum

    Public Enum ShapeKind
        Rectangle
        Ellipse
        Text
    End Enum

    Public Enum EdgeKind
        None
        Shadow
        Outline
    End Enum

    Public Enum TextPlacement
        OverBar
        Hidden
    End Enum

    Public Enum MarkerKind
        None
        FormatStrPercent
        FormatStrValue
        Title
    End Enum

    ''' <summary>
    ''' Space between the border and the bar, side by side.
    ''' </summary>
    Public NotInheritable Class BarPadding
        Private ReadOnly m_Owner As GradientProgressBar
        Friend Left, Top, Right, Bottom As Integer

        Friend Sub New(ByVal owner As GradientProgressBar)
            m_Owner = owner
        End Sub

        Public Sub SetAll(ByVal value As Integer)
            Left = value : Top = value : Right = value : Bottom = value
            m_Owner.Invalidate()
        End Sub

        Public Sub SetLeft(ByVal value As Integer)
            Left = value : m_Owner.Invalidate()
        End Sub

        Public Sub SetTop(ByVal value As Integer)
            Top = value : m_Owner.Invalidate()
        End Sub

        Public Sub SetRight(ByVal value As Integer)
            Right = value : m_Owner.Invalidate()
        End Sub

        Public Sub SetBottom(ByVal value As Integer)
            Bottom = value : m_Owner.Invalidate()
        End Sub
    End Class

    Private m_Value As Integer = 0
    Private m_Maximum As Integer = 100
    Private m_CheckedNum As Integer = 0
    Private m_BaseColor As Color = Color.LightGray
    Private m_StartColor As Color = Color.White
    Private m_EndColor As Color = Color.RoyalBlue
    Private m_BorderColor As Color = Color.LightSteelBlue
    Private m_BorderWidth As Integer = 1
    Private m_ShowBorder As Boolean = True
    Private m_Gradient As GradientSettings
    Private m_GradientPoints As NormalizedPointPair
    Private m_FillExtent As FillExtent = FillExtent.Full
    Private m_FillKind As FillKind = FillKind.GradientLinear
    Private m_HatchStyle As HatchStyle = HatchStyle.SmallCheckerBoard
    Private m_GradientMode As LinearGradientMode = LinearGradientMode.Vertical
    Private m_Texture As Image
    Private m_WrapMode As WrapMode = WrapMode.Clamp
    Private m_ColorBarKind As ColorBarKind = ColorBarKind.Bar
    Private m_AxisSelection As AxisSelection = AxisSelection.Both
    Private m_GradientDirection As GradientDirection = GradientDirection.Up_Right
    Private m_Orientation As LayoutOrientation = LayoutOrientation.Horizontal
    Private m_ShapeKind As ShapeKind = ShapeKind.Rectangle
    Private m_EdgeKind As EdgeKind = EdgeKind.None
    Private m_TitleEdgeKind As EdgeKind = EdgeKind.None
    Private m_EdgeVisible As Boolean = False
    Private m_TextAlignment As StringAlignment = StringAlignment.Center
    Private m_LineAlignment As StringAlignment = StringAlignment.Center
    Private m_Title As String = String.Empty
    Private m_TextPlacement As TextPlacement = TextPlacement.OverBar
    Private m_MarkerKind As MarkerKind = MarkerKind.FormatStrPercent
    Private m_BarPadding As Integer = 0
    Private m_BarMargin As Padding = New Padding(0)
    Private m_ShadowDepth As Integer = 0
    Private m_CornerRadius As Single = 0
    Private m_PatternFont As Font
    Private ReadOnly m_BorderPadding As BarPadding

    Public Sub New()
        m_BorderPadding = New BarPadding(Me)
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
    End Sub

#Region " Value "
    Public Function GetValue() As Integer
        Return m_Value
    End Function

    Public Sub SetValue(ByVal value As Integer)
        m_Value = Math.Max(0, Math.Min(value, m_Maximum))
        Invalidate()
    End Sub

    Public Function GetMaximum() As Integer
        Return m_Maximum
    End Function

    Public Sub SetMaximum(ByVal value As Integer)
        m_Maximum = Math.Max(1, value)
        If m_Value > m_Maximum Then m_Value = m_Maximum
        Invalidate()
    End Sub

    Public Property Value() As Integer
        Get
            Return GetValue()
        End Get
        Set(ByVal v As Integer)
            SetValue(v)
        End Set
    End Property

    Public Property Maximum() As Integer
        Get
            Return GetMaximum()
        End Get
        Set(ByVal v As Integer)
            SetMaximum(v)
        End Set
    End Property

    ''' <summary>
    ''' The number of items the run will handle (the ripper's checked tracks).
    ''' </summary>
    Public Sub SetCheckedNum(ByVal value As Integer)
        m_CheckedNum = value
    End Sub
#End Region

#Region " Appearance "
    Public Sub SetBaseColor(ByVal value As Color)
        m_BaseColor = value : Invalidate()
    End Sub

    Friend Sub SetGradient(ByVal value As GradientSettings)
        m_Gradient = value : Invalidate()
    End Sub

    Public Sub SetStartColor(ByVal value As Color)
        m_StartColor = value : Invalidate()
    End Sub

    Public Sub SetEndColor(ByVal value As Color)
        m_EndColor = value : Invalidate()
    End Sub

    Public Sub SetFillExtent(ByVal value As FillExtent)
        m_FillExtent = value : Invalidate()
    End Sub

    Public Sub SetBarPadding(ByVal value As Integer)
        m_BarPadding = value : Invalidate()
    End Sub

    Public Sub SetBarMargin(ByVal value As Padding)
        m_BarMargin = value : Invalidate()
    End Sub

    Public Sub SetFillKind(ByVal value As FillKind)
        m_FillKind = value : Invalidate()
    End Sub

    Public Sub SetHatchStyle(ByVal value As HatchStyle)
        m_HatchStyle = value : Invalidate()
    End Sub

    Public Sub SetGradientMode(ByVal value As LinearGradientMode)
        m_GradientMode = value : Invalidate()
    End Sub

    ''' <summary>
    ''' The image used by the Texture fill.
    ''' </summary>
    Public Sub SetBlend(ByVal value As Image)
        m_Texture = value : Invalidate()
    End Sub

    Public Sub SetWrapMode(ByVal value As WrapMode)
        m_WrapMode = value : Invalidate()
    End Sub

    Public Sub SetColorBarKind(ByVal value As ColorBarKind)
        m_ColorBarKind = value : Invalidate()
    End Sub

    Public Sub SetShowBorder(ByVal value As Boolean)
        m_ShowBorder = value : Invalidate()
    End Sub

    Public Sub SetBorderColor(ByVal value As Color)
        m_BorderColor = value : Invalidate()
    End Sub

    Public Sub SetBorderWidth(ByVal value As Integer)
        m_BorderWidth = value : Invalidate()
    End Sub

    Public Function GetBorderPadding() As BarPadding
        Return m_BorderPadding
    End Function

    Public Sub SetAxisSelection(ByVal value As AxisSelection)
        m_AxisSelection = value
    End Sub

    Public Sub SetShadowDepth(ByVal value As Integer)
        m_ShadowDepth = value
    End Sub

    Public Sub SetCornerRadius(ByVal value As Single)
        m_CornerRadius = value : Invalidate()
    End Sub

    Public Sub SetGradientDirection(ByVal value As GradientDirection)
        m_GradientDirection = value
    End Sub

    Friend Function GetGradientPoints() As NormalizedPointPair
        If m_GradientPoints Is Nothing Then m_GradientPoints = New NormalizedPointPair()
        Return m_GradientPoints
    End Function

    Friend Sub SetGradientPoints(ByVal value As NormalizedPointPair)
        m_GradientPoints = value
    End Sub

    Public Sub SetLayoutOrientation(ByVal value As LayoutOrientation)
        m_Orientation = value : Invalidate()
    End Sub

    Public Sub SetShapeKind(ByVal value As ShapeKind)
        m_ShapeKind = value : Invalidate()
    End Sub

    Public Sub SetEdgeKind(ByVal value As EdgeKind)
        m_EdgeKind = value
    End Sub

    Public Sub SetEdgeVisible(ByVal value As Boolean)
        m_EdgeVisible = value
    End Sub

    Public Sub SetTextAlignment(ByVal value As StringAlignment)
        m_TextAlignment = value : Invalidate()
    End Sub

    Public Sub SetLineAlignment(ByVal value As StringAlignment)
        m_LineAlignment = value : Invalidate()
    End Sub

    Public Sub SetTitle(ByVal value As String)
        m_Title = value : Invalidate()
    End Sub

    Public Sub SetTextPlacement(ByVal value As TextPlacement)
        m_TextPlacement = value : Invalidate()
    End Sub

    Public Sub SetTitleEdgeKind(ByVal value As EdgeKind)
        m_TitleEdgeKind = value
    End Sub

    Public Sub SetMarkerKind(ByVal value As MarkerKind)
        m_MarkerKind = value : Invalidate()
    End Sub

    Public Sub SetPatternFont(ByVal value As Font)
        m_PatternFont = value
    End Sub
#End Region

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        g.SmoothingMode = SmoothingMode.AntiAlias
        Dim outer As New Rectangle(0, 0, Math.Max(1, Width - 1), Math.Max(1, Height - 1))
        Using back As New SolidBrush(m_BaseColor)
            g.FillRectangle(back, outer)
        End Using

        Dim inner As New Rectangle(outer.Left + m_BorderPadding.Left, outer.Top + m_BorderPadding.Top, _
            Math.Max(1, outer.Width - m_BorderPadding.Left - m_BorderPadding.Right), Math.Max(1, outer.Height - m_BorderPadding.Top - m_BorderPadding.Bottom))
        Dim fraction As Double = m_Value / CDbl(Math.Max(1, m_Maximum))
        Dim bar As Rectangle = inner
        If m_Orientation = LayoutOrientation.Horizontal Then
            bar.Width = CInt(inner.Width * fraction)
        Else
            bar.Height = CInt(inner.Height * fraction)
            bar.Y = inner.Bottom - bar.Height
        End If
        If bar.Width > 0 AndAlso bar.Height > 0 Then
            Using fill As Brush = CreateFill(inner)
                g.FillRectangle(fill, bar)
            End Using
        End If

        If m_ShowBorder AndAlso m_BorderWidth > 0 Then
            Using pen As New Pen(m_BorderColor, m_BorderWidth)
                g.DrawRectangle(pen, outer)
            End Using
        End If

        If m_TextPlacement <> TextPlacement.Hidden Then
            Dim text As String
            Select Case m_MarkerKind
                Case MarkerKind.FormatStrPercent : text = CInt(fraction * 100).ToString() & "%"
                Case MarkerKind.FormatStrValue : text = m_Value.ToString() & " / " & m_Maximum.ToString()
                Case MarkerKind.Title : text = m_Title
                Case Else : text = String.Empty
            End Select
            If text.Length > 0 Then
                Using sf As New StringFormat()
                    sf.Alignment = m_TextAlignment
                    sf.LineAlignment = m_LineAlignment
                    Using fore As New SolidBrush(ForeColor)
                        g.DrawString(text, Font, fore, New RectangleF(outer.X, outer.Y, outer.Width, outer.Height), sf)
                    End Using
                End Using
            End If
        End If
    End Sub

    Private Function CreateFill(ByVal area As Rectangle) As Brush
        Select Case m_FillKind
            Case FillKind.Hatch
                Return New HatchBrush(m_HatchStyle, m_EndColor, m_StartColor)
            Case FillKind.Texture
                If m_Texture IsNot Nothing Then
                    Return New TextureBrush(m_Texture, m_WrapMode)
                End If
                Return New SolidBrush(m_EndColor)
            Case FillKind.GradientLinear, FillKind.GradientPath
                Dim lb As New LinearGradientBrush(area, m_StartColor, m_EndColor, m_GradientMode)
                If m_Gradient IsNot Nothing AndAlso m_Gradient.GetGradientColors() IsNot Nothing AndAlso m_Gradient.GetGradientOffsets() IsNot Nothing _
                    AndAlso m_Gradient.GetGradientColors().Length = m_Gradient.GetGradientOffsets().Length AndAlso m_Gradient.GetGradientColors().Length >= 2 Then
                    Dim blend As New ColorBlend()
                    blend.Colors = m_Gradient.GetGradientColors()
                    blend.Positions = m_Gradient.GetGradientOffsets()
                    lb.InterpolationColors = blend
                End If
                Return lb
            Case Else
                Return New SolidBrush(m_EndColor)
        End Select
    End Function

End Class

''' <summary>
''' The panel that holds the ripper's groups, painted with a vertical gradient of its back colour.
''' </summary>
Friend Class BackgroundPanel
    Inherits Panel

    Public Sub New()
        Me.DoubleBuffered = True
        Me.ResizeRedraw = True
    End Sub

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        If Width <= 0 OrElse Height <= 0 Then Return
        Using lb As New LinearGradientBrush(ClientRectangle, ControlPaint.LightLight(BackColor), BackColor, LinearGradientMode.Vertical)
            e.Graphics.FillRectangle(lb, ClientRectangle)
        End Using
    End Sub
End Class
