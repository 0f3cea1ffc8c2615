Imports UniversalFileImportUtility

''' <summary>
''' xUnit makes a new instance for each test, so this constructor empties the template store before
''' every test; test parallelization is disabled, so no two tests share the file at once.
''' </summary>
Public Class TemplateTests
    Public Sub New()
        ClearStore()
    End Sub

    <Fact>
    Public Sub TemplateIsCreatedEditedSavedReadBackAndRemoved()
        Dim id As Guid = Guid.NewGuid
        ' The template is stored as delimited, with no mappings and SkipFirstRow False.
        Dim created As New clTemplateDetails(id, "Weights", "Scale file", clTemplateDetails.FileFormat.Delimited, ",", """", False, False, 0, "", Nothing)

        ' Every field differs from the created values, so each assertion below shows that the
        ' field was written.
        Dim edited As New clTemplateDetails With {
            .Name = "Weights 2", .Desc = "Crush scale", .Format = clTemplateDetails.FileFormat.Excel, .RowDelimiter = ";",
            .TextQualifier = "'", .SkipFirstRow = True, .AddSpaceToEIDs = True, .SkipAdditionalRows = 2, .SheetName = "Weights",
            .ColumnMappings = {New clColumnMapping(0, "Animal Tag"), New clColumnMapping(2, "Weight")}}
        ' SaveChanges writes these values over the template stored under id.
        edited.SaveChanges(id)

        Dim back As New clTemplateDetails(id)
        Assert.Equal("Weights 2", back.Name)
        Assert.Equal("Crush scale", back.Desc)
        Assert.Equal(clTemplateDetails.FileFormat.Excel, back.Format)
        Assert.Equal(";", back.RowDelimiter)
        Assert.Equal("'", back.TextQualifier)
        Assert.Equal("True", back.SkipFirstRow)
        Assert.True(back.AddSpaceToEIDs)
        Assert.Equal(2, back.SkipAdditionalRows)
        Assert.Equal("Weights", back.SheetName)
        ' The mappings come back as column number and name pairs, in the order 0 then 2.
        Assert.Equal({"0 Animal Tag", "2 Weight"}, back.ColumnMappings.Select(Function(m) m.ColumnNo & " " & m.ColumnMappedTo))

        ' GetHeaders gives one row per stored template; Single() proves that this is the only one,
        ' and FT_GUID holds its id as text.
        Dim headers As DataTable = New clTemplateDetails().GetHeaders()
        Assert.Equal(id.ToString, headers.Rows.Cast(Of DataRow).Single()("FT_GUID"))

        ' Call lets a method on a New expression stand as a statement.
        Call New clTemplateDetails().RemoveTemplate(id)
        Assert.Empty(New clTemplateDetails().GetHeaders().Rows)
        ' The id's text must be gone from the file itself, not only from the header rows.
        Assert.DoesNotContain(id.ToString, File.ReadAllText(Path.Combine(AppDir, "Data", "Templates.xml")))
    End Sub

    <Fact>
    Public Sub SavingOneTemplatesColumnsKeepsTheOthers()
        Dim a As Guid = Guid.NewGuid, b As Guid = Guid.NewGuid
        Dim ta As New clTemplateDetails(a, "A", "", clTemplateDetails.FileFormat.Delimited, ",", "", True, False, 0, "", Nothing)
        Dim tb As New clTemplateDetails(b, "B", "", clTemplateDetails.FileFormat.Delimited, ",", "", True, False, 0, "", Nothing)
        Dim columns As New clTemplateDetails With {.ColumnMappings = {New clColumnMapping(1, "Sex")}}
        ' Columns for a and b are saved through the same object by changing ColumnMappings between
        ' calls.
        columns.SaveColumns(a)
        columns.ColumnMappings = {New clColumnMapping(4, "DOB")}
        columns.SaveColumns(b)
        ' Saving an empty array must clear b's DOB mapping while a keeps Sex.
        columns.ColumnMappings = {}
        columns.SaveColumns(b)

        Assert.Equal("Sex", New clTemplateDetails(a).ColumnMappings.Single().ColumnMappedTo)
        Assert.Empty(New clTemplateDetails(b).ColumnMappings)
    End Sub

    <Fact>
    Public Sub MappingsGivenWhenATemplateIsCreatedAreStored()
        Dim id As Guid = Guid.NewGuid
        ' MessageDuring returns Nothing when no box appears, so storing the mappings at creation
        ' must raise none.
        Assert.Null(MessageDuring(Sub()
                                      Dim created As New clTemplateDetails(id, "Weights", "", clTemplateDetails.FileFormat.Delimited, ",", """", True, False, 0, "",
                                                                           {New clColumnMapping(0, "Animal Tag"), New clColumnMapping(2, "Weight")})
                                  End Sub))
        Assert.Equal({"0 Animal Tag", "2 Weight"}, New clTemplateDetails(id).ColumnMappings.Select(Function(m) m.ColumnNo & " " & m.ColumnMappedTo))
    End Sub

    ''' <summary>
    ''' A store cut off half way, as an interrupted write leaves it: adding, saving, saving columns
    ''' and removing each say so and leave the file as it is.
    ''' </summary>
    <Fact>
    Public Sub AStoreThatCannotBeReadIsNotWrittenOver()
        Dim id As Guid = Guid.NewGuid
        Dim created As New clTemplateDetails(id, "Weights", "", clTemplateDetails.FileFormat.Delimited, ",", """", True, False, 0, "", Nothing)
        Dim store As String = Path.Combine(AppDir, "Data", "Templates.xml")
        ' The first 100 characters of the stored file are kept and written back as the whole
        ' store.
        Dim broken As String = File.ReadAllText(store).Substring(0, 100)
        File.WriteAllText(store, broken)

        Dim changes As New clTemplateDetails With {.Name = "Births", .Desc = "", .RowDelimiter = ",", .TextQualifier = "", .SheetName = ""}
        Dim columns As New clTemplateDetails With {.ColumnMappings = {New clColumnMapping(1, "Sex")}}
        ' The four changes run in turn, and the file is compared right after each one, so every
        ' change is checked on its own.
        For Each change As Action In {Sub() changes.AddRow(), Sub() changes.SaveChanges(id), Sub() columns.SaveColumns(id), Sub() changes.RemoveTemplate(id)}
            Assert.NotNull(MessageDuring(change))
            Assert.Equal(broken, File.ReadAllText(store))
        Next
    End Sub

    <Fact>
    Public Sub AddNewRefusesANameInUseAndTakesAFreeOne()
        Dim existing As New clTemplateDetails(Guid.NewGuid, "Weights", "", clTemplateDetails.FileFormat.Delimited, ",", "", True, False, 0, "", Nothing)
        Dim add As New frmAddNew
        add.Show()
        ' The shared name is cleared first, so the check below shows whether the refused name was
        ' passed on.
        SharedValue("NewTemplateName") = ""
        Part(add, "tbName").Text = "Weights"
        ' The closer is armed before the click because a taken name shows a modal box.
        Dim said As Func(Of String) = CloseMessageBox()
        Run(add, "btnOK_Click", add, EventArgs.Empty)
        Assert.Contains("already in use", said())
        Assert.Equal("", SharedValue("NewTemplateName"))

        Part(add, "tbName").Text = "Births"
        Part(add, "tbDesc").Text = "Calving book"
        Run(add, "btnOK_Click", add, EventArgs.Empty)
        Assert.Equal("Births", SharedValue("NewTemplateName"))
        Assert.Equal("Calving book", SharedValue("NewTemplateDesc"))
        ' A free name sets NewTemplateName and NewTemplateDesc, and the form ends either disposed
        ' or hidden.
        Assert.True(add.IsDisposed OrElse Not add.Visible)
    End Sub

    <Fact>
    Public Sub EditTemplateLoadsACsvSampleMapsAColumnAndSavesIt()
        Dim id As Guid = Guid.NewGuid
        Dim created As New clTemplateDetails(id, "Weights", "", clTemplateDetails.FileFormat.Delimited, ",", """", False, False, 0, "", Nothing)
        ' SampleFile is set before Show, so the sample loads as the form opens.
        Dim edit As New frmEditTemplate With {.EditTemplate = id, .SampleFile = Fixture("weights.csv")}
        edit.Show()

        Dim grid As DataGridView = Part(edit, "dgvSampleFile")
        Assert.Equal({"Animal Tag", "Elect ID (EID)", "Weight", "Col 3", "Col 4"}, grid.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText))
        ' The grid's new-row placeholder is not counted, which leaves three data rows.
        Assert.Equal(3, grid.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))

        ' The column the menu item acts on is set to index 3 directly.
        SetPart(edit, "CurrentSelColumn", 3)
        CType(Part(edit, "WeighDateToolStripMenuItem"), ToolStripMenuItem).PerformClick()
        Assert.Equal("Weigh Date", grid.Columns(3).HeaderText)
        Run(edit, "SaveChanges")
        edit.Close()

        Dim saved As New clTemplateDetails(id)
        ' The template was created with False, and loading this sample saves it as True.
        Assert.Equal("True", saved.SkipFirstRow)
        ' The three named columns and column 3 are stored; Col 4, which has no mapping, is not.
        Assert.Equal({"0 Animal Tag", "1 Elect ID (EID)", "2 Weight", "3 Weigh Date"}, saved.ColumnMappings.Select(Function(m) m.ColumnNo & " " & m.ColumnMappedTo))
    End Sub

    <Fact>
    Public Sub ASampleLoadsForATemplateWhoseNameWasCleared()
        ' A template saved with its name cleared loads with blank fields and no mappings at all.
        Dim id As Guid = Guid.NewGuid
        ' The template is stored with an empty name.
        Dim created As New clTemplateDetails(id, "", "", clTemplateDetails.FileFormat.Delimited, ",", """", True, False, 0, "", Nothing)
        Dim edit As New frmEditTemplate With {.EditTemplate = id}
        edit.Show()
        Part(edit, "tbSampleFileName").Text = Fixture("weights.csv")
        ' The format is set while MessageDuring watches, and no message box may appear.
        Assert.Null(MessageDuring(Sub() Part(edit, "cbFileFormat").Text = "Delimited"))
        Part(edit, "tbRowDelimiter").Text = ","

        ' RichTextBox1 is hidden and the grid has five columns, so the sample shows as a grid.
        Assert.False(CType(Part(edit, "RichTextBox1"), RichTextBox).Visible)
        Assert.Equal(5, CType(Part(edit, "dgvSampleFile"), DataGridView).Columns.Count)
        ' SaveRequired is set False so that Close runs with no unsaved changes flagged.
        SetPart(edit, "SaveRequired", False)
        edit.Close()
    End Sub

    <Fact>
    Public Sub ACancelledSampleFileChoiceKeepsTheSampleAndItsFolder()
        Dim id As Guid = Guid.NewGuid
        Dim created As New clTemplateDetails(id, "Weights", "", clTemplateDetails.FileFormat.Delimited, ",", """", True, False, 0, "", Nothing)
        Dim edit As New frmEditTemplate With {.EditTemplate = id, .SampleFile = Fixture("weights.csv")}
        edit.Show()
        ' The settings are set after Show, so the chooser starts from AppDir with weights.csv.
        Settings("InitialDirectory") = AppDir
        Settings("LastFileName") = "weights.csv"

        ' Closing the dialog's form without a choice acts as Cancel.
        Answer(Function(f) f.GetType().Name = "DialogForm", Sub(f) f.Close())
        Run(edit, "btnFileChooser_Click", edit, EventArgs.Empty)
        Assert.Equal(Fixture("weights.csv"), Part(edit, "tbSampleFileName").Text)
        ' The path box and InitialDirectory are both left as they were.
        Assert.Equal(AppDir, Settings("InitialDirectory"))
        SetPart(edit, "SaveRequired", False)
        edit.Close()
    End Sub
    <Fact>
    Public Sub TemplateMaintenanceAddsATemplateOpensItAndDeletesItWhenConfirmed()
        Dim maintenance As New frmTemplateMaintenance
        maintenance.Show()
        Dim grid As DataGridView = Part(maintenance, "dgvTemplates")
        ' An empty store gives an empty grid.
        Assert.Equal(0, grid.Rows.Count)

        Dim opened As frmEditTemplate = Nothing
        ' The Answer calls are nested: frmAddNew is answered first, and only after its OK does the
        ' inner timer watch for frmEditTemplate, which opens later in the same add.
        Answer(Function(f) TypeOf f Is frmAddNew,
               Sub(f)
                   Part(f, "tbName").Text = "Calvings"
                   Run(f, "btnOK_Click", f, EventArgs.Empty)
                   Answer(Function(g) TypeOf g Is frmEditTemplate,
                          Sub(g)
                              opened = g
                              g.Close()
                          End Sub)
               End Sub)
        Run(maintenance, "tsbAddNew_Click", maintenance, EventArgs.Empty)
        ' The opened editor shows the name that was typed, and the grid lists the new template.
        Assert.Equal("Calvings", CType(Part(opened, "tbName"), TextBox).Text)
        Assert.Equal("Calvings", grid.Rows(0).Cells("FT_Name").Value)

        ' Yes is armed before the delete so that it answers the confirmation box.
        ClickOnMessageBox("Yes")
        Run(maintenance, "tsbDelete_Click", maintenance, EventArgs.Empty)
        Assert.Equal(0, grid.Rows.Count)
        ' Both the grid and the store must be empty after the delete.
        Assert.Empty(New clTemplateDetails().GetHeaders().Rows)
        maintenance.Close()
    End Sub
End Class
