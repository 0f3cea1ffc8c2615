Imports System.Drawing.Printing
Imports UniversalFileImportUtility

Public Class HelpTests
    <Fact>
    Public Sub HelpShowsTheHelpText()
        Dim help As New frmHelp
        help.Show()
        Dim text As String = CType(Part(help, "RichTextBoxPrintCtrl1"), RichTextBox).Text
        ' Both texts have CRLF turned into LF and are trimmed, so line endings and outer
        ' whitespace cannot fail the match.
        Assert.Equal(File.ReadAllText(Path.Combine(AppDir, "Help", "help.txt")).Replace(vbCrLf, vbLf).Trim, text.Replace(vbCrLf, vbLf).Trim)
        help.Close()
    End Sub

    ''' <summary>
    ''' Prints through the form's own PrintDocument and PrintPage handler into a preview, and reads
    ''' where each page started.
    ''' </summary>
    <Fact>
    Public Sub ALongTextPrintsOnSeveralPagesEachCharacterOnce()
        Dim help As New frmHelp
        help.Show()
        Dim box As RichTextBox = Part(help, "RichTextBoxPrintCtrl1")
        ' Three hundred LF-separated lines are far more than one page holds, which forces several
        ' pages.
        box.Text = String.Join(vbLf, Enumerable.Range(1, 300).Select(Function(i) "Line " & i & " of the help text"))
        Dim document As PrintDocument = Part(help, "PrintDocument1")
        Dim starts As New List(Of Integer)
        ' On each page, the value of checkPrint at that moment is added to starts.
        AddHandler document.PrintPage, Sub(s, e) starts.Add(Part(help, "checkPrint"))
        ' PreviewPrintController draws the pages to images, so no printer is needed.
        document.PrintController = New PreviewPrintController
        Try
            document.Print()
        Finally
            help.Close()
        End Try

        Assert.True(starts.Count > 1)
        ' The last value must equal TextLength, so printing ends at the end of the text.
        Assert.Equal(box.TextLength, starts.Last())
        ' Sorted and free of duplicates means strictly increasing, so no page repeats or goes back
        ' over text.
        Assert.Equal(starts.OrderBy(Function(i) i), starts)
        Assert.Equal(starts.Count, starts.Distinct().Count())
    End Sub
End Class
