Imports System.Drawing.Printing

''' <summary>
''' A RichTextBox that can print its text page by page inside a PrintDocument's PrintPage event.
''' </summary>
Friend Class PrintableRichTextBox
    Inherits RichTextBox

    ''' <summary>
    ''' Draws the text from charFrom (up to charTo) inside the page margins in the box's font and
    ''' returns the index of the first character that did not fit, so the caller can go on with the
    ''' next page while it is below TextLength.
    ''' </summary>
    Public Function PrintPage(ByVal charFrom As Integer, ByVal charTo As Integer, ByVal e As PrintPageEventArgs) As Integer
        Dim last As Integer = Math.Min(charTo, Me.TextLength)
        If charFrom >= last Then Return last
        Dim text As String = Me.Text.Substring(charFrom, last - charFrom)
        Dim area As New RectangleF(e.MarginBounds.Left, e.MarginBounds.Top, e.MarginBounds.Width, e.MarginBounds.Height)
        Dim charsFitted As Integer = 0
        Dim linesFilled As Integer = 0
        Using format As New StringFormat(StringFormatFlags.LineLimit)
            e.Graphics.MeasureString(text, Me.Font, area.Size, format, charsFitted, linesFilled)
            If charsFitted <= 0 Then charsFitted = text.Length
            Using brush As New SolidBrush(Me.ForeColor)
                e.Graphics.DrawString(text.Substring(0, charsFitted), Me.Font, brush, area, format)
            End Using
        End Using
        Return charFrom + charsFitted
    End Function
End Class
