' Stand-in for the outside RichTextBoxPrintCtrl control: a RichTextBox that prints its text page by page.
Imports Microsoft.VisualBasic
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms

Namespace RichTextBoxPrintCtrl
    Public Class RichTextBoxPrintCtrl
        Inherits RichTextBox

        ''' <summary>
        ''' Draws the text from charFrom inside e.MarginBounds and returns the index of the first
        ''' character that did not fit, or charTo when all of it fit.
        ''' </summary>
        Public Function Print(ByVal charFrom As Integer, ByVal charTo As Integer, ByVal e As PrintPageEventArgs) As Integer
            ' Drawn in points, from the margins' hundredths of an inch: Mono's printer pages take
            ' points, whatever unit they report.
            e.Graphics.PageUnit = GraphicsUnit.Point
            Dim area As New RectangleF(e.MarginBounds.Left * 0.72F, e.MarginBounds.Top * 0.72F, e.MarginBounds.Width * 0.72F, e.MarginBounds.Height * 0.72F)
            Dim top As Single = area.Top
            Dim pos As Integer = charFrom
            ' Line by line, each wrapped to the page's width, while the next one still fits below.
            While pos < charTo
                Dim lineEnd As Integer = Text.IndexOf(ControlChars.Lf, pos, charTo - pos)
                If lineEnd < 0 Then lineEnd = charTo
                Dim line As String = Text.Substring(pos, lineEnd - pos)
                Dim height As Single = e.Graphics.MeasureString(line & " ", Font, area.Width).Height
                If top + height > area.Bottom AndAlso top > area.Top Then Exit While
                e.Graphics.DrawString(line, Font, Brushes.Black, New RectangleF(area.Left, top, area.Width, area.Bottom - top))
                top += height
                pos = Math.Min(lineEnd + 1, charTo)
            End While
            Return pos
        End Function
    End Class
End Namespace
