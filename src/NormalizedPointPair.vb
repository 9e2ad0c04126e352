''' <summary>
''' Stores a start point and an end point, clamping each coordinate into the range 0 to 1.
''' </summary>
Friend NotInheritable Class NormalizedPointPair


    ' **************************************************************************************

    Private m_StartColor As PointF
    ''' <summary>
    ''' Despite the Color in their names, both fields hold points, and both start at (0, 0).
    ''' </summary>
    Private m_EndColor As PointF

    ' **************************************************************************************

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Goes through the setters, so values passed to the constructor are clamped too.
    ''' </summary>
    Public Sub New(ByVal startPoint As PointF, ByVal endPoint As PointF)
        SetStartPoint(startPoint)
        SetEndPoint(endPoint)
    End Sub

    Public Sub New(ByVal startX As Single, ByVal startY As Single, ByVal endX As Single, ByVal endY As Single)
        Me.New(New PointF(startX, startY), New PointF(endX, endY))
    End Sub

    Public Function GetStartPoint() As PointF

        Return m_StartColor

    End Function

    ''' <summary>
    ''' Ensures the position falls within the range 0 to 1
    ''' </summary>
    Public Sub SetStartPoint(ByVal value As PointF)

        ' PointF is a structure passed ByVal, so these edits change only the local copy before it
        ' is stored. For example, (1.5, -0.2) is stored as (1, 0). A NaN coordinate fails every
        ' comparison and is stored unchanged.
        If value.X < 0 Then value.X = 0
        If value.X > 1 Then value.X = 1

        If value.Y < 0 Then value.Y = 0
        If value.Y > 1 Then value.Y = 1

        m_StartColor = value

    End Sub

    ' **************************************************************************************

    Public Function GetEndPoint() As PointF

        Return m_EndColor

    End Function


    ''' <summary>
    ''' Clamps each coordinate the same way as SetStartPoint.
    ''' </summary>
    Public Sub SetEndPoint(ByVal value As PointF)

        If value.X < 0 Then value.X = 0
        If value.X > 1 Then value.X = 1

        If value.Y < 0 Then value.Y = 0
        If value.Y > 1 Then value.Y = 1

        m_EndColor = value

    End Sub

    ' **************************************************************************************

    Public Overrides Function ToString() As String

        ' The labels say Color, but the values printed are the two points.
        Return "Start Color: " & m_StartColor.ToString & "; End Color: " & m_EndColor.ToString

    End Function

    ' **************************************************************************************

End Class
