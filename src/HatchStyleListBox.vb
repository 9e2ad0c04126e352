' Lists every HatchStyle name as an owner-drawn row with a swatch of that pattern, for use as a
' drop-down in a Windows Forms property editor. The constructor fills and sorts the names and
' selects the current one. DrawItem paints each row with the stored fore and back colours, and a
' click closes the editor's drop-down.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows
Imports System.Windows.Forms.Design

<ToolboxItem(False)> _
Friend NotInheritable Class HatchStyleListBox
    Inherits ListBox

#Region " Class Members"

    ''' <summary>
    ''' Nothing when the list is built without an editor service; the click handler checks for that.
    ''' </summary>
    Private _editorService As IWindowsFormsEditorService

    ''' <summary>
    ''' These colours are read on each DrawItem, so setting them affects only rows painted
    ''' afterwards.
    ''' </summary>
    Private _ForeColor As Color
    Private _BackColor As Color

#End Region

#Region " Constructor"

    Public Sub New(ByVal currentHatchStyle As String, ByVal foreColor As Color, ByVal backColor As Color, ByVal editorService As IWindowsFormsEditorService)
        Me._editorService = editorService
        Me.Items.Clear()

        ' GetNames returns aliases of one value as separate names, so each alias gets its own row;
        ' sorting orders the rows alphabetically rather than by value.
        Dim values As String() = [Enum].GetNames(GetType(Drawing2D.HatchStyle))
        Array.Sort(values)

        For Each HatchStyle As String In values
            Me.Items.Add(HatchStyle)
        Next

        ' FindStringExact ignores case and returns -1 when the name is absent, which leaves no row
        ' selected.
        Me.SelectedIndex = Me.FindStringExact(currentHatchStyle)

        Me.SetHatchForeColor(foreColor)
        Me.SetHatchBackColor(backColor)
        ' Owner drawing makes DrawItem paint every row; a height of 21 leaves a 15-pixel swatch
        ' after the 3-pixel inset at top and bottom.
        Me.DrawMode = Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ItemHeight = 21
        Me.Height = 200
        Me.Width = 200
    End Sub

#End Region

#Region " Properties"

    Public Function GetHatchForeColor() As Color
        Return Me._ForeColor
    End Function

    Public Sub SetHatchForeColor(ByVal value As Color)
        Me._ForeColor = value
    End Sub

    Public Function GetHatchBackColor() As Color
        Return Me._BackColor
    End Function

    Public Sub SetHatchBackColor(ByVal value As Color)
        Me._BackColor = value
    End Sub

#End Region

#Region " Event Handlers"

    Private Sub MyClickHandler(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Click
        ' A click closes the drop-down only when an editor service was given.
        If Not Me._editorService Is Nothing Then
            Me._editorService.CloseDropDown()
        End If
    End Sub

    Private Sub MyDrawItemHandler(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles MyBase.DrawItem

        e.DrawBackground()

        ' Index is -1 when there is no item to draw, so then only the background and focus
        ' rectangle are painted.
        If (Not (e.Index = -1)) And (Me.Items.Count > 0) Then

            Dim grfx As Graphics = e.Graphics

            Dim drawRectangle As System.Drawing.Rectangle = e.Bounds
            Dim stringRectangle As System.Drawing.Rectangle = e.Bounds

            ' For a 200-pixel row at X 0, the swatch spans X 0 to 40 and the text area starts at
            ' 42 with width 158.
            drawRectangle.Width = 40
            drawRectangle.Inflate(0, -3)

            stringRectangle.Width = stringRectangle.Width - drawRectangle.Width - 2
            stringRectangle.X = drawRectangle.Right + 2

            Dim currentHatchStyleString As String = Me.Items(e.Index).ToString
            ' The row text is parsed back to its value ignoring case, and alias names give the
            ' same value as their target.
            Dim currentHatchStyle As System.Drawing.Drawing2D.HatchStyle = [Enum].Parse(GetType(System.Drawing.Drawing2D.HatchStyle), currentHatchStyleString, True)
            Dim currentHatchBrush As System.Drawing.Drawing2D.HatchBrush = New System.Drawing.Drawing2D.HatchBrush(currentHatchStyle, Me.GetHatchForeColor, Me.GetHatchBackColor)

            Dim drawText As StringFormat = New StringFormat()
            drawText.Alignment = StringAlignment.Near
            drawText.LineAlignment = StringAlignment.Center
            drawText.FormatFlags = StringFormatFlags.NoWrap

            ' Highlight colours follow the focus state, not the selection state.
            If (e.State And DrawItemState.Focus) = 0 Then
                grfx.FillRectangle(SystemBrushes.Window, stringRectangle)
                grfx.DrawString(currentHatchStyleString, Me.Font, SystemBrushes.WindowText, stringRectangle, drawText)
            Else
                grfx.FillRectangle(SystemBrushes.Highlight, stringRectangle)
                grfx.DrawString(currentHatchStyleString, Me.Font, SystemBrushes.HighlightText, stringRectangle, drawText)
            End If

            grfx.FillRectangle(currentHatchBrush, drawRectangle)
            grfx.DrawRectangle(Pens.Black, drawRectangle)

            ' A brush and a format are created for every row painted, so both are disposed here
            ' each time.
            currentHatchBrush.Dispose()
            drawText.Dispose()

        End If

        e.DrawFocusRectangle()

    End Sub

#End Region

End Class
