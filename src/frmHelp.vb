''' <summary>
''' Loads a help text file from the application's folder into a rich text box and prints it across
''' pages. The print button starts a print job, BeginPrint resets the shared checkPrint offset, and
''' each PrintPage call advances it until the text is done.
''' </summary>
Public Class frmHelp
    ''' <summary>
    ''' Character offset where the next page starts printing.
    ''' </summary>
    Private checkPrint As Integer

    Private Sub frmHelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When the file is missing, a fixed message is shown instead of failing.
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\Help\help.txt") Then
            Me.RichTextBoxPrintCtrl1.Text = My.Computer.FileSystem.ReadAllText(My.Application.Info.DirectoryPath & "\Help\help.txt")
        Else
            Me.RichTextBoxPrintCtrl1.Text = "Help file not found... Please reinstall Universal File Import Utility or contact Dalritix Support for assistance"
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Resets so each job starts at the first character, not where the last job ended.
        checkPrint = 0
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' The returned value becomes the offset the next page resumes from.
        checkPrint = RichTextBoxPrintCtrl1.Print(checkPrint, RichTextBoxPrintCtrl1.TextLength, e)
        ' For example, with 5000 characters and 3000 fitting on page one, 3000 < 5000 requests a
        ' second page.
        If checkPrint < RichTextBoxPrintCtrl1.TextLength Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub
End Class
