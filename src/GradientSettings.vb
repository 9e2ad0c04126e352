''' <summary>
''' Pairs a colour array with a position array for a custom gradient; neither setter checks that the
''' lengths match, and both arrays are kept by reference, not copied.
''' </summary>
Friend NotInheritable Class GradientSettings


    ' **************************************************************************************

    Private m_Colors() As Color
    Private m_Positions() As Single

    ' **************************************************************************************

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

        ' Fixed caption, whatever colours are stored.
        Return "Custom..."

    End Function

    ' **************************************************************************************


End Class
