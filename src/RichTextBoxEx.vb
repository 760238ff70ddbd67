Imports System.Drawing.Printing

''' <summary>
''' A RichTextBox that prints its text page by page. The text is drawn line by line with the
''' page's Graphics inside its margins, in the box's font; long lines wrap at the right margin.
''' The page is drawn in points, which every printer's Graphics places alike (Mono's misplaces text
''' drawn in its default unit).
''' </summary>
Public Class RichTextBoxEx
    Inherits RichTextBox

    Private _format As StringFormat

    ''' <summary>
    ''' Draws the text from charFrom up to charTo on the page, unless measureOnly is set, and
    ''' returns the index of the first character that did not fit. A line that is higher than the
    ''' whole page is drawn cut off, so that every page moves on.
    ''' </summary>
    Public Function FormatRange(ByVal measureOnly As Boolean, ByVal e As PrintPageEventArgs, ByVal charFrom As Integer, ByVal charTo As Integer) As Integer
        If _format Is Nothing Then _format = New StringFormat(StringFormat.GenericTypographic)

        ' The margins come in hundredths of an inch; a point is 1/72 inch.
        Dim m As Rectangle = e.MarginBounds
        Dim area As New RectangleF(m.X * 0.72F, m.Y * 0.72F, m.Width * 0.72F, m.Height * 0.72F)
        Dim unit As GraphicsUnit = e.Graphics.PageUnit
        e.Graphics.PageUnit = GraphicsUnit.Point

        Dim text As String = Me.Text
        Dim y As Single = area.Top
        Dim pos As Integer = charFrom

        Do While pos < charTo
            Dim ende As Integer = text.IndexOf(vbLf, pos, charTo - pos)
            If ende = -1 Then ende = charTo
            Dim line As String = text.Substring(pos, ende - pos)

            Dim height As Single = Math.Max(e.Graphics.MeasureString(line, Font, New SizeF(area.Width, Single.MaxValue), _format).Height, Font.GetHeight(e.Graphics))
            If y + height > area.Bottom And y > area.Top Then Exit Do

            If Not measureOnly Then
                e.Graphics.DrawString(line, Font, Brushes.Black, New RectangleF(area.Left, y, area.Width, area.Bottom - y), _format)
            End If

            y += height
            pos = Math.Min(ende + 1, charTo)
        Loop

        e.Graphics.PageUnit = unit
        Return pos
    End Function

    ''' <summary>
    ''' Frees what FormatRange kept for the pages of one print job.
    ''' </summary>
    Public Sub FormatRangeDone()
        If _format IsNot Nothing Then _format.Dispose()
        _format = Nothing
    End Sub

End Class
