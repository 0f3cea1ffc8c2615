' Loads a sample import file into the grid dgvSampleFile, lets the user map its columns by header
' text, and saves the template settings and mappings. A file chosen in btnFileChooser_Click is
' loaded by btnLoadSampleFile_Click, which picks LoadCSVFile for "Delimited" or LoadExcelFile for
' "Excel". Each loader renames recognised headers, turns the rest into "Col n", sets FileLoaded,
' applies saved mappings through LoadColumnMappings and, if asked, reformats EIDs through
' AddSpacesToEID. SaveChanges later reads the controls and the grid headers back. The flags
' FormLoading, SaveRequired and FileLoaded are shared by all of these. Code that changes a control
' itself sets FormLoading first, so that control's change handler does not mark a save or start a
' reload.
Imports Microsoft.Office.Interop
Partial Public Class frmEditTemplate
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Once a file is loaded, the saved mappings overwrite grid headers by column index. With no
    ''' file loaded, the grid instead shows the mappings themselves as a two-column table.
    ''' </summary>
    Private Sub LoadColumnMappings()

        If FileLoaded = True Then
            ' A template that was not found has no mappings, and the file's own headers stay.
            If IsNothing(ColumnMaps) = False Then
                For Each AColumn As clColumnMapping In ColumnMaps
                    Try
                        ' A mapping whose ColumnNo is past the grid's last column throws here and
                        ' is skipped, so the remaining mappings still apply.
                        dgvSampleFile.Columns(AColumn.ColumnNo).HeaderText = AColumn.ColumnMappedTo
                    Catch ex As Exception
                        'pass
                    End Try
                Next
            End If

        Else
            'Load Up Columns With No MAppings 
            Dim ColDetails As DataTable = New DataTable
            ColDetails.Columns.Add("ColumnNo")
            ColDetails.Columns.Add("MappedTo")

            If IsNothing(ColumnMaps) = False Then
                For Each ColDet As clColumnMapping In ColumnMaps
                    ' Null entries in ColumnMaps are skipped rather than added as empty rows.
                    If IsNothing(ColDet) = False Then
                        Dim RowVals() As String = {ColDet.ColumnNo, ColDet.ColumnMappedTo}
                        ColDetails.Rows.Add(RowVals)
                    End If
                Next
            End If
            ' Binding replaces the grid's columns, so its headers become ColumnNo and MappedTo.
            dgvSampleFile.DataSource = ColDetails

        End If


    End Sub
    ''' <summary>
    ''' Builds a fresh clTemplateDetails from the form controls and saves it. On any exception the
    ''' message is shown and SaveRequired keeps its current value.
    ''' </summary>
    Private Sub SaveChanges()
        Try
            Dim TemplateDet As New clTemplateDetails
            TemplateDet.Name = tbName.Text
            TemplateDet.Desc = tbDesc.Text
            ' Any other format text, including an empty one, is saved as FixedWidth.
            If cbFileFormat.Text = "Excel" Then
                TemplateDet.Format = clTemplateDetails.FileFormat.Excel

            ElseIf cbFileFormat.Text = "Delimited" Then
                TemplateDet.Format = clTemplateDetails.FileFormat.Delimited
            Else
                TemplateDet.Format = clTemplateDetails.FileFormat.FixedWidth
            End If
            TemplateDet.RowDelimiter = tbRowDelimiter.Text

            TemplateDet.TextQualifier = tbTextQualifier.Text
            TemplateDet.SkipFirstRow = cbColNames.Checked
            TemplateDet.AddSpaceToEIDs = cb_AddSpaces.Checked
            TemplateDet.SheetName = cbSheetName.Text
            Try
                ' Empty or non-numeric text such as "abc" makes CInt throw, so 0 is saved.
                TemplateDet.SkipAdditionalRows = CInt(tbLinesToSkip.Text)
            Catch ex As Exception
                TemplateDet.SkipAdditionalRows = 0
            End Try


            ' Column mappings are set only when a sample file is in the grid. Otherwise
            ' ColumnMappings is left unassigned on the new object.
            If FileLoaded = True Then
                Dim ColMaps As New ArrayList
                'Loop through datagridview columns
                For Each AColumn As DataGridViewColumn In dgvSampleFile.Columns
                    ' The loaders label unmapped columns "Col n", so any header not starting with
                    ' "Col" counts as mapped. "Colour" is let through because it starts with "Col"
                    ' yet names a field. For example, "Col 3" is skipped, while "Weight" at index
                    ' 1 is saved as (1, "Weight").
                    If AColumn.HeaderText.StartsWith("Col") = False Or AColumn.HeaderText = "Colour" Then
                        'Only Save Columns Mapped to a field
                        ColMaps.Add(New clColumnMapping(AColumn.Index, AColumn.HeaderText))
                    End If

                Next
                Dim iCnt As Integer = 0
                ' With no mapped columns the upper bound is -1, which gives an empty array rather
                ' than Nothing.
                Dim ColMapArray(ColMaps.Count - 1) As clColumnMapping
                For iCnt = 0 To ColMaps.Count - 1
                    ColMapArray(iCnt) = ColMaps(iCnt)
                Next
                TemplateDet.ColumnMappings = ColMapArray
            End If
            TemplateDet.SaveChanges(EditTemplate)
            TemplateDet = Nothing
            ' Reached only if TemplateDet.SaveChanges returned without throwing.
            SaveRequired = False
        Catch ex As Exception
            MsgBox("Save Failed: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the chosen sheet through OLE DB and copies every cell into an all-string table, so the
    ''' grid shows text whatever type the provider gave a column. It then relabels the headers and
    ''' applies the mappings. The connection is closed in Finally on every path.
    ''' </summary>
    Private Sub LoadExcelFile()
        Dim xlCnt As New System.Data.OleDb.OleDbConnection

        Dim FileN As String = tbSampleFileName.Text
        Try

            Dim HasHeaderText As String = ""
            If cbColNames.Checked = True Then
                HasHeaderText = "YES"
            Else
                HasHeaderText = "NO"
            End If
            ' HDR tells the provider whether row one holds headers, and IMEX=1 has mixed columns
            ' read as text. The quotes are needed because the value contains semicolons.
            Dim importProp As String = "Extended Properties=" & Chr(34) & "Excel 8.0;HDR=" & HasHeaderText & ";IMEX=1" & Chr(34)

            'Set Connection String depending on file type 
            If FileN.EndsWith(".xlsx", StringComparison.OrdinalIgnoreCase) Then

                importProp = "Extended Properties=" & Chr(34) & "Excel 12.0;HDR=" & HasHeaderText & ";IMEX=1" & Chr(34)
                xlCnt = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source='" & FileN & " '; " & importProp)
            Else
                xlCnt = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source='" & FileN & " '; " & importProp)
            End If

            Dim da As System.Data.OleDb.OleDbDataAdapter
            ' Removing "]" keeps the sheet name from closing the bracket early, and "$" addresses
            ' a worksheet. For example, sheet "Data" gives select * from [Data$].
            da = New System.Data.OleDb.OleDbDataAdapter("select * from [" & cbSheetName.Text.Replace("]", "") & "$]", xlCnt)
            Dim ds As New DataSet
            da.Fill(ds)

            Dim TempDt As DataTable = ds.Tables(0)

            Dim dt As New DataTable
            ' Clone copies the schema but no rows, which is why the column types can still be
            ' changed to String below.
            dt = TempDt.Clone


            For Each col As DataColumn In dt.Columns
                col.DataType = GetType(System.String)
            Next

            Dim ICnt As Integer = 0
            For Each row As DataRow In TempDt.Rows
                Dim rowVal(TempDt.Columns.Count - 1) As String
                ICnt = 0
                For Each column As DataColumn In TempDt.Columns
                    ' DBNull cells become empty strings through ToString.
                    rowVal(ICnt) = row(ICnt).ToString
                    ICnt = ICnt + 1
                Next
                dt.Rows.Add(rowVal)
            Next

            dgvSampleFile.DataSource = dt
            ' Recognised header names are normalised, and all others become "Col " plus the
            ' zero-based index. For example, "Tag" in column 2 becomes "Animal Tag", "Group B"
            ' becomes "Performance Group", and "Notes" in column 4 becomes "Col 4".
            If cbColNames.Checked = True Then
                For Each colhead As DataGridViewColumn In dgvSampleFile.Columns
                    If colhead.HeaderText = "EID" Or colhead.HeaderText = "Elect ID" Or colhead.HeaderText = "Electronic ID" Then
                        colhead.HeaderText = "Elect ID (EID)"
                    ElseIf colhead.HeaderText = "VID" Or colhead.HeaderText = "Animal Tag" Or colhead.HeaderText = "Tag" Then
                        colhead.HeaderText = "Animal Tag"
                    ElseIf colhead.HeaderText = "Weight" Then
                        colhead.HeaderText = "Weight"
                    ElseIf colhead.HeaderText = "Trait" Then
                        colhead.HeaderText = "Trait Code"
                    ElseIf colhead.HeaderText.Contains("Group") Then
                        colhead.HeaderText = "Performance Group"
                    Else
                        colhead.HeaderText = "Col " & colhead.Index.ToString
                    End If


                Next
            End If

            For Each colHEAD As DataGridViewColumn In dgvSampleFile.Columns

                ' Header clicks then do nothing, so rows stay in file order.
                colHEAD.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            ' FileLoaded must be True before LoadColumnMappings runs, or that method rebinds the
            ' grid to the mapping table.
            FileLoaded = True
            LoadColumnMappings()

            If cb_AddSpaces.Checked = True Then
                AddSpacesToEID()
            End If
        Catch ex As Exception
            ' A missing sheet is recognised only by this exact provider message text.
            If ex.Message.Contains("is not a valid name.  Make sure that it does not include invalid characters or punctuation and that it is not too long.") Then
                MsgBox("The Sheet Name specified could not be found in the selected file, verify there is a '" & cbSheetName.Text & "' sheet in your excel file and try again")
            Else
                MsgBox("Errors occured while loading selected file: " & ex.Message)
            End If

        Finally
            ' Close also runs when the connection was never opened, for example after a bad file
            ' name.
            xlCnt.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Reads the text file line by line, splitting each line with SplitFields on the first
    ''' character of the delimiter box. The first line after any skipped lines fixes the column
    ''' count. If the file does not exist, a message is shown and the whole form closes.
    ''' </summary>
    Private Sub LoadCSVFile(ByVal FileN As String)

        If My.Computer.FileSystem.FileExists(FileN) = True Then
            'Load the csv or flat / txt file 
            Dim Succeed As Boolean = True
            Dim dt As New DataTable

            Dim ColNames() As String

            Dim LineTxt As String = ""
            Dim iCnt As Integer = 0
            Using SrCSV As System.IO.StreamReader = My.Computer.FileSystem.OpenTextFileReader(FileN)
                ' Line one is read before skipping, so with Lines to Skip = 2 the third line
                ' decides the columns and possible headers.
                LineTxt = SrCSV.ReadLine()

                Try
                    ' A non-numeric skip count throws here and is swallowed, so no lines are
                    ' skipped.
                    If CInt(Me.tbLinesToSkip.Text) > 0 Then
                        For iCnt = 1 To CInt(Me.tbLinesToSkip.Text)
                            LineTxt = SrCSV.ReadLine()
                        Next
                    End If
                Catch ex As Exception
                End Try

                Dim LastCol As Integer = 0

                Dim ColVals() As String = SplitFields(LineTxt, CChar(Me.tbRowDelimiter.Text), Me.tbTextQualifier.Text)
                LastCol = ColVals.Length - 1


                ReDim ColNames(LastCol)

                'Add Columns based on the Last col number found above 
                For iCnt = 0 To LastCol
                    dt.Columns.Add("Col" & iCnt.ToString)
                    ' Placeholder names, used only if the header option is off.
                    ColNames(iCnt) = " "
                Next

                If Me.cbColNames.Checked = True Then
                    ' The header line is the same line that set LastCol, so ColNames has exactly
                    ' one entry per table column. The next line then becomes the first data row.
                    ColNames = SplitFields(LineTxt, CChar(Me.tbRowDelimiter.Text), Me.tbTextQualifier.Text)
                    LineTxt = SrCSV.ReadLine()
                End If

                ' A file with nothing after the header or skipped lines leaves LineTxt Nothing, so
                ' no rows are added.
                Dim AtEOF As Boolean = IsNothing(LineTxt)


                Do While AtEOF = False
                    Try

                        ColVals = SplitFields(LineTxt, CChar(Me.tbRowDelimiter.Text), Me.tbTextQualifier.Text)
                        If Me.tbTextQualifier.Text.Length > 0 Then
                            For iCnt = 0 To LastCol
                                If iCnt < ColVals.Length Then
                                    ' Qualifier characters are removed anywhere in the value, not
                                    ' only at its ends.
                                    ColVals(iCnt) = ColVals(iCnt).Replace(Me.tbTextQualifier.Text, "")
                                End If
                            Next
                        End If
                        'If the Row has too many delimiters (is longer than the number of cols) then the system failed to add it to the Datatable
                        If ColVals.Length <> LastCol + 1 Then
                            'Workaround to ensure all cols are added regardless of missing or extra delimiters 
                            Dim newRow(LastCol) As Object
                            ' Short rows are padded with "" and long rows are cut to LastCol + 1
                            ' values. For example, with 4 columns, "a,b" becomes a, b, "", "" and
                            ' a six-field row keeps its first four.
                            For iCnt = 0 To LastCol
                                If iCnt < ColVals.Length Then
                                    newRow(iCnt) = ColVals(iCnt)
                                Else
                                    newRow(iCnt) = ""
                                End If
                            Next
                            dt.Rows.Add(newRow)
                        Else
                            dt.Rows.Add(ColVals)
                        End If

                        ' EndOfStream is checked before reading, so the last line is added once
                        ' before the loop ends.
                        If SrCSV.EndOfStream = False Then
                            LineTxt = SrCSV.ReadLine()
                        Else
                            AtEOF = True
                        End If
                    Catch ex As Exception
                    End Try
                Loop
            End Using

            Me.dgvSampleFile.DataSource = dt
            If Me.cbColNames.Checked = True Then
                For iCnt = 0 To ColNames.Length - 1
                    If Me.tbTextQualifier.Text.Length > 0 Then
                        ' Header names are placed by index; qualifier text is stripped as it is
                        ' for data values.
                        dgvSampleFile.Columns(iCnt).HeaderText = ColNames(iCnt).Replace(Me.tbTextQualifier.Text, "")
                    Else
                        dgvSampleFile.Columns(iCnt).HeaderText = ColNames(iCnt)
                    End If
                Next
            End If
            For Each colhead As DataGridViewColumn In dgvSampleFile.Columns
                ' Without a header row the DataTable headers are "Col0", "Col1" and so on. They
                ' fall through to the last branch and become "Col 0", "Col 1".
                If colhead.HeaderText IsNot Nothing Then
                    If colhead.HeaderText = "EID" Or colhead.HeaderText = "Elect ID" Or colhead.HeaderText = "Electronic ID" Then
                        colhead.HeaderText = "Elect ID (EID)"
                    ElseIf colhead.HeaderText = "VID" Or colhead.HeaderText = "Animal Tag" Or colhead.HeaderText = "Tag" Then
                        colhead.HeaderText = "Animal Tag"
                    ElseIf colhead.HeaderText = "Weight" Then
                        colhead.HeaderText = "Weight"
                    ElseIf colhead.HeaderText = "Trait" Then
                        colhead.HeaderText = "Trait Code"
                    ElseIf colhead.HeaderText.Contains("Group") Then
                        colhead.HeaderText = "Performance Group"
                    Else
                        colhead.HeaderText = "Col " & colhead.Index.ToString
                    End If
                Else
                    colhead.HeaderText = "Col " & colhead.Index.ToString
                End If


                colhead.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            ' The same order as the Excel loader: the flag first, then the mappings, then EID
            ' formatting.
            FileLoaded = True
            Me.LoadColumnMappings()
            If Me.cb_AddSpaces.Checked = True Then
                Me.AddSpacesToEID()
            End If
        Else
            MsgBox("The selected file does not exist is cannot be accessed, please choose another file and/or try again.", vbOKOnly, "File Does Not Exist")
            ' Closing the form here drops any unsaved edits.
            Me.Close()
        End If

    End Sub


    ''' <summary>
    ''' Works only on the first column headed "Elect ID (EID)". In each row it strips leading zeros
    ''' and spaces, then inserts a space after the third character if none is there. For example,
    ''' "0982000123" becomes "982000123" and then "982 000123".
    ''' </summary>
    Private Sub AddSpacesToEID()
        If cb_AddSpaces.Enabled = True Then
            If cb_AddSpaces.Checked = True Then
                'Find Column Number of the EID Column 
                Dim EIDCol As Integer = -1
                For Each dgvCol As DataGridViewColumn In dgvSampleFile.Columns
                    If dgvCol.HeaderText = "Elect ID (EID)" Then
                        EIDCol = dgvCol.Index
                        Exit For
                    End If
                Next
                If EIDCol > -1 Then
                    'Check all non null rows in the EID Col 
                    Dim iErrCount As Integer = 0
                    For Each dgvRow As DataGridViewRow In dgvSampleFile.Rows
                        Try
                            ' A Nothing cell value throws on ToString, and values shorter than
                            ' four characters throw in Substring(3, 1). Both are counted as
                            ' errors, and a single warning is shown after the loop.
                            If dgvRow.Cells(EIDCol).Value.ToString.Length > 0 Then
                                'First Remove any leading Zeros 
                                Do While dgvRow.Cells(EIDCol).Value.ToString.Length > 0 AndAlso (dgvRow.Cells(EIDCol).Value.ToString.StartsWith("0") Or dgvRow.Cells(EIDCol).Value.ToString.StartsWith(" "))
                                    dgvRow.Cells(EIDCol).Value = dgvRow.Cells(EIDCol).Value.ToString.Substring(1, dgvRow.Cells(EIDCol).Value.ToString.Length - 1)
                                Loop
                                'Add Space After First 3 Chars if not already there
                                If dgvRow.Cells(EIDCol).Value.ToString.Trim.Substring(3, 1) <> " " Then
                                    Dim NewEID As String = dgvRow.Cells(EIDCol).Value.ToString.Trim.Substring(0, 3) & " "
                                    NewEID &= dgvRow.Cells(EIDCol).Value.ToString.Trim.Substring(3, dgvRow.Cells(EIDCol).Value.ToString.Trim.Length - 3)
                                    dgvRow.Cells(EIDCol).Value = NewEID
                                End If
                            End If
                        Catch ex As Exception
                            iErrCount += 1
                            'pass failed test
                        End Try
                    Next
                    If iErrCount > 0 Then
                        MsgBox("Warning: Failed to validate or add spaces to one or more EID's, check the EID Column values in the import file.", vbOKOnly + vbInformation)
                    End If
                Else
                    MsgBox("Before you can set the Add Space to EID option, you must specify the column that contains EID's")
                    ' FormLoading is set so unchecking the box here does not fire its handler and
                    ' start another reload.
                    FormLoading = True
                    cb_AddSpaces.Checked = False
                    FormLoading = False
                End If

            End If
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        SaveChanges()
    End Sub

    Private Sub tsbUndo_Click(sender As Object, e As EventArgs) Handles tsbUndo.Click
        ' Only Yes reverts; No and Cancel both leave the template as it is.
        Dim confirm As MsgBoxResult = MsgBox("Are you sure you want to revert this Template to its last saved state? All changes since last save will be lost.", vbYesNoCancel, "Confirm Undo")
        If confirm = vbYes Then
            LoadDetails()
        End If
    End Sub

    Private Sub tsbHelp_Click(sender As Object, e As EventArgs) Handles tsbHelp.Click
        Dim HelpFrom As New frmHelp()
        HelpFrom.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        HelpFrom.Dispose()
    End Sub

    Private Sub tsbClose_Click(sender As Object, e As EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub

    Private Sub btnLoadSampleFile_Click(sender As Object, e As EventArgs) Handles btnLoadSampleFile.Click
        ' Pending edits are saved and LoadDetails is called before the sample is read, so the file
        ' loads against the saved settings.
        If SaveRequired = True Then
            SaveChanges()
            LoadDetails()
        End If
        If tbSampleFileName.Text.Length > 0 AndAlso My.Computer.FileSystem.FileExists(tbSampleFileName.Text) = True Then
            ' The suffix test is case-sensitive, so "DATA.XLS" keeps its current format.
            ' FormLoading stops the format handler from starting a second load.
            If tbSampleFileName.Text.EndsWith("xls") Or tbSampleFileName.Text.EndsWith("xlsx") Then
                FormLoading = True
                cbFileFormat.Text = "Excel"
                FormLoading = False
            End If
            Try
                RichTextBox1.Visible = False
                If cbFileFormat.Text = "Delimited" Then
                    LoadCSVFile(tbSampleFileName.Text)
                ElseIf cbFileFormat.Text = "Excel" Then
                    LoadExcelFile()
                Else
                    MsgBox("Currently not supported")
                End If
            Catch ex As Exception

                ' This is the DataTable error for a row that has more values than columns. After
                ' any load failure, the raw file text is shown by LoadRTF.
                If ex.Message = "Input array is longer than the number of columns in this table." Then
                    MsgBox("Cannot load file with the specified format details: Try to change the Lines to Skip value or First Row Contains Column Names")
                Else
                    MsgBox(ex.Message)
                End If
                LoadRTF()

            End Try

        Else
            ' The message appears only if a file was loaded before, so change handlers firing with
            ' no file chosen stay silent.
            If Me.FileLoaded = True Then
                MsgBox("You need to specify an existing file to load")
            End If
        End If
    End Sub

    Private Sub btnFileChooser_Click(sender As Object, e As EventArgs) Handles btnFileChooser.Click
        ' A stored directory that no longer exists is reset to Documents and saved.
        If Not My.Computer.FileSystem.DirectoryExists(My.Settings.InitialDirectory) Then
            My.Settings.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            My.Settings.Save()
        End If
        OpenFileDialog1.Multiselect = False
        OpenFileDialog1.Title = "Choose Import file"
        OpenFileDialog1.Filter = "Input File (*.xls;*.xlsx;*.csv;*.txt;*.dat)|*.xls;*.xlsx;*.csv;*.txt;*.dat|All files (*.*)|*.*"

        OpenFileDialog1.FileName = My.Settings.LastFileName

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' The path is split at its last backslash. For example, "C:\data\in.csv" gives the
            ' directory "C:\data\" and the name "in.csv".
            My.Settings.InitialDirectory = OpenFileDialog1.FileName.Substring(0, OpenFileDialog1.FileName.LastIndexOf("\") + 1)
            My.Settings.LastFileName = OpenFileDialog1.FileName.Substring(OpenFileDialog1.FileName.LastIndexOf("\") + 1, OpenFileDialog1.FileName.Length - OpenFileDialog1.FileName.LastIndexOf("\") - 1)
            My.Settings.Save()
            tbSampleFileName.Text = OpenFileDialog1.FileName
        End If
        ' This also runs when the dialog is cancelled, using whatever path the text box already
        ' holds.
        If tbSampleFileName.Text.EndsWith("xls") Or tbSampleFileName.Text.EndsWith("xlsx") Then

            FormLoading = True
            cbFileFormat.Text = "Excel"
            cbColNames.Checked = True
            LoadExcelSheetNames()
            FormLoading = False

        End If
    End Sub

    ''' <summary>
    ''' Opens the workbook in an Excel instance started through COM and joins the sheet names with
    ''' "*", a character Excel does not allow in sheet names. The trailing separator leaves a final
    ''' empty element: "Sheet1*Sheet2*" gives Sheet1, Sheet2 and "". Excel is quit in Finally even
    ''' if the workbook fails to open.
    ''' </summary>
    Private Function GetSheetNames(ByVal PrmExcelPath As String) As String()
        Dim StrSheetName As String = ""
        Dim XlAPP As Excel.Application
        Dim XlBook As Excel.Workbook
        Dim DummySht As Excel.Worksheet

        XlAPP = CreateObject("Excel.Application")
        Try
            XlBook = XlAPP.Workbooks.Open(PrmExcelPath)
            For Each DummySht In XlBook.Worksheets
                StrSheetName = StrSheetName & DummySht.Name & "*"
            Next

            ' False closes the workbook without saving.
            XlBook.Close(False)
        Finally
            XlAPP.Quit()
        End Try
        XlAPP = Nothing
        XlBook = Nothing
        DummySht = Nothing

        Return StrSheetName.Split("*"c)

    End Function

    Private Sub LoadExcelSheetNames()
        Try
            cbSheetName.Items.Clear()
            For Each sheetName As String In GetSheetNames(tbSampleFileName.Text)
                ' Drops the empty element left by the trailing separator.
                If sheetName.Length > 0 Then
                    cbSheetName.Items.Add(sheetName)
                End If
            Next
            ' With no sheets, setting index 0 throws, the exception is swallowed, and the list
            ' stays empty.
            cbSheetName.SelectedIndex = 0
        Catch ex As Exception
        End Try
    End Sub
    Private Sub LoadRTF()
        Try
            ' Shows the file's raw text so the user can see why the chosen format failed. If
            ' reading fails, the box is hidden instead.
            RichTextBox1.Text = My.Computer.FileSystem.ReadAllText(tbSampleFileName.Text)
            RichTextBox1.Visible = True
        Catch ex As Exception
            RichTextBox1.Visible = False
        End Try

    End Sub


    Private Sub tbSampleFileName_TextChanged(sender As Object, e As EventArgs) Handles tbSampleFileName.TextChanged
        If FormLoading = False Then
            If My.Computer.FileSystem.FileExists(tbSampleFileName.Text) Then
                ' The load button is usable only while the path names an existing file.
                btnLoadSampleFile.Enabled = True
            Else
                btnLoadSampleFile.Enabled = False
            End If
            SaveRequired = True
        End If
    End Sub

    ''' <summary>
    ''' Because SaveRequired is set just before the call, btnLoadSampleFile_Click saves and calls
    ''' LoadDetails before reloading the sample.
    ''' </summary>
    Private Sub cb_AddSpaces_CheckedChanged(sender As Object, e As EventArgs) Handles cb_AddSpaces.CheckedChanged
        If FormLoading = False Then
            SaveRequired = True
            btnLoadSampleFile_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub cbColNames_CheckedChanged(sender As Object, e As EventArgs) Handles cbColNames.CheckedChanged
        If FormLoading = False Then
            SaveRequired = True
            btnLoadSampleFile_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub tbTextQualifier_TextChanged(sender As Object, e As EventArgs) Handles tbTextQualifier.TextChanged
        If FormLoading = False Then
            SaveRequired = True
            btnLoadSampleFile_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub tbRowDelimiter_TextChanged(sender As Object, e As EventArgs) Handles tbRowDelimiter.TextChanged
        If FormLoading = False Then
            SaveRequired = True
            btnLoadSampleFile_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub cbFileFormat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbFileFormat.SelectedIndexChanged
        Try
            If cbFileFormat.Text = "Delimited" Then
                ' Delimited turns on the text-parsing fields and hides the sheet picker; every
                ' other format does the reverse.
                Me.tbTextQualifier.Enabled = True
                Me.tbRowDelimiter.Enabled = True
                Me.tbLinesToSkip.Enabled = True
                Me.lblSheetName.Visible = False
                Me.cbSheetName.Visible = False
            Else
                Me.lblSheetName.Visible = True
                Me.cbSheetName.Visible = True
                Me.tbTextQualifier.Enabled = False
                Me.tbRowDelimiter.Enabled = False
                Me.tbLinesToSkip.Enabled = False
            End If
            If cbFileFormat.Text = "Excel" Then
                ' The earlier FormLoading value is restored rather than set to False, so a caller
                ' that already suppressed handlers keeps that suppression.
                Dim FormLoadingWAsChangedTo As Boolean = Me.FormLoading
                Me.FormLoading = True
                Me.cbColNames.Checked = True
                Me.FormLoading = FormLoadingWAsChangedTo
            End If
        Catch ex As Exception
            'pass
        End Try
        If FormLoading = False Then
            SaveRequired = True

            ' A reload is attempted only when the path names an existing file.
            If tbSampleFileName.Text.Length > 0 AndAlso My.Computer.FileSystem.FileExists(tbSampleFileName.Text) Then
                btnLoadSampleFile_Click(Nothing, Nothing)
            End If
        End If
    End Sub

    Private Sub tbDesc_TextChanged(sender As Object, e As EventArgs) Handles tbDesc.TextChanged
        If FormLoading = False Then
            ' Name and description edits only mark a save; they never reload the sample.
            SaveRequired = True
        End If
    End Sub

    Private Sub tbName_TextChanged(sender As Object, e As EventArgs) Handles tbName.TextChanged
        If FormLoading = False Then
            SaveRequired = True
        End If
    End Sub

End Class
