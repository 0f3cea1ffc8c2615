Imports UniversalFileImportUtility

''' <summary>
''' Each test drives a form the way its events would: Run calls private handlers by name with the
''' form as sender, Part reads its Friend controls, and Answer or CloseMessageBox reply from a timer
''' while the code under test waits in a modal dialog.
''' </summary>
Public Class ExcelTests
    <Fact>
    Public Sub EditTemplateListsAWorkbooksSheetsAndLoadsTheChosenOne()
        ' The store is reduced to its byte order mark, so the template created next is the only
        ' one in it.
        ClearStore()
        Dim id As Guid = Guid.NewGuid
        ' The constructor with all fields writes the template to the store, which lets the form
        ' load it by EditTemplate; its sheet starts as Sheet1.
        Dim created As New clTemplateDetails(id, "Scale", "", clTemplateDetails.FileFormat.Excel, ",", "", True, False, 0, "Sheet1", Nothing)
        Dim edit As New frmEditTemplate With {.EditTemplate = id}
        edit.Show()
        ' The sample path is typed into the box directly, so no file dialog opens.
        Part(edit, "tbSampleFileName").Text = Fixture("herd.xlsx")
        Run(edit, "LoadExcelSheetNames")
        Dim sheets As ComboBox = Part(edit, "cbSheetName")
        ' The sheets are listed in the workbook's own order, Weights before Animals.
        Assert.Equal({"Weights", "Animals"}, sheets.Items.Cast(Of String))

        sheets.SelectedItem = "Weights"
        Run(edit, "btnLoadSampleFile_Click", edit, EventArgs.Empty)
        Dim grid As DataGridView = Part(edit, "dgvSampleFile")
        ' Three headers come from the mapping, and the two unmapped columns are named by their
        ' zero-based index: Col 3 and Col 4 out of five.
        Assert.Equal({"Animal Tag", "Elect ID (EID)", "Weight", "Col 3", "Col 4"}, grid.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText))
        Assert.Equal("A103", grid.Rows(2).Cells(0).Value)
        ' SaveChanges is called with no arguments and writes the chosen sheet name before the form
        ' closes.
        Run(edit, "SaveChanges")
        edit.Close()
        ' A new clTemplateDetails(id) rereads the store, so this checks the file and not the
        ' form's copy.
        Assert.Equal("Weights", New clTemplateDetails(id).SheetName)
    End Sub

    <Fact>
    Public Sub WizardPreviewsTheChosenSheetOfAnXlsAndConvertsIt()
        ' The workbook is the same as before, but in the older .xls format, and is previewed on
        ' its Weights sheet.
        Dim wizard As frmImportWizard = WizardTests.Preview(Fixture("herd.xls"), WizardTests.WeighingColumns, clTemplateDetails.FileFormat.Excel, "Weights")
        Dim grid As DataGridView = Part(wizard, "dgvSampleFile")
        ' Column 3 carries the mapped heading Weigh Date, and its cells hold the date as text.
        Assert.Equal("Weigh Date", grid.Columns(3).HeaderText)
        Assert.Equal("01/02/2024", grid.Rows(0).Cells(3).Value)

        ' The wizard's last two steps run in order, and Finish writes the output file.
        Run(wizard, "btn3Next_Click", wizard, EventArgs.Empty)
        Run(wizard, "btn4Finish_Click", wizard, EventArgs.Empty)
        ' Exactly three output lines must be AnimalPerformance records that carry the Liveweight
        ' and W1 fields.
        Assert.Equal(3, File.ReadAllLines(WizardTests.OutputFile).Count(Function(l) l.StartsWith("AnimalPerformance,") AndAlso l.Contains(",Liveweight,W1,")))
        wizard.Close()
    End Sub

    <Fact>
    Public Sub AColumnAddedToASheetsPreviewKeepsTheMappedHeaders()
        Dim wizard As frmImportWizard = WizardTests.Preview(Fixture("herd.xls"), WizardTests.WeighingColumns, clTemplateDetails.FileFormat.Excel, "Weights")
        ' This reply is armed before the click, because btnAddDate_Click waits in a modal
        ' frmAddDate; the timer picks Date of Note and presses OK during that wait.
        Answer(Function(f) TypeOf f Is frmAddDate,
               Sub(f)
                   CType(Part(f, "cbDateCol"), ComboBox).SelectedItem = "Date of Note"
                   Run(f, "btnOK_Click", f, EventArgs.Empty)
               End Sub)
        Run(wizard, "btnAddDate_Click", wizard, EventArgs.Empty)

        Dim grid As DataGridView = Part(wizard, "dgvSampleFile")
        ' The five mapped headers are kept, and the added column comes sixth.
        Assert.Equal({"Animal Tag", "Elect ID (EID)", "Weight", "Weigh Date", "Obs Code", "Date of Note"}, grid.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText))
        wizard.Close()
    End Sub

    <Fact>
    Public Sub ASheetThatIsNotInTheWorkbookGetsTheCallersMessage()
        ' The closer is armed before the preview so it can catch the error box; said() is read
        ' only after the preview returns.
        Dim said As Func(Of String) = CloseMessageBox()
        ' No sheet name is passed, and the message names Sheet1.
        Dim wizard As frmImportWizard = WizardTests.Preview(Fixture("herd.xls"), WizardTests.WeighingColumns, clTemplateDetails.FileFormat.Excel)
        Assert.Contains("verify there is a 'Sheet1' sheet in your excel file", said())
        wizard.Close()
    End Sub
End Class
