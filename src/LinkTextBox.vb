Imports System.Drawing.Printing

''' <summary>
''' A RichTextBox that can print its text page by page.
''' </summary>
Friend Class LinkTextBox
    Inherits RichTextBox

    ''' <summary>
    ''' Lays out the text from charFrom up to charTo line by line in e.MarginBounds, each run in
    ''' its own font and colour, and draws it unless measureOnly is set. Returns the index of the
    ''' first character that did not fit, or charTo when all of it fit.
    ''' </summary>
    Public Function FormatRange(ByVal measureOnly As Boolean, ByVal e As PrintPageEventArgs, ByVal charFrom As Integer, ByVal charTo As Integer) As Integer
        Dim area As Rectangle = e.MarginBounds
        Dim fmt As StringFormat = StringFormat.GenericTypographic
        Dim y As Single = area.Top
        Dim lineStart As Integer = charFrom

        While lineStart < charTo
            Dim lineEnd As Integer = Text.IndexOf(ControlChars.Lf, lineStart)
            If lineEnd < 0 OrElse lineEnd > charTo Then lineEnd = charTo

            ' Runs of one font and colour: start, length, font, colour.
            Dim runs As New List(Of Object())
            Dim lineHeight As Single = Font.GetHeight(e.Graphics)
            Dim i As Integer = lineStart
            While i < lineEnd
                [Select](i, 1)
                Dim runFont As Font = If(SelectionFont, Font)
                Dim runColor As Color = SelectionColor
                Dim j As Integer = i + 1
                While j < lineEnd
                    [Select](j, 1)
                    If Not runFont.Equals(If(SelectionFont, Font)) OrElse SelectionColor <> runColor Then Exit While
                    j += 1
                End While
                runs.Add(New Object() {i, j - i, runFont, runColor})
                lineHeight = Math.Max(lineHeight, runFont.GetHeight(e.Graphics))
                i = j
            End While

            ' A line that does not fit starts the next page, unless it is the page's first line.
            If y + lineHeight > area.Bottom AndAlso y > area.Top Then Return lineStart

            Dim x As Single = area.Left
            For Each run As Object() In runs
                Dim s As String = Text.Substring(CInt(run(0)), CInt(run(1)))
                Dim runFont As Font = CType(run(2), Font)
                If Not measureOnly Then
                    Using brush As New SolidBrush(CType(run(3), Color))
                        e.Graphics.DrawString(s, runFont, brush, x, y, fmt)
                    End Using
                End If
                x += e.Graphics.MeasureString(s, runFont, area.Width, fmt).Width
            Next

            y += lineHeight
            lineStart = lineEnd + 1
        End While

        Return charTo
    End Function

    ''' <summary>
    ''' Ends a printing pass. FormatRange keeps nothing between pages, so there is nothing to free.
    ''' </summary>
    Public Sub FormatRangeDone()
    End Sub
End Class
