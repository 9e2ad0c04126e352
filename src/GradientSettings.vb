''' <summary>
''' Holds a gradient's stop colours and their positions as two parallel arrays.
''' </summary>
Friend NotInheritable Class GradientSettings


    ' **************************************************************************************

    Private m_Colors() As Color
    ''' <summary>
    ''' Read alongside m_Colors index by index; the setters do not check that the two lengths agree.
    ''' </summary>
    Private m_Positions() As Single

    ' **************************************************************************************

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Takes the colours and positions of the stops chosen in the GradientPicker; the path centre
    ''' point stays with the bar that owns it.
    ''' </summary>
    Public Sub New(ByVal stops As GradientSettings, ByVal centerPoint As NormalizedPointPair)
        ' Takes the array references from stops, so both objects share the same arrays afterwards;
        ' centerPoint is not used.
        m_Colors = stops.GetGradientColors()
        m_Positions = stops.GetGradientOffsets()
    End Sub

    ''' <summary>
    ''' Returns the stored array itself. It is Nothing after the parameterless constructor until a
    ''' setter runs.
    ''' </summary>
    Public Function GetGradientColors() As Color()

        Return m_Colors

    End Function


    Public Sub SetGradientColors(ByVal value As Color())
        m_Colors = value

    End Sub

    ' **************************************************************************************

    Public Function GetGradientOffsets() As Single()

        Return m_Positions

    End Function


    Public Sub SetGradientOffsets(ByVal value As Single())
        m_Positions = value

    End Sub

    ' **************************************************************************************

    Public Overrides Function ToString() As String

        ' Every instance shows this fixed text, whatever its stops.
        Return "Custom..."

    End Function

    ' **************************************************************************************


End Class
