' Counts how many rows of an imported sheet qualify as each kind of record: contacts, contact
' notes, movements, weights, trait readings and treatments. Each check first reads the header
' texts of the dgvSampleFile grid columns to decide whether the sheet has enough of the needed
' fields. Only then does it filter ProcTable with a DataView whose RowFilter requires non-empty
' values in those fields, and it returns the number of matching rows or 0. The filters use the
' header texts as ProcTable column names, so grid headers and table columns must agree. Trait and
' treatment totals add up several per-set checks.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Convert

Partial Public Class frmImportWizard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the number of ProcTable rows with a non-empty Client Code when the sheet has a
    ''' Client Code column, and 0 otherwise.
    ''' </summary>
    Private Function CheckForContacts() As Integer

        ' intHeadersFound counts Client Code columns. intContactMinimum counts columns that match
        ' any of the contact headers tested below, Client Code included.
        Dim intHeadersFound As Integer = 0, intContactMinimum As Integer = 0, intRowCount As Integer = 0
        Dim objDV As DataView
        Dim objColumn As DataGridViewColumn

        ' Headers must match the text exactly. A header with extra spaces or different wording is
        ' not counted.
        For Each objColumn In dgvSampleFile.Columns
            If objColumn.HeaderText = "Client Code" Then
                intHeadersFound += 1
            End If
            ' Client Code also adds to intContactMinimum, so any sheet with a Client Code column
            ' passes both tests below. Without Client Code, intHeadersFound stays 0 and the result
            ' is 0, however many other contact headers appear. The other headers only raise
            ' intContactMinimum and cannot change the outcome.
            If objColumn.HeaderText = "Client Code" Then
                intContactMinimum += 1
            End If
            If objColumn.HeaderText = "Client Name" Then
                intContactMinimum += 1
            End If
            If objColumn.HeaderText = "Trading Name" Then
                intContactMinimum += 1
            End If
            If objColumn.HeaderText = "Title" Then
                intContactMinimum += 1
            End If
            If objColumn.HeaderText = "First Name" Then
                intContactMinimum += 1
            End If
            If objColumn.HeaderText = "Last Name" Then
                intContactMinimum += 1
            End If
            If objColumn.HeaderText = "Middle Name(s)" Then
                intContactMinimum += 1
            End If
            If objColumn.HeaderText = "Address Line 1" Then
                intContactMinimum += 1
            End If
            If objColumn.HeaderText = "Address Line 2" Then
                intContactMinimum += 1
            End If
            If objColumn.HeaderText = "Town" Then
                intContactMinimum += 1
            End If
            If objColumn.HeaderText = "State" Then
                intContactMinimum += 1
            End If
            If objColumn.HeaderText = "Country" Then
                intContactMinimum += 1
            End If
            If objColumn.HeaderText = "Post Code" Then
                intContactMinimum += 1
            End If
            If objColumn.HeaderText = "Phone (Home)" Then
                intContactMinimum += 1
            End If
            If objColumn.HeaderText = "Phone (Business)" Then
                intContactMinimum += 1
            End If
            If objColumn.HeaderText = "Fax" Then
                intContactMinimum += 1
            End If
            If objColumn.HeaderText = "Phone (Mobile)" Then
                intContactMinimum += 1
            End If
            If objColumn.HeaderText = "Salutation" Then
                intContactMinimum += 1
            End If
            If objColumn.HeaderText = "Client Type Code 1" Then
                intContactMinimum += 1
            End If
            If objColumn.HeaderText = "Client Type Code 2" Then
                intContactMinimum += 1
            End If
            If objColumn.HeaderText = "Society Membership No" Then
                intContactMinimum += 1
            End If
            If objColumn.HeaderText = "Comment" Then
                intContactMinimum += 1
            End If
            If objColumn.HeaderText = "Accreditation Number" Then
                intContactMinimum += 1
            End If
            If objColumn.HeaderText = "Vendor Tag Number" Then
                intContactMinimum += 1
            End If
            If objColumn.HeaderText = "QA Compliant" Then
                intContactMinimum += 1
            End If
            If objColumn.HeaderText = "QA System" Then
                intContactMinimum += 1
            End If
            If objColumn.HeaderText = "Partner's Name" Then
                intContactMinimum += 1
            End If
            If objColumn.HeaderText = "Email" Then
                intContactMinimum += 1
            End If
            If objColumn.HeaderText = "Contact Type 2" Then
                intContactMinimum += 1
            End If
            If objColumn.HeaderText = "Contact Type 3" Then
                intContactMinimum += 1
            End If
            If objColumn.HeaderText = "Contact Type 4" Then
                intContactMinimum += 1
            End If
            If objColumn.HeaderText = "Contact Type 5" Then
                intContactMinimum += 1
            End If
            If objColumn.HeaderText = "Directions" Then
                intContactMinimum += 1
            End If
            If objColumn.HeaderText = "Property Name" Then
                intContactMinimum += 1
            End If
        Next

        ' Both counters must be positive before ProcTable is touched. A grid with no columns
        ' leaves both at 0, so the function returns 0.
        If intHeadersFound > 0 AndAlso intContactMinimum > 0 Then
            objDV = New DataView(ProcTable)
            ' Only rows whose Client Code is not the empty string are counted. The filter names
            ' the column by its header text, so ProcTable must have a column called Client Code.
            ' If it does not, setting RowFilter throws.
            objDV.RowFilter = "[Client Code] <> ''"
            intRowCount = objDV.Count
            ' The view is needed only for its Count, so it is disposed at once. The filter applied
            ' to the view, not to ProcTable.
            objDV.Dispose()
        End If

        ' A sheet without Client Code and a sheet whose Client Code cells are all empty both give
        ' 0 here.
        CheckForContacts = intRowCount

    End Function

    ''' <summary>
    ''' Counts rows that hold a full contact note, meaning Client Code, Contact Note and Date of
    ''' Note are all non-empty. All three headers must be present. The counter counts matching
    ''' columns, so a repeated header also adds to it.
    ''' </summary>
    Private Function CheckForContactNotes() As Integer

        Dim intHeadersFound As Integer = 0, intRowCount As Integer = 0
        Dim objDV As DataView
        Dim objColumn As DataGridViewColumn

        For Each objColumn In dgvSampleFile.Columns
            If objColumn.HeaderText = "Client Code" Then
                intHeadersFound += 1
            End If
            If objColumn.HeaderText = "Contact Note" Then
                intHeadersFound += 1
            End If
            If objColumn.HeaderText = "Date of Note" Then
                intHeadersFound += 1
            End If
        Next

        ' Example: headers Client Code, Contact Note and Date of Note give 3, and the filter runs.
        ' Without Date of Note the count is 2, and the function returns 0 without reading
        ' ProcTable.
        If intHeadersFound >= 3 Then
            objDV = New DataView(ProcTable)
            ' The conditions are joined with and, so a note missing its date or its client code is
            ' not counted.
            objDV.RowFilter = "[Client Code] <> '' and [Contact Note] <> '' and [Date of Note] <> ''"
            intRowCount = objDV.Count
            objDV.Dispose()
        End If

        CheckForContactNotes = intRowCount

    End Function

    ''' <summary>
    ''' Counts movement rows: an animal identifier plus Movement Date and Moved To Location, all
    ''' non-empty.
    ''' </summary>
    Private Function CheckForMovements() As Integer

        Dim intHeadersFound As Integer = 0, intRowCount As Integer = 0
        ' The flags record which identifier columns exist. They choose the RowFilter below and
        ' keep the identifier's share of intHeadersFound at one even when both Animal Tag and
        ' Elect ID (EID) are present.
        Dim bolTagFound As Boolean = False, bolEIDFound As Boolean = False
        Dim objDV As DataView
        Dim objColumn As DataGridViewColumn

        For Each objColumn In dgvSampleFile.Columns
            ' Whichever identifier header comes first in column order adds one. The second finds
            ' the other flag already set and adds nothing. Example: columns Elect ID (EID), Animal
            ' Tag, Movement Date, Moved To Location give 1 + 0 + 1 + 1 = 3.
            If objColumn.HeaderText = "Animal Tag" Then
                bolTagFound = True
                If bolEIDFound = False Then
                    intHeadersFound += 1
                End If
            End If
            If objColumn.HeaderText = "Elect ID (EID)" Then
                bolEIDFound = True
                If bolTagFound = False Then
                    intHeadersFound += 1
                End If
            End If
            If objColumn.HeaderText = "Movement Date" Then
                intHeadersFound += 1
            End If
            If objColumn.HeaderText = "Moved To Location" Then
                intHeadersFound += 1
            End If
        Next

        ' Three means one identifier and both movement fields are present.
        If intHeadersFound >= 3 Then
            objDV = New DataView(ProcTable)
            ' With both identifiers present, a row qualifies if either one is filled. A row known
            ' only by its EID, or only by its tag, still counts.
            If bolTagFound = True And bolEIDFound = True Then
                objDV.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Movement Date] <> '' and [Moved To Location] <> ''"
            ElseIf bolTagFound = True And bolEIDFound = False Then
                objDV.RowFilter = "[Animal Tag] <> '' and [Movement Date] <> '' and [Moved To Location] <> ''"
            ElseIf bolTagFound = False And bolEIDFound = True Then
                objDV.RowFilter = "[Elect ID (EID)] <> '' and [Movement Date] <> '' and [Moved To Location] <> ''"
            End If
            ' Count gives the number of rows that pass the chosen filter. The view exists only to
            ' produce this number.
            intRowCount = objDV.Count
            objDV.Dispose()
        End If

        CheckForMovements = intRowCount

    End Function

    ''' <summary>
    ''' Counts weighing rows: an identifier plus Weight and Weigh Date, all non-empty. It uses the
    ''' same first-identifier-counts-once rule as CheckForMovements.
    ''' </summary>
    Private Function CheckForWeights() As Integer

        Dim intHeadersFound As Integer = 0, intRowCount As Integer = 0
        Dim bolTagFound As Boolean = False, bolEIDFound As Boolean = False
        Dim objDV As DataView
        Dim objColumn As DataGridViewColumn

        For Each objColumn In dgvSampleFile.Columns
            If objColumn.HeaderText = "Animal Tag" Then
                bolTagFound = True
                If bolEIDFound = False Then
                    intHeadersFound += 1
                End If
            End If
            If objColumn.HeaderText = "Elect ID (EID)" Then
                bolEIDFound = True
                If bolTagFound = False Then
                    intHeadersFound += 1
                End If
            End If
            If objColumn.HeaderText = "Weight" Then
                intHeadersFound += 1
            End If
            If objColumn.HeaderText = "Weigh Date" Then
                intHeadersFound += 1
            End If
        Next

        ' Example: Animal Tag, Weight and Weigh Date give 3. Only bolTagFound is set, so the
        ' tag-only filter is used. Weight and Weigh Date alone give 2, and the result is 0.
        If intHeadersFound >= 3 Then
            objDV = New DataView(ProcTable)
            If bolTagFound = True And bolEIDFound = True Then
                ' Weight is compared with the empty string like the other fields. The filter
                ' checks only that a cell is filled, not that it holds a number or a date.
                objDV.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Weight] <> '' and [Weigh Date] <> ''"
            ElseIf bolTagFound = True And bolEIDFound = False Then
                objDV.RowFilter = "[Animal Tag] <> '' and [Weight] <> '' and [Weigh Date] <> ''"
            ElseIf bolTagFound = False And bolEIDFound = True Then
                objDV.RowFilter = "[Elect ID (EID)] <> '' and [Weight] <> '' and [Weigh Date] <> ''"
            End If
            intRowCount = objDV.Count
            objDV.Dispose()
        End If

        CheckForWeights = intRowCount

    End Function

    ''' <summary>
    ''' Adds the row counts of the five trait sets, so one row that completes sets 1 and 2 adds 2.
    ''' The result counts trait readings, not distinct rows. Example: 10 rows complete for set 1,
    ''' with 4 of them also complete for set 3, give 10 + 0 + 4 + 0 + 0 = 14.
    ''' </summary>
    Private Function CheckForTraits() As Integer

        Dim intBasicTraitFilesFound As Integer = 0

        intBasicTraitFilesFound += CheckForTraits1()
        intBasicTraitFilesFound += CheckForTraits2()
        intBasicTraitFilesFound += CheckForTraits3()
        intBasicTraitFilesFound += CheckForTraits4()
        intBasicTraitFilesFound += CheckForTraits5()

        CheckForTraits = intBasicTraitFilesFound

    End Function

    ''' <summary>
    ''' Counts rows with a complete first trait reading: an identifier, Trait Code 1, Trait Date 1
    ''' and Trait Value 1.
    ''' </summary>
    Private Function CheckForTraits1() As Integer

        Dim intHeadersFound As Integer = 0, intRowCount As Integer = 0
        Dim bolTagFound As Boolean = False, bolEIDFound As Boolean = False
        Dim objDV As DataView
        Dim objColumn As DataGridViewColumn

        For Each objColumn In dgvSampleFile.Columns
            If objColumn.HeaderText = "Animal Tag" Then
                bolTagFound = True
                If bolEIDFound = False Then
                    intHeadersFound += 1
                End If
            End If
            If objColumn.HeaderText = "Elect ID (EID)" Then
                bolEIDFound = True
                If bolTagFound = False Then
                    intHeadersFound += 1
                End If
            End If
            If objColumn.HeaderText = "Trait Code 1" Then
                intHeadersFound += 1
            End If
            If objColumn.HeaderText = "Trait Date 1" Then
                intHeadersFound += 1
            End If
            If objColumn.HeaderText = "Trait Value 1" Then
                intHeadersFound += 1
            End If
        Next

        ' Four means one identifier plus code, date and value. If any of the three trait headers
        ' is absent, the count stays at 3 or below and the result is 0.
        If intHeadersFound >= 4 Then
            objDV = New DataView(ProcTable)
            If bolTagFound = True And bolEIDFound = True Then
                ' Every condition must hold apart from the identifier pair, where either tag or
                ' EID is enough.
                objDV.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Trait Code 1] <> '' and [Trait Date 1] <> '' and [Trait Value 1] <> ''"
            ElseIf bolTagFound = True And bolEIDFound = False Then
                objDV.RowFilter = "[Animal Tag] <> '' and [Trait Code 1] <> '' and [Trait Date 1] <> '' and [Trait Value 1] <> ''"
            ElseIf bolTagFound = False And bolEIDFound = True Then
                objDV.RowFilter = "[Elect ID (EID)] <> '' and [Trait Code 1] <> '' and [Trait Date 1] <> '' and [Trait Value 1] <> ''"
            End If
            intRowCount = objDV.Count
            objDV.Dispose()
        End If

        CheckForTraits1 = intRowCount

    End Function

    ''' <summary>
    ''' Counts rows with a complete second trait reading. When cbUseTrait1Dets is checked, the date
    ''' comes from Trait Date 1 instead of Trait Date 2, so set 2 takes its date from the first
    ''' set's column.
    ''' </summary>
    Private Function CheckForTraits2() As Integer

        Dim intHeadersFound As Integer = 0, intRowCount As Integer = 0
        Dim bolTagFound As Boolean = False, bolEIDFound As Boolean = False
        Dim objDV As DataView
        Dim objColumn As DataGridViewColumn

        For Each objColumn In dgvSampleFile.Columns
            If objColumn.HeaderText = "Animal Tag" Then
                bolTagFound = True
                If bolEIDFound = False Then
                    intHeadersFound += 1
                End If
            End If
            If objColumn.HeaderText = "Elect ID (EID)" Then
                bolEIDFound = True
                If bolTagFound = False Then
                    intHeadersFound += 1
                End If
            End If
            If objColumn.HeaderText = "Trait Code 2" Then
                intHeadersFound += 1
            End If
            ' The header test here and the filter below both depend on cbUseTrait1Dets. They name
            ' the same date column: Trait Date 1 when checked, Trait Date 2 when cleared.
            If cbUseTrait1Dets.Checked = True Then
                If objColumn.HeaderText = "Trait Date 1" Then
                    intHeadersFound += 1
                End If
            Else
                If objColumn.HeaderText = "Trait Date 2" Then
                    intHeadersFound += 1
                End If
            End If
            If objColumn.HeaderText = "Trait Value 2" Then
                intHeadersFound += 1
            End If
        Next

        ' Example with the box checked: Animal Tag, Trait Code 2, Trait Date 1 and Trait Value 2
        ' give 4, and rows are counted even though there is no Trait Date 2 column. With the box
        ' cleared, the same sheet gives 3 and the result is 0.
        If intHeadersFound >= 4 Then
            objDV = New DataView(ProcTable)
            ' Six filters cover the two date choices times the three identifier cases. They differ
            ' only in the identifier clause and the date column.
            If cbUseTrait1Dets.Checked = True Then
                If bolTagFound = True And bolEIDFound = True Then
                    objDV.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Trait Code 2] <> '' and [Trait Date 1] <> '' and [Trait Value 2] <> ''"
                ElseIf bolTagFound = True And bolEIDFound = False Then
                    objDV.RowFilter = "[Animal Tag] <> '' and [Trait Code 2] <> '' and [Trait Date 1] <> '' and [Trait Value 2] <> ''"
                ElseIf bolTagFound = False And bolEIDFound = True Then
                    objDV.RowFilter = "[Elect ID (EID)] <> '' and [Trait Code 2] <> '' and [Trait Date 1] <> '' and [Trait Value 2] <> ''"
                End If
            Else
                If bolTagFound = True And bolEIDFound = True Then
                    objDV.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Trait Code 2] <> '' and [Trait Date 2] <> '' and [Trait Value 2] <> ''"
                ElseIf bolTagFound = True And bolEIDFound = False Then
                    objDV.RowFilter = "[Animal Tag] <> '' and [Trait Code 2] <> '' and [Trait Date 2] <> '' and [Trait Value 2] <> ''"
                ElseIf bolTagFound = False And bolEIDFound = True Then
                    objDV.RowFilter = "[Elect ID (EID)] <> '' and [Trait Code 2] <> '' and [Trait Date 2] <> '' and [Trait Value 2] <> ''"
                End If
            End If
            intRowCount = objDV.Count
            objDV.Dispose()
        End If

        CheckForTraits2 = intRowCount

    End Function

    ''' <summary>
    ''' Counts rows with a complete third trait reading. It follows the rules of CheckForTraits2,
    ''' using Trait Code 3, Trait Value 3, and Trait Date 1 or Trait Date 3 as cbUseTrait1Dets
    ''' selects.
    ''' </summary>
    Private Function CheckForTraits3() As Integer

        Dim intHeadersFound As Integer = 0, intRowCount As Integer = 0
        Dim bolTagFound As Boolean = False, bolEIDFound As Boolean = False
        Dim objDV As DataView
        Dim objColumn As DataGridViewColumn

        For Each objColumn In dgvSampleFile.Columns
            If objColumn.HeaderText = "Animal Tag" Then
                bolTagFound = True
                If bolEIDFound = False Then
                    intHeadersFound += 1
                End If
            End If
            If objColumn.HeaderText = "Elect ID (EID)" Then
                bolEIDFound = True
                If bolTagFound = False Then
                    intHeadersFound += 1
                End If
            End If
            If objColumn.HeaderText = "Trait Code 3" Then
                intHeadersFound += 1
            End If
            ' With the box checked, a Trait Date 3 column is ignored both here and in the filter.
            ' With it cleared, Trait Date 1 does nothing for set 3.
            If cbUseTrait1Dets.Checked = True Then
                If objColumn.HeaderText = "Trait Date 1" Then
                    intHeadersFound += 1
                End If
            Else
                If objColumn.HeaderText = "Trait Date 3" Then
                    intHeadersFound += 1
                End If
            End If
            If objColumn.HeaderText = "Trait Value 3" Then
                intHeadersFound += 1
            End If
        Next

        ' A blank cell in the chosen date column drops the row, even when the other date column
        ' has a value.
        If intHeadersFound >= 4 Then
            objDV = New DataView(ProcTable)
            If cbUseTrait1Dets.Checked = True Then
                If bolTagFound = True And bolEIDFound = True Then
                    objDV.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Trait Code 3] <> '' and [Trait Date 1] <> '' and [Trait Value 3] <> ''"
                ElseIf bolTagFound = True And bolEIDFound = False Then
                    objDV.RowFilter = "[Animal Tag] <> '' and [Trait Code 3] <> '' and [Trait Date 1] <> '' and [Trait Value 3] <> ''"
                ElseIf bolTagFound = False And bolEIDFound = True Then
                    objDV.RowFilter = "[Elect ID (EID)] <> '' and [Trait Code 3] <> '' and [Trait Date 1] <> '' and [Trait Value 3] <> ''"
                End If
            Else
                If bolTagFound = True And bolEIDFound = True Then
                    objDV.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Trait Code 3] <> '' and [Trait Date 3] <> '' and [Trait Value 3] <> ''"
                ElseIf bolTagFound = True And bolEIDFound = False Then
                    objDV.RowFilter = "[Animal Tag] <> '' and [Trait Code 3] <> '' and [Trait Date 3] <> '' and [Trait Value 3] <> ''"
                ElseIf bolTagFound = False And bolEIDFound = True Then
                    objDV.RowFilter = "[Elect ID (EID)] <> '' and [Trait Code 3] <> '' and [Trait Date 3] <> '' and [Trait Value 3] <> ''"
                End If
            End If
            intRowCount = objDV.Count
            objDV.Dispose()
        End If

        CheckForTraits3 = intRowCount

    End Function

    ''' <summary>
    ''' Counts rows with a complete fourth trait reading: an identifier, Trait Code 4, Trait Value
    ''' 4, and the date column chosen by cbUseTrait1Dets.
    ''' </summary>
    Private Function CheckForTraits4() As Integer

        Dim intHeadersFound As Integer = 0, intRowCount As Integer = 0
        Dim bolTagFound As Boolean = False, bolEIDFound As Boolean = False
        Dim objDV As DataView
        Dim objColumn As DataGridViewColumn

        For Each objColumn In dgvSampleFile.Columns
            If objColumn.HeaderText = "Animal Tag" Then
                bolTagFound = True
                If bolEIDFound = False Then
                    intHeadersFound += 1
                End If
            End If
            If objColumn.HeaderText = "Elect ID (EID)" Then
                bolEIDFound = True
                If bolTagFound = False Then
                    intHeadersFound += 1
                End If
            End If
            If objColumn.HeaderText = "Trait Code 4" Then
                intHeadersFound += 1
            End If
            If cbUseTrait1Dets.Checked = True Then
                If objColumn.HeaderText = "Trait Date 1" Then
                    intHeadersFound += 1
                End If
            Else
                If objColumn.HeaderText = "Trait Date 4" Then
                    intHeadersFound += 1
                End If
            End If
            If objColumn.HeaderText = "Trait Value 4" Then
                intHeadersFound += 1
            End If
        Next

        ' Rows already counted for other trait sets are counted again here when set 4 is also
        ' complete. CheckForTraits adds these counts together.
        If intHeadersFound >= 4 Then
            objDV = New DataView(ProcTable)
            If cbUseTrait1Dets.Checked = True Then
                If bolTagFound = True And bolEIDFound = True Then
                    objDV.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Trait Code 4] <> '' and [Trait Date 1] <> '' and [Trait Value 4] <> ''"
                ElseIf bolTagFound = True And bolEIDFound = False Then
                    objDV.RowFilter = "[Animal Tag] <> '' and [Trait Code 4] <> '' and [Trait Date 1] <> '' and [Trait Value 4] <> ''"
                ElseIf bolTagFound = False And bolEIDFound = True Then
                    objDV.RowFilter = "[Elect ID (EID)] <> '' and [Trait Code 4] <> '' and [Trait Date 1] <> '' and [Trait Value 4] <> ''"
                End If
            Else
                If bolTagFound = True And bolEIDFound = True Then
                    objDV.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Trait Code 4] <> '' and [Trait Date 4] <> '' and [Trait Value 4] <> ''"
                ElseIf bolTagFound = True And bolEIDFound = False Then
                    objDV.RowFilter = "[Animal Tag] <> '' and [Trait Code 4] <> '' and [Trait Date 4] <> '' and [Trait Value 4] <> ''"
                ElseIf bolTagFound = False And bolEIDFound = True Then
                    objDV.RowFilter = "[Elect ID (EID)] <> '' and [Trait Code 4] <> '' and [Trait Date 4] <> '' and [Trait Value 4] <> ''"
                End If
            End If
            intRowCount = objDV.Count
            objDV.Dispose()
        End If

        CheckForTraits4 = intRowCount

    End Function

    ''' <summary>
    ''' Counts rows with a complete fifth trait reading: an identifier, Trait Code 5, Trait Value 5,
    ''' and Trait Date 1 or Trait Date 5 depending on cbUseTrait1Dets.
    ''' </summary>
    Private Function CheckForTraits5() As Integer

        Dim intHeadersFound As Integer = 0, intRowCount As Integer = 0
        Dim bolTagFound As Boolean = False, bolEIDFound As Boolean = False
        Dim objDV As DataView
        Dim objColumn As DataGridViewColumn

        For Each objColumn In dgvSampleFile.Columns
            If objColumn.HeaderText = "Animal Tag" Then
                bolTagFound = True
                If bolEIDFound = False Then
                    intHeadersFound += 1
                End If
            End If
            If objColumn.HeaderText = "Elect ID (EID)" Then
                bolEIDFound = True
                If bolTagFound = False Then
                    intHeadersFound += 1
                End If
            End If
            If objColumn.HeaderText = "Trait Code 5" Then
                intHeadersFound += 1
            End If
            If cbUseTrait1Dets.Checked = True Then
                If objColumn.HeaderText = "Trait Date 1" Then
                    intHeadersFound += 1
                End If
            Else
                If objColumn.HeaderText = "Trait Date 5" Then
                    intHeadersFound += 1
                End If
            End If
            If objColumn.HeaderText = "Trait Value 5" Then
                intHeadersFound += 1
            End If
        Next

        ' The same sheet can give different results for sets 2 to 5 depending on the check box.
        ' Only set 1 always uses its own date column.
        If intHeadersFound >= 4 Then
            objDV = New DataView(ProcTable)
            If cbUseTrait1Dets.Checked = True Then
                If bolTagFound = True And bolEIDFound = True Then
                    objDV.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Trait Code 5] <> '' and [Trait Date 1] <> '' and [Trait Value 5] <> ''"
                ElseIf bolTagFound = True And bolEIDFound = False Then
                    objDV.RowFilter = "[Animal Tag] <> '' and [Trait Code 5] <> '' and [Trait Date 1] <> '' and [Trait Value 5] <> ''"
                ElseIf bolTagFound = False And bolEIDFound = True Then
                    objDV.RowFilter = "[Elect ID (EID)] <> '' and [Trait Code 5] <> '' and [Trait Date 1] <> '' and [Trait Value 5] <> ''"
                End If
            Else
                If bolTagFound = True And bolEIDFound = True Then
                    objDV.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Trait Code 5] <> '' and [Trait Date 5] <> '' and [Trait Value 5] <> ''"
                ElseIf bolTagFound = True And bolEIDFound = False Then
                    objDV.RowFilter = "[Animal Tag] <> '' and [Trait Code 5] <> '' and [Trait Date 5] <> '' and [Trait Value 5] <> ''"
                ElseIf bolTagFound = False And bolEIDFound = True Then
                    objDV.RowFilter = "[Elect ID (EID)] <> '' and [Trait Code 5] <> '' and [Trait Date 5] <> '' and [Trait Value 5] <> ''"
                End If
            End If
            intRowCount = objDV.Count
            objDV.Dispose()
        End If

        CheckForTraits5 = intRowCount

    End Function

    ''' <summary>
    ''' Adds the row counts of the five treatment sets. As in CheckForTraits, one row can add to
    ''' several sets, so the total counts treatments rather than rows.
    ''' </summary>
    Private Function CheckForProcedures() As Integer

        Dim intProceduresFilesFound As Integer = 0

        intProceduresFilesFound += CheckForProcedures1()
        intProceduresFilesFound += CheckForProcedures2()
        intProceduresFilesFound += CheckForProcedures3()
        intProceduresFilesFound += CheckForProcedures4()
        intProceduresFilesFound += CheckForProcedures5()

        CheckForProcedures = intProceduresFilesFound

    End Function

    ''' <summary>
    ''' Counts rows with a complete first treatment: an identifier, Treatment 1 and Treatment Date
    ''' 1, all non-empty. There is no value field, so three headers are enough.
    ''' </summary>
    Private Function CheckForProcedures1() As Integer

        Dim intHeadersFound As Integer = 0, intRowCount As Integer = 0
        Dim bolTagFound As Boolean = False, bolEIDFound As Boolean = False
        Dim objDV As DataView
        Dim objColumn As DataGridViewColumn

        For Each objColumn In dgvSampleFile.Columns
            If objColumn.HeaderText = "Animal Tag" Then
                bolTagFound = True
                If bolEIDFound = False Then
                    intHeadersFound += 1
                End If
            End If
            If objColumn.HeaderText = "Elect ID (EID)" Then
                bolEIDFound = True
                If bolTagFound = False Then
                    intHeadersFound += 1
                End If
            End If
            If objColumn.HeaderText = "Treatment 1" Then
                intHeadersFound += 1
            End If
            If objColumn.HeaderText = "Treatment Date 1" Then
                intHeadersFound += 1
            End If
        Next

        ' Example: Elect ID (EID), Treatment 1 and Treatment Date 1 give 3. Only bolEIDFound is
        ' set, so the EID-only filter is used.
        If intHeadersFound >= 3 Then
            objDV = New DataView(ProcTable)
            If bolTagFound = True And bolEIDFound = True Then
                objDV.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Treatment 1] <> '' and [Treatment Date 1] <> ''"
            ElseIf bolTagFound = True And bolEIDFound = False Then
                objDV.RowFilter = "[Animal Tag] <> '' and [Treatment 1] <> '' and [Treatment Date 1] <> ''"
            ElseIf bolTagFound = False And bolEIDFound = True Then
                objDV.RowFilter = "[Elect ID (EID)] <> '' and [Treatment 1] <> '' and [Treatment Date 1] <> ''"
            End If
            ' The count reflects the filter as just set. The view is then disposed because nothing
            ' else holds it.
            intRowCount = objDV.Count
            objDV.Dispose()
        End If

        ' A missing required header and a sheet with the headers but no complete rows both return
        ' 0. Callers cannot tell the two cases apart from the result.
        CheckForProcedures1 = intRowCount

    End Function

End Class
