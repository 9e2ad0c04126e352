Imports System.Drawing.Drawing2D

Friend NotInheritable Class GradientPanel
    Inherits Panel

    ' Deklarasjoner av variabler
    Private gradientAngle As Single
    Private backgroundBrush As Brush = New SolidBrush(SystemColors.Control)
    Private unusedFlag As Boolean = False
    Private suspendLayoutFlag As Boolean = False
    Private displayText As String = String.Empty
    Private textColor As Color = Color.FromKnownColor(KnownColor.ControlDarkDark)
    Private textFont As Font = New Font("Verdana", 12.0F, FontStyle.Regular, GraphicsUnit.Point, 0)
    Private textOffsetY As Integer = 0

    ' Konstruktøren
    Public Sub New()
        MyBase.New()
        ' Background and text are painted together in WM_PAINT into a buffer, which keeps resizing
        ' and colour changes from flickering.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer Or ControlStyles.UserPaint, True)
        Me.UpdateStyles()
    End Sub

    ' Egenskap for gradienten
    Public Function GetGradientAngle() As Single
        Return gradientAngle
    End Function

    Public Sub SetGradientAngle(ByVal value As Single)
        gradientAngle = value
        UpdateGradient()
    End Sub

    ' Deklarasjon for endring av forgrunnsfargen
    Public Overrides Property ForeColor() As Color
        Get
            Return MyBase.ForeColor
        End Get
        Set(ByVal Value As Color)
            MyBase.ForeColor = Value
            UpdateGradient()
        End Set
    End Property

    ' Deklarasjon for endring av bakgrunnsfargen
    Public Overrides Property BackColor() As Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal Value As Color)
            MyBase.BackColor = Value
            UpdateGradient()
        End Set
    End Property

    ' Egenskap for den statiske framheving
    Public Function GetSuspendLayout() As Boolean
        Return suspendLayoutFlag
    End Function

    Public Sub SetSuspendLayout(ByVal value As Boolean)
        suspendLayoutFlag = value
    End Sub

    ' Egenskap for teksten
    Public Function GetDisplayText() As String
        Return displayText
    End Function

    Public Sub SetDisplayText(ByVal value As String)
        displayText = value
        UpdateGradient()
    End Sub

    ' Egenskap for farge teksten
    Public Function GetTextColor() As Color
        Return textColor
    End Function

    Public Sub SetTextColor(ByVal value As Color)
        textColor = value
        UpdateGradient()
    End Sub

    ' Egenskap for teksteskrift
    Public Function GetTextFont() As Font
        Return textFont
    End Function

    Public Sub SetTextFont(ByVal value As Font)
        textFont = value
        UpdateGradient()
    End Sub

    ' Egenskap for tekstforskyvning
    Public Function GetTextOffsetY() As Integer
        Return textOffsetY
    End Function

    Public Sub SetTextOffsetY(ByVal value As Integer)
        ' The new offset appears only at the next repaint.
        textOffsetY = value
    End Sub

    ' Under-rutine ** oppdater skjermen og laste gradienten
    Private Sub UpdateGradient()
        ' Each call creates a new brush, so the previous one is disposed first.
        If Not backgroundBrush Is Nothing Then
            backgroundBrush.Dispose()
        End If
        ' ForeColor is the start colour and BackColor the end colour, and the angle is in degrees.
        ' A client area with zero width or height makes this constructor throw, which is why the
        ' resize path catches errors.
        Me.backgroundBrush = New LinearGradientBrush(Me.ClientRectangle, Me.ForeColor, Me.BackColor, Me.gradientAngle, True)
        Me.Invalidate(True)
    End Sub

    ' Ved opprettelse av objektet
    Protected Overrides Sub OnCreateControl()
        ' The brush is built here so it covers the real client area before the control first
        ' shows.
        UpdateGradient()
        MyBase.OnCreateControl()
    End Sub

    ' Endring av layout
    Protected Overrides Sub OnLayout(ByVal e As System.Windows.Forms.LayoutEventArgs)
        ' Layout runs only once the panel has a parent.
        If Not Me.Parent Is Nothing Then
            MyBase.OnLayout(e)
        End If
    End Sub

    ' Bakgrunnsmaling
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' Sjekk for nødvendige og legge gradienten
        Try
            e.Graphics.FillRectangle(Me.backgroundBrush, Me.ClientRectangle)
        Catch ex As Exception
            MyBase.OnPaintBackground(e)
            Return
        End Try
        Dim stringFormat As StringFormat = New StringFormat
        With stringFormat
            .Alignment = StringAlignment.Center
            .LineAlignment = StringAlignment.Center
        End With
        ' The text is centred on the point (Width/2, Height/2 + offset), so a 200x50 client area
        ' with offset 4 centres it at (100, 29).
        e.Graphics.DrawString(Me.displayText, Me.textFont, New SolidBrush(Me.textColor), Convert.ToInt32((Me.ClientSize.Width / 2)), CType((Convert.ToInt32((Me.ClientSize.Height / 2)) + Me.textOffsetY), Single), stringFormat)
    End Sub

    ' Endring av størrelse
    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        ' Statisk hacking for nå, ikke prøv å whin-Thumb-kontrollene hvis du ikke vil det
        If (Me.suspendLayoutFlag = True) Then
            ' While the flag is set, resizing keeps the brush sized to the previous client area.
            Return
        End If
        ' oppdaterer gradienten
        Try
            UpdateGradient()
        Catch ex As Exception
            MyBase.OnResize(e)
            Return
        End Try
    End Sub

    ' Endring av bakgrunnsfargen
    Protected Overrides Sub OnBackColorChanged(ByVal e As EventArgs)
        MyBase.OnBackColorChanged(e)
        UpdateGradient()
    End Sub
End Class
