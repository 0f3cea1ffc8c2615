' Stand-in for the outside RichTextBoxPrintCtrl control: a RichTextBox that prints its text page by page.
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
            Dim rest As String = Text.Substring(charFrom, charTo - charFrom)
            Dim area As RectangleF = e.MarginBounds
            Dim fitted, lines As Integer
            Using fmt As New StringFormat(StringFormat.GenericTypographic)
                fmt.Trimming = StringTrimming.Word
                e.Graphics.MeasureString(rest, Font, area.Size, fmt, fitted, lines)
                e.Graphics.DrawString(rest.Substring(0, fitted), Font, Brushes.Black, area, fmt)
            End Using
            Return charFrom + fitted
        End Function
    End Class
End Namespace
