' Runs the first two steps of a tabbed import wizard: choosing a file template and then choosing
' the input and output files. The template grid is filled from clTemplateDetails.GetHeaders and is
' reloaded after every add, edit or remove dialog, so it always shows what is stored. The Next
' button on the first tab puts the selected row's GUID into SelectedTemplate, and every later
' handler rebuilds its clTemplateDetails from that field, so the first tab must be passed before
' the others work. The Next button on the second tab stores the chosen Excel sheet name on the
' template, switches to the preview tab and fills its grid. InputFileName, OutputFileName,
' NewTemplateName and NewTemplateDesc are shared with other parts of the class and with the
' add-new dialog.
Imports System.io
Imports System.Data.OleDb

Partial Public Class frmImportWizard
    Inherits System.Windows.Forms.Form

    Private Sub frmImportWizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A preset output file name means the last step runs the import itself, so the finish
        ' button and result label are relabelled to say so.
        If OutputFileName.Length > 0 Then
            lblResults.Text = "Click 'Import' to start the Import in HerdMASTER"
            btn5Finish.Text = "Import"
        End If

        'Populate the available templates
        LoadTemplatesGrid()
    End Sub

#Region "Tab Navigation"

    Private Sub ShowTab(ByVal tabNo As Integer)
        Me.TabControl1.SelectedTab = Me.TabControl1.TabPages(tabNo)

    End Sub

#End Region 'Tab Navigation

#Region "Tab 1 - Select Template"

    Private Sub LoadTemplatesGrid()
        Try

            Dim objTemplate As New clTemplateDetails
            ' This empty table is replaced at once by the one GetHeaders returns.
            Dim dt As System.Data.DataTable = New System.Data.DataTable

            dt = objTemplate.GetHeaders
            objTemplate = Nothing

            dgvTemplates.DataSource = dt

            ' Column names are looked up by their field names, so a missing column throws and ends
            ' the header setup early, but the grid is still shown with whatever formatting was
            ' applied before the error.
            Try
                dgvTemplates.Columns("FT_GUID").Visible = False
                dgvTemplates.Columns("FT_Name").HeaderText = "Template Name"
                dgvTemplates.Columns("FT_Desc").HeaderText = "Description"
                ' DisplayIndex changes only the on-screen order, so cell indexes used elsewhere
                ' still follow the table's own column order.
                dgvTemplates.Columns("FT_Name").DisplayIndex = 0
                dgvTemplates.Columns("FT_Desc").DisplayIndex = 1
                dgvTemplates.Columns("FT_Name").ReadOnly = True
                dgvTemplates.Columns("FT_Desc").ReadOnly = True


                ' The string widths are converted implicitly to integers.
                dgvTemplates.Columns("FT_Name").Width = "150"
                dgvTemplates.Columns("FT_Desc").Width = "200"

            Catch ex As Exception
                'ignore the error

            End Try

            If dgvTemplates.Rows.Count = 0 Then
                lblNoTemplates.Visible = True
            Else
                lblNoTemplates.Visible = False
            End If


            ' With no templates stored, the add-template flow starts at once; if the user enters a
            ' name, that flow reloads this grid, which then finds the new row and selects it.
            If dt.Rows.Count = 0 Then
                'no templates - create 1 now.
                btnAddTemplate_Click(Nothing, Nothing)
            Else
                dgvTemplates.Rows(0).Selected = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub btnEditTemplates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditTemplates.Click
        Try

            ' If there is no current row, the failure is swallowed here and no dialog opens.
            If dgvTemplates.CurrentRow.Index > -1 Then
                Dim id As New Guid(dgvTemplates.CurrentRow.Cells("FT_GUID").Value.ToString)
                Dim frmEdit As New frmEditTemplate
                frmEdit.EditTemplate = id
                frmEdit.ShowDialog()

                'reload grid
                LoadTemplatesGrid()
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnRemoveTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveTemplate.Click

        Try
            If dgvTemplates.CurrentRow IsNot Nothing AndAlso dgvTemplates.CurrentRow.Index > -1 Then
                ' Only Yes goes ahead, so both No and Cancel leave the template in place. Cells(1)
                ' and Cells(0) are addressed by position in the bound table, not by display order,
                ' so here they stand for the name and the GUID.
                Dim RC As MsgBoxResult = MsgBox("Are you sure you want to Remove template '" & dgvTemplates.CurrentRow.Cells(1).Value.ToString & "'?", MsgBoxStyle.YesNoCancel, "Confirm Remove")

                If RC = MsgBoxResult.Yes Then
                    'Remove File template.
                    Dim objTemplate As New clTemplateDetails

                    objTemplate.RemoveTemplate(New Guid(dgvTemplates.CurrentRow.Cells(0).Value.ToString))
                    objTemplate = Nothing

                    'reload grid
                    LoadTemplatesGrid()

                End If
            End If
        Catch ex As Exception
            ' This message reads the name from the current row again, so it still refers to the
            ' row the user picked.
            MsgBox("Unable to remove template '" & dgvTemplates.CurrentRow.Cells(1).Value.ToString & "'. Reason: " & ex.Message)
        End Try

    End Sub

    Private Sub btnAddTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddTemplate.Click


        ' Both fields are cleared before the dialog, so an empty name afterwards means the user
        ' entered nothing and no template is created.
        NewTemplateName = ""
        NewTemplateDesc = ""

        'Get name of template
        Dim Frm As New frmAddNew
        Frm.ShowDialog()

        'Get the results
        If NewTemplateName <> "" Then
            Try
                'Create new template with name and open template edit form
                Dim NewID As Guid = Guid.NewGuid
                ' The new template starts as a delimited file that uses a comma and a double-quote
                ' character, with the remaining options off, zero or empty. Its new GUID is then
                ' given to the editor.
                Dim objTemplate As New clTemplateDetails(NewID, NewTemplateName, NewTemplateDesc, clTemplateDetails.FileFormat.Delimited, ",", """", False, False, 0, "", Nothing)
                objTemplate = Nothing

                Dim frmEdit As New frmEditTemplate
                frmEdit.EditTemplate = NewID

                ' InputFileName is checked for Nothing before its Length is read. Once a file has
                ' been chosen, the editor gets it as a sample to work against.
                If Not IsNothing(InputFileName) Then
                    If InputFileName.Length > 0 Then
                        'User has already selected input file
                        frmEdit.SampleFile = InputFileName
                    End If
                End If

                frmEdit.ShowDialog()

            Catch ex As Exception
                ' Whether the editor succeeds or fails, the Finally block reloads the grid, so any
                ' template that was created is shown.
                MsgBox(ex.Message)
            Finally

                'reload grid
                LoadTemplatesGrid()

            End Try

        End If

    End Sub

    Private Sub dgvTemplates_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTemplates.CellDoubleClick

        Try

            ' A double-click on a header gives RowIndex -1, and this check stops that from opening
            ' the editor.
            If e.RowIndex > -1 AndAlso dgvTemplates.CurrentRow.Index > -1 Then

                Dim id As New Guid(dgvTemplates.CurrentRow.Cells("FT_GUID").Value.ToString)
                Dim frmEdit As New frmEditTemplate
                frmEdit.EditTemplate = id
                frmEdit.ShowDialog()

                'reload grid
                LoadTemplatesGrid()

            End If
        Catch ex As Exception
        End Try


    End Sub

    Private Sub btn1Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1Next.Click
        Try
            ' If no row is selected, building the Guid fails and the wizard stays on this tab, so
            ' SelectedTemplate is only set from a real row.
            SelectedTemplate = New Guid(dgvTemplates.CurrentRow.Cells("FT_GUID").Value.ToString)
        Catch ex As Exception
            Exit Sub
        End Try

        ' File names given on the command line are filled in for the user.
        If OutputFileName.Length > 0 Then tbOutputFileName.Text = OutputFileName
        If InputFileName.Length > 0 Then tbInputFileName.Text = InputFileName
        ShowTab(1)
    End Sub

#End Region 'Tab 1 - Select Template

#Region "Tab 2 - Choose files"

    Private Sub btn1Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1Cancel.Click
        Dim RC As MsgBoxResult = MsgBox("Are you sure you want to cancel?", MsgBoxStyle.YesNoCancel, "Confirm exit")

        If RC = MsgBoxResult.Yes Then Me.Close()
    End Sub

    ''' <summary>
    ''' The stored initial directory falls back to My Documents when it no longer exists. This
    ''' handler does not save that change; the import-file handler does.
    ''' </summary>
    Private Sub btnSelectOutputFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectOutputFile.Click

        If My.Computer.FileSystem.DirectoryExists(My.Settings.InitialDirectory) = False Then
            My.Settings.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        Else
            My.Settings.InitialDirectory = My.Settings.InitialDirectory
        End If

        SaveFileDialog1.Title = "Choose Output file"
        SaveFileDialog1.Filter = "Output File (DAT)|*.dat"
        If tbOutputFileName.Text.Length > 0 Then
            Try
                ' Takes the text after the last backslash as the suggested name. For example,
                ' "C:\Data\out.dat" has its last backslash at index 7, so it starts at 8 with
                ' length 15-7-1=7 and gives "out.dat". With no backslash, the index is -1 and the
                ' whole text is used.
                SaveFileDialog1.FileName = tbOutputFileName.Text.Substring(tbOutputFileName.Text.LastIndexOf("\") + 1, (tbOutputFileName.Text.Length - tbOutputFileName.Text.LastIndexOf("\") - 1))
            Catch ex As Exception
                SaveFileDialog1.FileName = "NewImport.csv"
            End Try
        Else
            SaveFileDialog1.FileName = "NewImport.csv"
        End If

        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            tbOutputFileName.Text = SaveFileDialog1.FileName
        End If

    End Sub

    Private Sub btnSelectImportFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectImportFile.Click
        If My.Computer.FileSystem.DirectoryExists(My.Settings.InitialDirectory) = False Then
            My.Settings.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            My.Settings.Save()
        Else
            My.Settings.InitialDirectory = My.Settings.InitialDirectory
        End If

        OpenFileDialog1.Multiselect = False
        OpenFileDialog1.Title = "Choose Import file"
        OpenFileDialog1.FileName = My.Settings.LastFileName


        ' The template's format picks the file filter here and decides below whether sheet names
        ' are read.
        Dim objTemplate As New clTemplateDetails(SelectedTemplate)

        If objTemplate.Format = clTemplateDetails.FileFormat.Excel Then
            OpenFileDialog1.Filter = "Input File (*.xls;*.xlsx)|*.xls;*.xlsx|All files (*.*)|*.*"
        Else
            OpenFileDialog1.Filter = "Input File (*.csv;*.txt;*.dat)|*.csv;*.txt;*.dat|All files (*.*)|*.*"
        End If

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' InitialDirectory keeps the trailing backslash ("C:\Data\" for "C:\Data\out.dat") and
            ' LastFileName keeps only "out.dat". Both are saved right away for the next dialog.
            My.Settings.InitialDirectory = OpenFileDialog1.FileName.Substring(0, OpenFileDialog1.FileName.LastIndexOf("\") + 1)
            My.Settings.LastFileName = OpenFileDialog1.FileName.Substring(OpenFileDialog1.FileName.LastIndexOf("\") + 1, (OpenFileDialog1.FileName.Length - OpenFileDialog1.FileName.LastIndexOf("\") - 1))
            My.Settings.Save()

            tbInputFileName.Text = OpenFileDialog1.FileName

            'Get the Sheet Names to populate the combo box
            If objTemplate.Format = clTemplateDetails.FileFormat.Excel Then
                LoadExcelSheetNames()

                ' The sheet name last saved on the template is selected again only if the new
                ' workbook still has a sheet of that name; otherwise the first sheet chosen by
                ' LoadExcelSheetNames stays selected.
                If Not IsNothing(objTemplate.SheetName) Then
                    If objTemplate.SheetName.Length > 0 Then
                        'Remember the sheet name selected last time for this template
                        If cbSheetName.Items.Contains(objTemplate.SheetName) = True Then
                            cbSheetName.Text = objTemplate.SheetName
                        End If
                    End If
                End If
            End If

        End If

    End Sub

    Private Sub btn2Back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn2Back.Click
        ShowTab(0)
    End Sub

    Private Sub btn2Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn2Next.Click

        ' must have values in both tbInputFileName & tbOutputFileName
        If tbInputFileName.Text.Length > 0 Then
            ' A path that does not exist gets the same message as an empty input box.
            If My.Computer.FileSystem.FileExists(tbInputFileName.Text) Then
                If tbOutputFileName.Text.Length > 0 Then

                    'update template
                    Dim objTemplate As New clTemplateDetails(SelectedTemplate)

                    'Is Excel file and has Sheet name?
                    If objTemplate.Format = clTemplateDetails.FileFormat.Excel Then
                        If cbSheetName.Text.Length > 0 Then
                            ' The template is written only when the chosen sheet differs from the
                            ' stored one. A failed save stops the wizard here, so the preview
                            ' never runs with an unsaved sheet.
                            If cbSheetName.Text <> objTemplate.SheetName Then
                                'update template
                                Try
                                    objTemplate.SheetName = cbSheetName.Text
                                    objTemplate.SaveChanges(SelectedTemplate)
                                Catch ex As Exception
                                    MsgBox("Unable to update Sheetname: " & ex.Message)
                                    Exit Sub
                                End Try
                            End If
                        End If
                    End If

                    ' Tab indexes are zero-based, so 2 is the third (preview) tab. It is shown
                    ' first, so that the preview grid exists and makes its columns as it is filled.
                    ShowTab(2)
                    LoadPreview()

                Else
                    MsgBox("An output file must be specified to continue")
                End If
            Else
                MsgBox("An input file must be specified to continue")
            End If
        Else
            MsgBox("An input file must be specified to continue")
        End If
    End Sub

#End Region 'Tab 2 - Choose files

#Region "Preview"

    Private Function GetSheetNames(ByVal PrmExcelPath As String) As String()
        Dim objExcel As Microsoft.Office.Interop.Excel.Application
        Dim objWB As Microsoft.Office.Interop.Excel.Workbook
        Dim objWS As Microsoft.Office.Interop.Excel.Worksheet

        Dim ReturnList As String = ""

        ' Starts an Excel instance through COM automation. The Finally block quits it even when
        ' opening the workbook fails, so no stray Excel process is left running.
        objExcel = CreateObject("Excel.Application")
        Try
            objWB = objExcel.Workbooks.Open(PrmExcelPath)

            For Each objWS In objWB.Worksheets
                ' The names are joined with a trailing "*" after each one, so {"Sheet1","Sheet2"}
                ' becomes "Sheet1*Sheet2*". Splitting that gives {"Sheet1","Sheet2",""}, and
                ' callers must skip the empty last element.
                ReturnList = ReturnList & objWS.Name & "*"
            Next

            objWB.Close(SaveChanges:=False)
        Finally
            objExcel.Quit()
        End Try

        ' if casting to an object instead of NAR, you must set the
        ' cast object to nothing
        objExcel = Nothing
        objWB = Nothing
        objWS = Nothing

        Return ReturnList.Split("*")

    End Function

    Private Sub LoadExcelSheetNames()

        Try
            cbSheetName.Items.Clear()

            Dim i As Integer
            Dim ReturnList() As String = GetSheetNames(tbInputFileName.Text)
            For i = 0 To ReturnList.Length - 1
                Dim s As String = ReturnList(i)
                ' Skips the empty element left by the trailing separator.
                If s.Length > 0 Then cbSheetName.Items.Add(s)
            Next
            ' If no sheet names were added, selecting index 0 throws and the error is ignored,
            ' which leaves the combo box empty.
            cbSheetName.SelectedIndex = 0   'Select first one
        Catch ex As Exception
            'Ignore Error
        End Try

    End Sub

    Private Sub LoadPreview()
        Try
            Dim objTemplate As New clTemplateDetails(SelectedTemplate)

            ' Both formats follow the same order: load the raw rows, rename the headers from the
            ' mappings, then pad EIDs. Padding after the renaming lets it work on the mapped
            ' columns. Any other format gets a message and no preview.
            If objTemplate.Format = clTemplateDetails.FileFormat.Delimited Then
                LoadCSVFile(objTemplate.RowDelimiter, objTemplate.TextQualifier, objTemplate.SkipFirstRow, objTemplate.AddSpaceToEIDs, objTemplate.SkipAdditionalRows)

                LoadColumnMappings(objTemplate.ColumnMappings)

                If objTemplate.AddSpaceToEIDs = True Then
                    AddSpacesToEID()
                End If

                ' The show-unused-columns handler is called directly so that its setting is
                ' applied to the freshly loaded and renamed grid.
                cb_ShowUnusedCols_CheckedChanged(Nothing, Nothing)
            ElseIf objTemplate.Format = clTemplateDetails.FileFormat.Excel Then
                LoadExcelFile(objTemplate.SkipFirstRow, objTemplate.AddSpaceToEIDs, objTemplate.SheetName)

                LoadColumnMappings(objTemplate.ColumnMappings)

                If objTemplate.AddSpaceToEIDs = True Then
                    AddSpacesToEID()
                End If

                cb_ShowUnusedCols_CheckedChanged(Nothing, Nothing)
            Else
                MsgBox("Currently not supported")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    Private Sub LoadColumnMappings(ByVal ColumnMaps() As clColumnMapping)

        Dim obj As clColumnMapping
        ' Each mapping renames the header of the column at its ColumnNo. A mapping whose number is
        ' past the file's last column is skipped, so a short file still previews.
        For Each obj In ColumnMaps
            Try
                dgvSampleFile.Columns(obj.ColumnNo).HeaderText = obj.ColumnMappedTo
            Catch ex As Exception
                'ignore missing mapped columns
            End Try
        Next

        ' Runs after the renaming, so any column whose header still begins with "Col " is hidden
        ' and only mapped columns stay visible.
        For Each C As DataGridViewColumn In dgvSampleFile.Columns
            If C.HeaderText.StartsWith("Col ") Then
                C.Visible = False
            End If
        Next

    End Sub



#End Region 'Load File Preview

End Class
