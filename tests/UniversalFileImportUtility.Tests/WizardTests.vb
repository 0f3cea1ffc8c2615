Imports UniversalFileImportUtility

Public Class WizardTests
    ''' <summary>
    ''' Every test writes here, and Preview deletes it first, so a leftover file from an earlier
    ''' test cannot satisfy the read-back assertions.
    ''' </summary>
    Friend Shared ReadOnly OutputFile As String = Path.Combine(AppDir, "wizard-out.dat")

    ''' <summary>
    ''' Header plus three records; the last has neither Tag nor EID, so the tests expect 2 animals
    ''' and 2 weights and no line with ",371,".
    ''' </summary>
    Private Const Weighings As String = "Tag,EID,Weight,Weigh Date,Obs" & vbLf &
        "A101,982000123456789,350,01/02/2024,W1" & vbLf &
        "A102,,362,01/02/2024,W1" & vbLf &
        ",,371,01/02/2024,W1" & vbLf

    ''' <summary>
    ''' Indexes 0 to 4 follow the header columns of Weighings, each paired with the wizard field
    ''' name it maps to.
    ''' </summary>
    Friend Shared ReadOnly WeighingColumns As clColumnMapping() = {New clColumnMapping(0, "Animal Tag"), New clColumnMapping(1, "Elect ID (EID)"),
        New clColumnMapping(2, "Weight"), New clColumnMapping(3, "Weigh Date"), New clColumnMapping(4, "Obs Code")}

    ''' <summary>
    ''' Stores a template of the given columns, then takes the wizard through its first two steps
    ''' to the preview of the input file (for a workbook, of the sheet chosen in the files step).
    ''' </summary>
    Friend Shared Function Preview(ByVal input As String, ByVal columns As clColumnMapping(), Optional ByVal format As clTemplateDetails.FileFormat = clTemplateDetails.FileFormat.Delimited, Optional ByVal sheet As String = "") As frmImportWizard
        ' Clears the store and saves this mapping under a fresh Guid, so the new wizard has one
        ' known template to work from.
        ClearStore()
        Dim id As Guid = Guid.NewGuid
        Dim created As New clTemplateDetails(id, "Weighings", "", format, ",", """", True, False, 0, "Sheet1", Nothing)
        Call New clTemplateDetails With {.ColumnMappings = columns}.SaveColumns(id)
        File.Delete(OutputFile)
        ' Both shared values are blanked so the wizard starts with empty file boxes; the last test
        ' shows that when they are set, the wizard fills the boxes and renames the last button.
        SharedValue("OutputFileName") = ""
        SharedValue("InputFileName") = ""

        Dim wizard As New frmImportWizard
        wizard.Show()
        ' The file boxes are filled only after moving past the templates step (tab 1).
        Run(wizard, "btn1Next_Click", wizard, EventArgs.Empty)
        Part(wizard, "tbInputFileName").Text = input
        Part(wizard, "tbOutputFileName").Text = OutputFile
        ' The sheet list is loaded before choosing a sheet, so the name can be picked from the
        ' combo's items.
        If sheet.Length > 0 Then
            Run(wizard, "LoadExcelSheetNames")
            CType(Part(wizard, "cbSheetName"), ComboBox).SelectedItem = sheet
        End If
        ' Leaves the wizard on the preview step, tab index 2, which the callers rely on.
        Run(wizard, "btn2Next_Click", wizard, EventArgs.Empty)
        Return wizard
    End Function

    Private Shared Function Csv(ByVal text As String) As String
        ' A fixed path that is overwritten on each call; the last test rebuilds the same path to
        ' reuse the file.
        Dim input As String = Path.Combine(AppDir, "wizard-in.csv")
        File.WriteAllText(input, text)
        Return input
    End Function

    Friend Shared Function Tab(ByVal wizard As frmImportWizard) As Integer
        ' Step indexes seen in the tests: 1 files, 2 preview, 3 record types, 4 results.
        Return CType(Part(wizard, "TabControl1"), TabControl).SelectedIndex
    End Function

    Friend Shared Function Box(ByVal wizard As frmImportWizard, ByVal name As String) As CheckBox
        ' Relies on an implicit conversion, so a control that is not a CheckBox fails at run time.
        Return Part(wizard, name)
    End Function

    <Fact>
    Public Sub WizardConvertsTheTickedRecordsIntoTheImportFile()
        Dim wizard As frmImportWizard = Preview(Csv(Weighings), WeighingColumns)
        Assert.Equal(2, Tab(wizard))

        Run(wizard, "btn3Next_Click", wizard, EventArgs.Empty)
        Assert.Equal(3, Tab(wizard))
        ' "(2)" comes from the two records with a Tag or EID; the third record counts for neither
        ' type.
        Assert.Equal("Animals (2)", Box(wizard, "cbAnimals").Text)
        Assert.Equal("Weights (2)", Box(wizard, "cbWeights").Text)
        Assert.True(Box(wizard, "cbWeights").Checked)
        ' No column maps to a sale field, and the test expects the Sales box to be disabled.
        Assert.False(Box(wizard, "cbSales").Enabled)

        Run(wizard, "btn4Finish_Click", wizard, EventArgs.Empty)
        Assert.Equal(4, Tab(wizard))
        Dim lines() As String = File.ReadAllLines(OutputFile)
        ' 4 lines = 2 Animal lines + 2 AnimalPerformance lines; each performance line carries the
        ' Liveweight type and the W1 obs code.
        Assert.Equal(4, lines.Length)
        Assert.Equal(2, lines.Count(Function(l) l.StartsWith("Animal,")))
        Assert.Equal(2, lines.Count(Function(l) l.StartsWith("AnimalPerformance,") AndAlso l.Contains(",Liveweight,W1,")))
        Assert.DoesNotContain(lines, Function(l) l.Contains(",371,"))
        Assert.Contains("Processed 2 Animals; 0 failed", CType(Part(wizard, "rtb_Results"), RichTextBox).Text)
        Assert.Contains("Processed 2 Animal Weights; 0 failed", CType(Part(wizard, "rtb_Results"), RichTextBox).Text)
        wizard.Close()
    End Sub

    <Fact>
    Public Sub AnUntickedTypeWritesNothing()
        Dim wizard As frmImportWizard = Preview(Csv(Weighings), WeighingColumns)
        Run(wizard, "btn3Next_Click", wizard, EventArgs.Empty)
        ' Unticked after the counts are shown on tab 3 and before Finish, so only the Weights type
        ' is written.
        Box(wizard, "cbAnimals").Checked = False
        Run(wizard, "btn4Finish_Click", wizard, EventArgs.Empty)

        Assert.All(File.ReadAllLines(OutputFile), Sub(l) Assert.StartsWith("AnimalPerformance,", l))
        ' "Animal Weights" does not contain "Animals", so this check fails only if the Animals
        ' summary line is written.
        Assert.DoesNotContain("Animals", CType(Part(wizard, "rtb_Results"), RichTextBox).Text)
        wizard.Close()
    End Sub

    <Fact>
    Public Sub WithNothingMappedNoDataIsShownAndFinishIsOff()
        ' An empty mapping array, so no column maps to any field.
        Dim wizard As frmImportWizard = Preview(Csv(Weighings), {})
        Run(wizard, "btn3Next_Click", wizard, EventArgs.Empty)

        Assert.Equal(3, Tab(wizard))
        Assert.True(CType(Part(wizard, "lbl_NoData"), Label).Visible)
        Assert.False(CType(Part(wizard, "btn4Finish"), Button).Enabled)
        Assert.False(Box(wizard, "cbWeights").Checked)
        wizard.Close()
    End Sub

    <Fact>
    Public Sub ADateColumnAddedInThePreviewIsConverted()
        Dim wizard As frmImportWizard = Preview(Csv("Tag,Weight,Obs" & vbLf & "A101,350,W1" & vbLf),
                                                {New clColumnMapping(0, "Animal Tag"), New clColumnMapping(1, "Weight"), New clColumnMapping(2, "Obs Code")})
        ' Registered before the click that opens frmAddDate, so the handler is ready when that
        ' form appears.
        Answer(Function(f) TypeOf f Is frmAddDate,
               Sub(f)
                   CType(Part(f, "cbDateCol"), ComboBox).SelectedItem = "Weigh Date"
                   CType(Part(f, "dtpRecordDate"), DateTimePicker).Value = New Date(2024, 2, 1)
                   Run(f, "btnOK_Click", f, EventArgs.Empty)
               End Sub)
        Run(wizard, "btnAddDate_Click", wizard, EventArgs.Empty)
        Dim grid As DataGridView = Part(wizard, "dgvSampleFile")
        ' The added date column is expected to be the last grid column.
        Assert.Equal("Weigh Date", grid.Columns(grid.Columns.Count - 1).HeaderText)

        Run(wizard, "btn3Next_Click", wizard, EventArgs.Empty)
        Run(wizard, "btn4Finish_Click", wizard, EventArgs.Empty)
        ' The date is formatted with the current culture's short date, so the check holds under
        ' any culture; it must sit just before the weight 350.
        Assert.Contains("," & New Date(2024, 2, 1).ToShortDateString & ",350,", File.ReadAllLines(OutputFile).Single(Function(l) l.StartsWith("AnimalPerformance,")))
        wizard.Close()
    End Sub

    <Fact>
    Public Sub ATreatmentWithoutItsDateIsWarnedAndBackStaysInThePreview()
        Dim wizard As frmImportWizard = Preview(Csv("Tag,Drug" & vbLf & "A101,Drench" & vbLf), {New clColumnMapping(0, "Animal Tag"), New clColumnMapping(1, "Treatment 1")})
        Dim warnings As String = Nothing
        ' Back on frmValidation is expected to leave the wizard on the preview step, so Tab stays
        ' at 2.
        Answer(Function(f) TypeOf f Is frmValidation,
               Sub(f)
                   warnings = CType(Part(f, "RichTextBox1"), RichTextBox).Text
                   Run(f, "btnBack_Click", f, EventArgs.Empty)
               End Sub)
        Run(wizard, "btn3Next_Click", wizard, EventArgs.Empty)

        Assert.Contains("A Treatment 1 column was specified but 'Treatment Date 1' was not", warnings)
        Assert.Equal(2, Tab(wizard))
        wizard.Close()
    End Sub
    <Fact>
    Public Sub AnEmptyFilePreviewsWithoutAnError()
        Dim wizard As frmImportWizard = Nothing
        ' The test expects no message to be shown while an empty file is previewed.
        Assert.Null(MessageDuring(Sub() wizard = Preview(Csv(""), WeighingColumns)))
        Assert.Equal(2, Tab(wizard))
        ' The DataGridView's placeholder new row is excluded, so 0 means no data rows.
        Assert.Equal(0, CType(Part(wizard, "dgvSampleFile"), DataGridView).Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        wizard.Close()
    End Sub

    <Fact>
    Public Sub AQualifiedFieldKeepsTheDelimiterItHolds()
        ' The quoted comment holds a comma; only two columns are mapped, yet all three cells are
        ' expected in the preview.
        Dim wizard As frmImportWizard = Preview(Csv("Tag,Weight,Comment" & vbLf & "A101,350,""Lame, treated""" & vbLf),
                                                {New clColumnMapping(0, "Animal Tag"), New clColumnMapping(1, "Weight")})
        Dim grid As DataGridView = Part(wizard, "dgvSampleFile")
        Assert.Equal({"A101", "350", "Lame, treated"}, grid.Rows(0).Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value))
        wizard.Close()
    End Sub

    <Fact>
    Public Sub CancelledFileDialogsKeepTheChosenFiles()
        Dim wizard As frmImportWizard = Preview(Csv(Weighings), WeighingColumns)
        Dim input As String = Part(wizard, "tbInputFileName").Text
        ' A path different from OutputFile, so the check at the end shows the cancelled dialog did
        ' not replace it.
        Part(wizard, "tbOutputFileName").Text = "C:\Imports\import.dat"
        Settings("InitialDirectory") = AppDir
        Settings("LastFileName") = "herd.csv"
        For Each chooser As String In {"btnSelectOutputFile_Click", "btnSelectImportFile_Click"}
            ' Set up again on each pass because each click opens its own dialog, which is closed
            ' without a choice.
            Answer(Function(f) f.GetType().Name = "DialogForm", Sub(f) f.Close())
            Run(wizard, chooser, wizard, EventArgs.Empty)
        Next

        Assert.Equal("C:\Imports\import.dat", Part(wizard, "tbOutputFileName").Text)
        Assert.Equal(input, Part(wizard, "tbInputFileName").Text)
        ' The initial directory must be unchanged after both dialogs are cancelled.
        Assert.Equal(AppDir, Settings("InitialDirectory"))
        wizard.Close()
    End Sub

    <Fact>
    Public Sub RemoveWithNoTemplateListedDoesNothing()
        ClearStore()
        SharedValue("OutputFileName") = ""
        ' With no templates the wizard asks for one at once; the user cancels that.
        Answer(Function(f) TypeOf f Is frmAddNew,
               Sub(f)
                   ' Answers the message box with Yes before closing the add-new form.
                   ClickOnMessageBox("Yes")
                   f.Close()
               End Sub)
        Dim wizard As New frmImportWizard
        wizard.Show()
        Run(wizard, "btnRemoveTemplate_Click", wizard, EventArgs.Empty)
        ' With no template listed, Remove must leave the grid empty.
        Assert.Equal(0, CType(Part(wizard, "dgvTemplates"), DataGridView).Rows.Count)
        wizard.Close()
    End Sub

    <Fact>
    Public Sub StartedByHerdMasterTheFilesAreFilledInAndTheLastButtonImports()
        ' The first wizard stores the template and writes wizard-in.csv, which the second wizard
        ' is given.
        Dim wizard As frmImportWizard = Preview(Csv(Weighings), WeighingColumns)
        wizard.Close()
        ' Set before the new wizard is built, because the button text is checked right after Show.
        SharedValue("OutputFileName") = OutputFile
        SharedValue("InputFileName") = Path.Combine(AppDir, "wizard-in.csv")
        wizard = New frmImportWizard
        wizard.Show()
        Assert.Equal("Import", CType(Part(wizard, "btn5Finish"), Button).Text)
        Run(wizard, "btn1Next_Click", wizard, EventArgs.Empty)
        ' One Next is enough to reach the files step (tab 1), where both boxes are already filled.
        Assert.Equal(1, Tab(wizard))
        Assert.Equal(OutputFile, Part(wizard, "tbOutputFileName").Text)
        Assert.Equal(Path.Combine(AppDir, "wizard-in.csv"), Part(wizard, "tbInputFileName").Text)
        wizard.Close()
    End Sub
End Class
