''' <summary>
''' Draws a linear gradient background from ForeColor to BackColor at a set angle and centres a
''' single line of text over it, matching the public label panel but visible only within this
''' assembly. Setters that change the look store their value and call RePaint. RePaint disposes the
''' previous brush, builds a gradient for the current client rectangle and invalidates the control
''' and its children. OnPaintBackground uses that brush and then draws the text, so OnResize,
''' OnCreateControl and OnBackColorChanged each rebuild the brush when size or colour changes.
''' </summary>
Friend NotInheritable Class GradientTextPanel : Inherits Panel
#Region "Fields"
    Private m_GradAngle As Single
    ''' <summary>
    ''' Starts as a solid brush in the system control colour. After any RePaint on a non-empty
    ''' client area, it is a gradient brush.
    ''' </summary>
    Private m_GradBrush As Brush = New SolidBrush(SystemColors.Control)
    Private m_isUserPaint As Boolean = False
    ''' <summary>
    ''' When this is set True, OnResize exits without rebuilding the brush or calling the base, so
    ''' Resize is not raised.
    ''' </summary>
    Private m_isRepainted As Boolean = False
    Private m_Text As String = String.Empty
    Private m_TextColor As Color = Color.FromKnownColor(KnownColor.ControlDarkDark)
    Private m_TextFont As Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point, 0)
    ''' <summary>
    ''' Added to the vertical centre of the text point; for example, 10 draws the text 10 pixels
    ''' lower.
    ''' </summary>
    Private m_TextOffsetY As Integer = 0

#End Region

#Region "Properties"

    Public Function GetGradientAngle() As Single

        Return Me.m_GradAngle

    End Function
    ''' <summary>
    ''' Degrees clockwise from the x-axis; for example, 45 runs the colours diagonally across the
    ''' panel.
    ''' </summary>
    Public Sub SetGradientAngle(ByVal GradAngle As Single)

        Me.m_GradAngle = GradAngle
        Me.RePaint()

    End Sub

#End Region

#Region "Constructor"

    Public Sub New()
        Me.SetStyle(ControlStyles.UserPaint Or ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
        Me.UpdateStyles()
    End Sub

#End Region

    ''' <summary>
    ''' Setting ForeColor moves the gradient's start colour; the text keeps the colour given by
    ''' SetTextColor.
    ''' </summary>
    Public Overrides Property ForeColor() As Color

        Set(ByVal value As Color)

            MyBase.ForeColor = value
            Me.RePaint()

        End Set
        Get

            Return MyBase.ForeColor

        End Get

    End Property

    Public Overrides Property BackColor() As Color

        Set(ByVal value As Color)
            MyBase.BackColor = value
            Me.RePaint()

        End Set

        Get

            Return MyBase.BackColor

        End Get

    End Property

#Region "Methods"

    Public Function IsLayoutSuspended() As Boolean

        Return Me.m_isRepainted

    End Function
    Public Sub SetLayoutSuspended(ByVal IsRepainted As Boolean)

        Me.m_isRepainted = IsRepainted

    End Sub

    Public Function GetText() As String

        Return Me.m_Text

    End Function


    Public Sub SetText(ByVal Text As String)

        Me.m_Text = Text
        Me.RePaint()

    End Sub

    Public Function GetTextColor() As Color

        Return Me.m_TextColor

    End Function


    Public Sub SetTextColor(ByVal TextColor As Color)

        Me.m_TextColor = TextColor
        Me.RePaint()

    End Sub


    Public Function GetTextFont() As Font

        Return Me.m_TextFont

    End Function


    Public Sub SetTextFont(ByVal TextFont As Font)

        Me.m_TextFont = TextFont
        Me.RePaint()

    End Sub


    Public Function GetTextOffsetY() As Integer

        Return Me.m_TextOffsetY

    End Function


    ''' <summary>
    ''' There is no RePaint here, so the new offset is used at the next paint from any other cause.
    ''' </summary>
    Public Sub SetTextOffsetY(ByVal TextOffsetY As Integer)

        Me.m_TextOffsetY = TextOffsetY

    End Sub


    Private Sub RePaint()

        ' Disposing before rebuilding means an empty ClientRectangle, which gets no new brush,
        ' leaves a disposed brush in the field; OnPaintBackground then paints the plain background
        ' instead.
        If Me.m_GradBrush IsNot Nothing Then Me.m_GradBrush.Dispose()

        If Me.ClientRectangle.Width > 0 AndAlso Me.ClientRectangle.Height > 0 Then
            ' The gradient is fixed to the rectangle passed now, which is why a resize has to
            ' rebuild it.
            Me.m_GradBrush = New Drawing2D.LinearGradientBrush(Me.ClientRectangle, Me.ForeColor, Me.BackColor, Me.m_GradAngle, True)
        End If

        Me.Invalidate(True)

    End Sub

#End Region


#Region "Overrided Methods"

    Protected Overrides Sub OnCreateControl()

        Me.RePaint()
        MyBase.OnCreateControl()

    End Sub
    Protected Overrides Sub OnLayout(ByVal levent As System.Windows.Forms.LayoutEventArgs)

        ' The base layout, and with it the Layout event, runs only once the panel has a parent.
        If Me.Parent IsNot Nothing Then MyBase.OnLayout(levent)

    End Sub
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)

        ' Paints BackColor underneath first, so a solid background remains if the gradient fill
        ' throws.
        MyBase.OnPaintBackground(e)
        Try
            ' Paint background with gradient

            e.Graphics.FillRectangle(Me.m_GradBrush, Me.ClientRectangle)

        Catch ex As Exception

            ' call base, this occurs when no proper gradient is specified
            MyBase.OnPaintBackground(e)
            ' Leaves without drawing the text.
            Return

        End Try


        ' Create a StringFormat object with the each line of text, and the block 
        ' of text centered on the page.
        Using stringFormat As New StringFormat()
        With stringFormat
            stringFormat.Alignment = StringAlignment.Center
            stringFormat.LineAlignment = StringAlignment.Center

        End With

        ' Draw text to screen.
        Using textBrush As New SolidBrush(Me.m_TextColor)
            ' Half sizes go through Convert.ToInt32, which rounds halves to even. A width of 203
            ' gives 101.5, drawn at x = 102, while 201 gives 100.5, drawn at x = 100.
            e.Graphics.DrawString(Me.m_Text, Me.m_TextFont, textBrush, Convert.ToInt32(Me.ClientSize.Width / 2), Convert.ToInt32(Me.ClientSize.Height / 2) + m_TextOffsetY, stringFormat)
        End Using
        End Using


    End Sub
    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)

        ' Until the flag is cleared, each resize leaves the brush sized to the earlier rectangle.
        If Me.m_isRepainted = True Then Exit Sub

        Try
            Me.RePaint()

        Catch ex As Exception

        Finally
            ' Base OnResize, which raises Resize, runs whether or not RePaint throws.
            MyBase.OnResize(e)
        End Try

    End Sub
    Protected Overrides Sub OnBackColorChanged(ByVal e As System.EventArgs)

        MyBase.OnBackColorChanged(e)
        ' Also runs when the colour comes from the parent, a path that skips the BackColor setter.
        Me.RePaint()

    End Sub

#End Region

End Class
