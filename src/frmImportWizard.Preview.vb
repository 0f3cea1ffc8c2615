' Loads the wizard's input file into the shared table dt and shows it in dgvSampleFile, where the
' user maps columns before import. Excel sheets are read through an OLE DB provider, and delimited
' text is read line by line through SplitFields. Both loaders clear and rebuild dt, rebind the
' grid and make every column non-sortable. A header click selects a column and records it in
' CurrentSelColumn for the context menu. Mapped columns are saved to the template through
' clTemplateDetails; date and code columns are appended to dt with one constant value.
' SaveRequired decides whether Back and Next ask to save first.
Imports System.Data.OleDb

Partial Public Class frmImportWizard
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills dt with every cell of the sheet as text. colnames becomes HDR=YES or HDR=NO, so the
    ''' first sheet row becomes either the column names or the first data row.
    ''' </summary>
    Private Sub LoadExcelFile(ByVal colnames As Boolean, ByVal addspaces As Boolean, ByVal SheetName As String)
        Dim con As New OleDbConnection
        Dim myPath As String

        myPath = tbInputFileName.Text

        ' dt is emptied before the Try, so if opening or filling fails, the grid's source is left
        ' with no rows or columns.
        dt.Rows.Clear()
        dt.Columns.Clear()

        Try
            Dim i As Integer
            Dim ImportHeaders As String = ""
            Dim provstring As String
            If colnames Then
                ImportHeaders = "YES"
            Else
                ImportHeaders = "NO"
            End If
            ' IMEX=1 asks the driver to read mixed-type columns as text rather than dropping
            ' values that don't fit the guessed type.
            provstring = "Extended Properties=""Excel 8.0;HDR=" & ImportHeaders & ";IMEX=1"""
            Dim datatab As DataTable
            ' An ".xlsx" file, in any case, goes to the ACE provider. Everything else is opened
            ' with Jet.
            If myPath.EndsWith(".xlsx", StringComparison.OrdinalIgnoreCase) Then
                provstring = "Extended Properties=""Excel 12.0;HDR=" & ImportHeaders & ";IMEX=1"""
                con = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source='" & myPath & " '; " & provstring)
            Else
                con = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source='" & myPath & " '; " & provstring)
            End If
            ' The sheet name is bracketed with a "$" suffix, so SheetName "Data" queries [Data$].
            ' A sheet that doesn't exist throws, and the Catch handles it.
            Dim da As New OleDbDataAdapter("select * from [" & SheetName & "$]", con)
            Dim ds As New DataSet
            da.Fill(ds)
            dt = ds.Tables(0)
            datatab = New DataTable
            ' Clone copies only the schema, with no rows, so each column's DataType can still be
            ' changed to String in the loop below.
            datatab = dt.Clone
            For Each dc As DataColumn In datatab.Columns
                dc.DataType = GetType(System.String)
            Next
            i = 0
            ' Each value is copied with ToString, so DBNull becomes an empty string and numbers
            ' and dates become their text form. This lets added columns and later string edits
            ' work on a uniform table.
            For Each dr As DataRow In dt.Rows
                Dim columns(dt.Columns.Count - 1) As String
                i = 0
                For Each dc As DataColumn In dt.Columns
                    columns(i) = dr(i).ToString
                    i += 1
                Next
                datatab.Rows.Add(columns)
            Next
            ' The text copy is kept as dt, which added date and code columns extend.
            dt = datatab
            dgvSampleFile.DataSource = datatab

            For Each col As DataGridViewColumn In dgvSampleFile.Columns
                col.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

        Catch ex As Exception
            ' The provider's message text is the only thing used to tell a missing sheet apart
            ' from any other load error.
            If ex.Message.Contains("is not a valid name.  Make sure that it does not include invalid characters or punctuation and that it is not too long.") Then
                MsgBox("The Sheet Name specified could not be found in the selected file, verify there is a '" & SheetName & "' sheet in your excel file or update your template and try again")
            Else
                MsgBox("Errors occured while loading selected file: " & ex.Message)
            End If
        Finally
            ' con always refers to a connection object here, even when building the real one
            ' failed, so Close doesn't meet Nothing.
            con.Close()
        End Try

    End Sub

    Private Sub LoadCSVFile(ByVal delimiter As String, ByVal qualifier As String, ByVal colnames As Boolean, ByVal addspaces As Boolean, ByVal AdditionalSpaces As Integer)
        Dim strFileName As String = Me.tbInputFileName.Text
        Dim array() As String
        Dim MoreLines As Boolean
        Dim bHasLines As Boolean
        Dim strArray() As String
        Dim i As Integer
        Dim count As Integer
        Dim CounterRowFields As Integer
        Dim LoadCounter As Integer
        Dim CSVHeader As String

        If My.Computer.FileSystem.FileExists(strFileName) Then
            bHasLines = True
            '-----Add column(s)-------------------------------------
            dt.Rows.Clear()
            dt.Columns.Clear()

            CSVHeader = ""
            Using fileReader As System.IO.StreamReader = My.Computer.FileSystem.OpenTextFileReader(strFileName)

                ' Handle The Header
                CSVHeader = fileReader.ReadLine

                i = 0
                ' ReadLine returns Nothing at end of file instead of throwing, so a short file
                ' just leaves CSVHeader as Nothing. Any other read error is ignored.
                Try
                    If AdditionalSpaces > 0 Then
                        For IncrementCounter As Integer = 1 To AdditionalSpaces Step 1
                            CSVHeader = fileReader.ReadLine
                        Next
                    End If
                Catch ex As Exception

                End Try

                count = 0
                ' An empty file, or one no longer than the lines skipped, gives one empty column.
                array = SplitFields(If(CSVHeader, ""), delimiter, qualifier)
                ' count is the last field index. For "a,b,c" the split has length 3, count is 2,
                ' and the columns are Col0 to Col2.
                count = (array.Length) - 1
                ReDim strArray(count)
                For LoadCounter = 0 To count Step 1
                    dt.Columns.Add("Col" + LoadCounter.ToString)
                    strArray(LoadCounter) = " "
                Next

                ' See if the colnames checkbox is ticked, if so skip the first line
                If colnames Then
                    Dim strHeaders() As String
                    strHeaders = SplitFields(If(CSVHeader, ""), delimiter, qualifier)
                    CSVHeader = fileReader.ReadLine
                End If

                ' MoreLines works as a "finished" flag, and True ends the loop. If no line remains
                ' after the header handling, no data rows are added.
                MoreLines = CSVHeader Is Nothing
                Do Until MoreLines

                    Try
                        array = SplitFields(CSVHeader, delimiter, qualifier) 'Split the current line into its fields using the delimiter

                        ' Qualifier removal only touches indexes up to count. Extra fields are
                        ' dropped below anyway.
                        If qualifier.Length > 0 Then
                            For CounterRowFields = 0 To count Step 1
                                If CounterRowFields < array.Length Then
                                    ' Every occurrence of the qualifier is removed anywhere in the
                                    ' field, and this happens after splitting. A delimiter inside a
                                    ' qualified field stays in it.
                                    array(CounterRowFields) = array(CounterRowFields).Replace(qualifier, "")
                                End If
                            Next
                        End If

                        ' Rows that split into exactly count + 1 fields go in as they are. With
                        ' count = 2, "x,y" is padded to x, y, "", and "w,x,y,z" is cut to w, x, y.
                        If array.Length = count + 1 Then 'If the count matches then Insert the array 
                            dt.Rows.Add(array)

                        Else 'If they don't match then Parse Each Delimited Item and check the total number of columns and add an empty item to the array for any missing columns. 
                            Dim values(count) As Object
                            For ColumnVals As Integer = 0 To count Step 1
                                If ColumnVals < array.Length Then
                                    values(ColumnVals) = array(ColumnVals)
                                Else
                                    values(ColumnVals) = ""
                                End If
                            Next
                            dt.Rows.Add(values) ' Insert the updated array now that it matches the header. 
                        End If
                        ' EndOfStream is checked only after the current line is added, so the last
                        ' line of the file is still loaded.
                        If fileReader.EndOfStream = False Then
                            CSVHeader = fileReader.ReadLine
                        Else
                            MoreLines = True
                        End If
                    Catch ex As Exception
                    End Try
                Loop

            End Using

            dgvSampleFile.DataSource = dt
            For Each col As DataGridViewColumn In dgvSampleFile.Columns
                ' The "Col n" headers mark columns that are not mapped yet. cb_ShowUnusedCols and
                ' SaveColumns recognise unmapped columns by this prefix.
                col.HeaderText = "Col " & col.Index.ToString
                col.SortMode = DataGridViewColumnSortMode.NotSortable

            Next

        Else
            ' A missing file closes the whole wizard rather than returning to an earlier step.
            MsgBox("The selected file does not exist is cannot be accessed, please choose another file and/or try again.", , "File Does Not Exist")
            Me.Close()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Normalises the grid column headed "Elect ID (EID)". Leading zeros and spaces are stripped,
    ''' then a space is put after the third character unless one is already there. "00ABC123"
    ''' becomes "ABC123" and then "ABC 123", and "ABC 123" is left as it is.
    ''' </summary>
    Private Sub AddSpacesToEID()
        Try
            Dim EIDCol As Integer = -1
            For Each col As DataGridViewColumn In dgvSampleFile.Columns
                If col.HeaderText = "Elect ID (EID)" Then
                    EIDCol = col.Index
                    Exit For
                End If
            Next

            If EIDCol > -1 Then
                Dim fails As Integer = 0
                For Each Row As DataGridViewRow In dgvSampleFile.Rows
                    Try
                        ' A cell that is Nothing, or a value that is shorter than four characters
                        ' after stripping, throws in ToString or Substring. Such a row is only
                        ' counted in fails, and the loop goes on. An all-zero value such as "000"
                        ' fails this way.
                        If Row.Cells(EIDCol).Value.ToString.Length > 0 Then
                            Do While Row.Cells(EIDCol).Value.ToString.Length > 0 AndAlso (Row.Cells(EIDCol).Value.ToString.StartsWith("0") Or Row.Cells(EIDCol).Value.ToString.StartsWith(" "))
                                Row.Cells(EIDCol).Value = Row.Cells(EIDCol).Value.ToString.Substring(1, Row.Cells(EIDCol).Value.ToString.Length - 1)
                            Loop

                            If Row.Cells(EIDCol).Value.ToString.Trim.Substring(3, 1) <> " " Then
                                Dim tmpString As String = Row.Cells(EIDCol).Value.ToString.Trim.Substring(0, 3) + " "
                                tmpString += Row.Cells(EIDCol).Value.ToString.Trim.Substring(3, Row.Cells(EIDCol).Value.ToString.Trim.Length - 3)
                                Row.Cells(EIDCol).Value = tmpString
                            End If
                        End If
                    Catch ex As Exception
                        fails += 1
                    End Try
                Next
                ' One summary warning is shown per run, however many rows failed.
                If fails > 0 Then
                    MsgBox("Warning: Failed to validate or add spaces to one or more EID's, check the EID Column values in the import file.", MsgBoxStyle.Information)
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub dgvSampleFile_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvSampleFile.ColumnHeaderMouseClick
        ' The whole clicked column is selected, and its index is kept in CurrentSelColumn for the
        ' context menu's actions.
        dgvSampleFile.ClearSelection()
        For Each Row As DataGridViewRow In dgvSampleFile.Rows
            Row.Cells(e.ColumnIndex).Selected = True
        Next
        CurrentSelColumn = e.ColumnIndex

        Dim currPos As Point = Me.Location
        Dim MousePos As Point = Windows.Forms.Cursor.Position
        Dim dgvPos As Point = dgvSampleFile.Location
        ' The screen cursor position is made relative to the form's location and then to the
        ' grid's location. A fixed offset is added before the menu opens at that point.
        Dim MousePosFromPosition As New Point(MousePos.X - currPos.X, MousePos.Y - currPos.Y)
        Dim MousePosFromdgv As New Point(MousePosFromPosition.X - dgvPos.X + 25, MousePosFromPosition.Y - dgvPos.Y + 65)

        ContextMenuStrip1.Show(Me, MousePosFromdgv)
    End Sub

    Private Sub cb_ShowUnusedCols_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_ShowUnusedCols.CheckedChanged
        If cb_ShowUnusedCols.Checked Then
            For Each col As DataGridViewColumn In dgvSampleFile.Columns
                ' The prefix includes the space, so only headers written by LoadCSVFile's "Col n"
                ' pattern are hidden or shown. Mapped headers stay visible either way.
                If col.HeaderText.StartsWith("Col ") Then
                    col.Visible = True
                End If
            Next
        Else
            For Each col As DataGridViewColumn In dgvSampleFile.Columns
                If col.HeaderText.StartsWith("Col ") Then
                    col.Visible = False
                End If
            Next

        End If
    End Sub

    Private Sub btn3Back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn3Back.Click
        ' Yes saves and continues, No drops the changes and continues, and Cancel stays on this
        ' step.
        If SaveRequired Then
            Dim result As MsgBoxResult = MsgBox("Save changes to mapped columns?", MsgBoxStyle.YesNoCancel, "Save Column Mapping Changes?")
            If result = MsgBoxResult.Yes Then
                SaveColumns()
            ElseIf result = MsgBoxResult.Cancel Then
                Exit Sub
            End If
        End If
        ShowTab(1)
    End Sub

    Private Sub btn3Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn3Next.Click

        ' The mapping is validated before the save prompt, so an invalid mapping is never offered
        ' for saving.
        If Not MappingValidated() Then Exit Sub

        If SaveRequired Then
            Dim result As MsgBoxResult = MsgBox("Save changes to mapped columns?", MsgBoxStyle.YesNoCancel, "Save Column Mapping Changes?")
            If result = MsgBoxResult.Yes Then
                SaveColumns()
            ElseIf result = MsgBoxResult.Cancel Then
                Exit Sub
            End If
        End If
        ' The import summary is computed before its tab is shown.
        calculateImportSummary()
        ShowTab(3)
    End Sub

    Private Sub SaveColumns()
        Try
            Dim TemplateBuilder As New clTemplateDetails
            TemplateBuilder.GID = SelectedTemplate

            Dim columnMaps As New ArrayList
            For Each col As DataGridViewColumn In dgvSampleFile.Columns
                ' Any header starting with "Col" counts as unmapped, except "Colour", which is
                ' kept on purpose. Each kept column is saved with its grid index and its header
                ' text.
                If col.HeaderText.StartsWith("Col") = False Or col.HeaderText = "Colour" Then
                    columnMaps.Add(New clColumnMapping(col.Index, col.HeaderText))
                End If
            Next

            Dim i As Integer = 0
            Dim ColumnMappings(columnMaps.Count - 1) As clColumnMapping
            For i = 0 To columnMaps.Count - 1
                ColumnMappings(i) = DirectCast(columnMaps(i), clColumnMapping)
            Next

            TemplateBuilder.ColumnMappings = ColumnMappings

            TemplateBuilder.SaveColumns(SelectedTemplate)

            TemplateBuilder = Nothing

            ' SaveRequired is cleared only when the save completes. After a failure it stays True,
            ' so Back and Next ask again.
            SaveRequired = False

        Catch ex As Exception
            MsgBox("Save Failed: " & ex.Message)
        End Try
    End Sub

    Private Sub btn3EditTemplates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn3EditTemplates.Click
        Dim subfrm As New frmEditTemplate

        subfrm.EditTemplate = SelectedTemplate

        subfrm.ShowDialog()

        Try
            ' The preview is reloaded from the template that was just edited, and unused columns
            ' are shown so the new mapping can be checked in full.
            LoadPreview()
            cb_ShowUnusedCols.Checked = True
        Catch ex As Exception
            MsgBox("Failed to reload selected template: " & ex.Message & ". You may have to restart the import")
        End Try

    End Sub

    Private Sub btnAddDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddDate.Click

        ' These shared fields are cleared first, so a dialog closed without a choice leaves them
        ' empty and nothing is added.
        DateColtoAdd = ""
        DateToAdd = ""


        ' The current mappings are saved before the grid is rebound at the end of this handler.
        SaveColumns()
        Dim subForm As New frmAddDate
        subForm.ShowDialog()

        If DateColtoAdd.Length > 0 AndAlso DateToAdd.Length > 0 Then

            Dim canAdd As Boolean = False
            ' A date column whose header already appears in the grid is refused, so at most one
            ' column of each kind is added.
            For Each col As DataGridViewColumn In dgvSampleFile.Columns
                If col.HeaderText = DateColtoAdd Then
                    canAdd = True
                End If
            Next

            If canAdd Then
                MsgBox("You cannot add more than one " & DateColtoAdd & " column")
                Exit Sub
            End If

            dt.Columns.Add(DateColtoAdd)
            ' Every row gets the same date string chosen in the dialog.
            For Each row As DataRow In dt.Rows
                row(DateColtoAdd) = DateToAdd
            Next

            dgvSampleFile.DataSource = dt
            ShowAddedColumn(DateColtoAdd)
            Try
                ' The grid scrolls to its last column, where the new column sits. Any error from
                ' scrolling is ignored.
                dgvSampleFile.FirstDisplayedScrollingColumnIndex = dgvSampleFile.Columns.Count - 1
            Catch ex As Exception

            End Try
        End If
    End Sub
    Private Sub btnAddObs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddObs.Click
        SaveColumns()
        CodeToAdd = ""
        TypeofCodeToAdd = ""
        Dim subForm As New frmAddObsCode
        subForm.ShowDialog()
        Dim canAdd As Boolean = False
        ' The duplicate check runs before CodeToAdd is tested, so it also runs when the dialog was
        ' closed without a code.
        For Each col As DataGridViewColumn In dgvSampleFile.Columns
            If col.HeaderText = TypeofCodeToAdd Then
                canAdd = True
            End If
        Next

        If canAdd Then
            MsgBox("You cannot add more than one " & TypeofCodeToAdd & " column")
            Exit Sub
        End If

        If CodeToAdd.Length > 0 Then
            ' The new column is named after the code type, and every row gets the same code value.
            dt.Columns.Add(TypeofCodeToAdd)
            For Each row As DataRow In dt.Rows
                row(TypeofCodeToAdd) = CodeToAdd
            Next

            dgvSampleFile.DataSource = dt
            ShowAddedColumn(TypeofCodeToAdd)
            Try
                dgvSampleFile.FirstDisplayedScrollingColumnIndex = dgvSampleFile.Columns.Count - 1
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Mono's grid does not take up a column added to the table it is bound to, so the column is
    ''' added to the grid where it is missing.
    ''' </summary>
    Private Sub ShowAddedColumn(ByVal name As String)
        ' The column is looked up by Name. A column added here gets DataPropertyName set to the
        ' same name, so it binds to the new dt column and is not sortable, like the others.
        If Not dgvSampleFile.Columns.Contains(name) Then
            dgvSampleFile.Columns.Add(New DataGridViewTextBoxColumn With {.Name = name, .DataPropertyName = name, .HeaderText = name, .SortMode = DataGridViewColumnSortMode.NotSortable})
        End If
    End Sub

End Class
