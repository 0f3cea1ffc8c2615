' These functions turn the filtered rows of the shared ProcTable into import lines and append each
' line, with a newline, to the shared TextToFile string, in the order the functions are called.
' Each one builds a DataView RowFilter, which may depend on which identifier columns dgvSampleFile
' shows. It then hands each passing row to a populate method, which fills an import object whose
' ReturnSBImportLine gives the text. Progress goes through UpdateProgress: (0, total) before the
' rows, (i, -1) for each row counting from 1, and (0, 0) after the rows. A row that throws is
' counted as failed and skipped, while other errors show a MsgBox. The trait functions return an
' Integer pair {converted, failed}, and the others return a summary sentence.
Option Explicit On
Imports System.Data.OleDb
Imports SB_Crypt
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop.Excel
Partial Public Class frmImportWizard
    Inherits System.Windows.Forms.Form


#Region "Convert Functions"

    ''' <summary>
    ''' Converts trait slot 2. When cbUseTrait1Dets is checked, the row must have Trait Date 1
    ''' instead of Trait Date 2, and the same flag goes to populateAnimalTraits2Class. For example,
    ''' a row with Trait Code 2 and Trait Value 2 filled, Trait Date 2 empty and Trait Date 1 filled
    ''' passes only while the box is checked.
    ''' </summary>
    Private Function ConvertAnimalTraits2() As Integer()
        ' Two slots: index 0 holds the converted count and index 1 the failed count. Both stay 0
        ' if the filter cannot be set.
        Dim Results(1) As Integer
        Results(0) = 0
        Results(1) = 0

        Dim NoOfRecsConverted As Integer = 0
        Dim NoOfRecsFailed As Integer = 0
        Dim TagChk As Boolean = False
        Dim EIDChk As Boolean = False
        Dim dColumn As DataGridViewColumn
        ' Which identifier headers the sample grid shows decides the filter below, so the filter
        ' names only identifier columns the grid has.
        For Each dColumn In dgvSampleFile.Columns
            If dColumn.HeaderText = "Animal Tag" Then
                TagChk = True
            End If
            If dColumn.HeaderText = "Elect ID (EID)" Then
                EIDChk = True
            End If
        Next

        Try
            Dim tmpDV As New DataView(ProcTable)

            Try
                If cbUseTrait1Dets.Checked = True Then
                    ' With both identifier columns, either a tag or an EID is enough. With one
                    ' column, that one must be filled.
                    If TagChk = True And EIDChk = True Then
                        tmpDV.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Trait Code 2] <> '' and [Trait Date 1] <> '' and [Trait Value 2] <> ''"
                    ElseIf TagChk = True And EIDChk = False Then
                        tmpDV.RowFilter = "[Animal Tag] <> '' and [Trait Code 2] <> '' and [Trait Date 1] <> '' and [Trait Value 2] <> ''"
                    ElseIf TagChk = False And EIDChk = True Then
                        tmpDV.RowFilter = "[Elect ID (EID)] <> '' and [Trait Code 2] <> '' and [Trait Date 1] <> '' and [Trait Value 2] <> ''"
                    Else
                        Exit Try
                    End If
                Else
                    If TagChk = True And EIDChk = True Then
                        tmpDV.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Trait Code 2] <> '' and [Trait Date 2] <> '' and [Trait Value 2] <> ''"
                    ElseIf TagChk = True And EIDChk = False Then
                        tmpDV.RowFilter = "[Animal Tag] <> '' and [Trait Code 2] <> '' and [Trait Date 2] <> '' and [Trait Value 2] <> ''"
                    ElseIf TagChk = False And EIDChk = True Then
                        tmpDV.RowFilter = "[Elect ID (EID)] <> '' and [Trait Code 2] <> '' and [Trait Date 2] <> '' and [Trait Value 2] <> ''"
                    End If
                End If
            Catch ex As Exception
                Return Results
            End Try


            ' The progress range is set up only when at least one row passed the filter, but the
            ' reset after the loop runs either way.
            If tmpDV.Count > 0 Then
                Dim iCntr As Integer = 1
                UpdateProgress(0, tmpDV.Count)

                For Each tmpDR As DataRowView In tmpDV
                    UpdateProgress(iCntr, -1)

                    ' The row's line is built before TextToFile is assigned. If populating or
                    ' ReturnSBImportLine throws, nothing is appended and only the failed count
                    ' grows.
                    Try
                        Dim ImptTrait As New clImportTraits
                        populateAnimalTraits2Class(ImptTrait, tmpDR, cbUseTrait1Dets.Checked)
                        ' TextToFile accumulates across every convert function, so the lines of
                        ' this slot follow whatever earlier calls already wrote.
                        TextToFile = TextToFile & ImptTrait.ReturnSBImportLine & ControlChars.NewLine
                        NoOfRecsConverted = NoOfRecsConverted + 1
                    Catch ex As Exception
                        NoOfRecsFailed = NoOfRecsFailed + 1
                    End Try

                    iCntr = iCntr + 1
                Next
            End If


            UpdateProgress(0, 0)
            tmpDV.Dispose()
        Catch ex As Exception
            MsgBox("Errors Occured while Processing Animal Traits: " & ex.Message)
        End Try

        ' For example, 10 filtered rows of which 2 throw give {8, 2}.
        Results(0) = NoOfRecsConverted
        Results(1) = NoOfRecsFailed

        Return Results
    End Function

    ''' <summary>
    ''' Same steps as ConvertAnimalTraits2 for slot 3: Trait Code 3 and Trait Value 3 are required,
    ''' and the date comes from Trait Date 1 when cbUseTrait1Dets is checked, else from Trait Date
    ''' 3.
    ''' </summary>
    Private Function ConvertAnimalTraits3() As Integer()
        Dim Results(1) As Integer
        Results(0) = 0
        Results(1) = 0

        Dim NoOfRecsConverted As Integer = 0
        Dim NoOfRecsFailed As Integer = 0
        Dim TagChk As Boolean = False
        Dim EIDChk As Boolean = False
        Dim dColumn As DataGridViewColumn
        For Each dColumn In dgvSampleFile.Columns
            If dColumn.HeaderText = "Animal Tag" Then
                TagChk = True
            End If
            If dColumn.HeaderText = "Elect ID (EID)" Then
                EIDChk = True
            End If
        Next
        Try
            Dim tmpDV As New DataView(ProcTable)


            ' The inner Try isolates filter errors so that they return zero counts rather than
            ' reaching the MsgBox below.
            Try
                If cbUseTrait1Dets.Checked = True Then
                    If TagChk = True And EIDChk = True Then
                        tmpDV.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Trait Code 3] <> '' and [Trait Date 1] <> '' and [Trait Value 3] <> ''"
                    ElseIf TagChk = True And EIDChk = False Then
                        tmpDV.RowFilter = "[Animal Tag] <> '' and [Trait Code 3] <> '' and [Trait Date 1] <> '' and [Trait Value 3] <> ''"
                    ElseIf TagChk = False And EIDChk = True Then
                        tmpDV.RowFilter = "[Elect ID (EID)] <> '' and [Trait Code 3] <> '' and [Trait Date 1] <> '' and [Trait Value 3] <> ''"
                    Else
                        Exit Try
                    End If
                Else
                    If TagChk = True And EIDChk = True Then
                        tmpDV.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Trait Code 3] <> '' and [Trait Date 3] <> '' and [Trait Value 3] <> ''"
                    ElseIf TagChk = True And EIDChk = False Then
                        tmpDV.RowFilter = "[Animal Tag] <> '' and [Trait Code 3] <> '' and [Trait Date 3] <> '' and [Trait Value 3] <> ''"
                    ElseIf TagChk = False And EIDChk = True Then
                        tmpDV.RowFilter = "[Elect ID (EID)] <> '' and [Trait Code 3] <> '' and [Trait Date 3] <> '' and [Trait Value 3] <> ''"
                    End If
                End If
            Catch ex As Exception
                Return Results
            End Try

            If tmpDV.Count > 0 Then
                Dim iCntr As Integer = 1
                UpdateProgress(0, tmpDV.Count)

                For Each tmpDR As DataRowView In tmpDV
                    UpdateProgress(iCntr, -1)

                    Try
                        Dim ImptTrait As New clImportTraits
                        ' The checkbox state is passed on so populateAnimalTraits3Class reads the
                        ' same date column the filter required.
                        populateAnimalTraits3Class(ImptTrait, tmpDR, cbUseTrait1Dets.Checked)
                        TextToFile = TextToFile & ImptTrait.ReturnSBImportLine & ControlChars.NewLine
                        NoOfRecsConverted = NoOfRecsConverted + 1
                    Catch ex As Exception
                        NoOfRecsFailed = NoOfRecsFailed + 1
                    End Try

                    iCntr = iCntr + 1
                Next
            End If


            UpdateProgress(0, 0)
            tmpDV.Dispose()
        Catch ex As Exception
            MsgBox("Errors Occured while Processing Animal Traits: " & ex.Message)
        End Try

        Results(0) = NoOfRecsConverted
        Results(1) = NoOfRecsFailed

        Return Results
    End Function

    ''' <summary>
    ''' Slot 4 version of the same steps: Trait Code 4 and Trait Value 4 are required, with Trait
    ''' Date 1 or Trait Date 4 chosen by cbUseTrait1Dets.
    ''' </summary>
    Private Function ConvertAnimalTraits4() As Integer()
        Dim Results(1) As Integer
        Results(0) = 0
        Results(1) = 0

        Dim NoOfRecsConverted As Integer = 0
        Dim NoOfRecsFailed As Integer = 0
        Dim TagChk As Boolean = False
        Dim EIDChk As Boolean = False
        Dim dColumn As DataGridViewColumn
        For Each dColumn In dgvSampleFile.Columns
            If dColumn.HeaderText = "Animal Tag" Then
                TagChk = True
            End If
            If dColumn.HeaderText = "Elect ID (EID)" Then
                EIDChk = True
            End If
        Next
        Try
            Dim tmpDV As New DataView(ProcTable)

            Try
                If cbUseTrait1Dets.Checked = True Then
                    If TagChk = True And EIDChk = True Then
                        tmpDV.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Trait Code 4] <> '' and [Trait Date 1] <> '' and [Trait Value 4] <> ''"
                    ElseIf TagChk = True And EIDChk = False Then
                        tmpDV.RowFilter = "[Animal Tag] <> '' and [Trait Code 4] <> '' and [Trait Date 1] <> '' and [Trait Value 4] <> ''"
                    ElseIf TagChk = False And EIDChk = True Then
                        tmpDV.RowFilter = "[Elect ID (EID)] <> '' and [Trait Code 4] <> '' and [Trait Date 1] <> '' and [Trait Value 4] <> ''"
                    Else
                        Exit Try
                    End If
                Else
                    If TagChk = True And EIDChk = True Then
                        tmpDV.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Trait Code 4] <> '' and [Trait Date 4] <> '' and [Trait Value 4] <> ''"
                    ElseIf TagChk = True And EIDChk = False Then
                        tmpDV.RowFilter = "[Animal Tag] <> '' and [Trait Code 4] <> '' and [Trait Date 4] <> '' and [Trait Value 4] <> ''"
                    ElseIf TagChk = False And EIDChk = True Then
                        tmpDV.RowFilter = "[Elect ID (EID)] <> '' and [Trait Code 4] <> '' and [Trait Date 4] <> '' and [Trait Value 4] <> ''"
                    End If
                End If
            Catch ex As Exception
                Return Results
            End Try

            If tmpDV.Count > 0 Then
                Dim iCntr As Integer = 1
                UpdateProgress(0, tmpDV.Count)

                For Each tmpDR As DataRowView In tmpDV
                    UpdateProgress(iCntr, -1)

                    Try
                        Dim ImptTrait As New clImportTraits
                        ' The flag passed here must match the date column chosen in the filter
                        ' above, or rows could pass the filter without the date the populate step
                        ' reads.
                        populateAnimalTraits4Class(ImptTrait, tmpDR, cbUseTrait1Dets.Checked)
                        TextToFile = TextToFile & ImptTrait.ReturnSBImportLine & ControlChars.NewLine
                        NoOfRecsConverted = NoOfRecsConverted + 1
                    Catch ex As Exception
                        NoOfRecsFailed = NoOfRecsFailed + 1
                    End Try

                    iCntr = iCntr + 1
                Next
            End If

            UpdateProgress(0, 0)
            tmpDV.Dispose()
        Catch ex As Exception
            MsgBox("Errors Occured while Processing Animal Traits: " & ex.Message)
        End Try

        Results(0) = NoOfRecsConverted
        Results(1) = NoOfRecsFailed

        Return Results
    End Function

    ''' <summary>
    ''' Slot 5 version: Trait Code 5 and Trait Value 5 are required, with Trait Date 1 or Trait Date
    ''' 5 chosen by cbUseTrait1Dets.
    ''' </summary>
    Private Function ConvertAnimalTraits5() As Integer()
        Dim Results(1) As Integer
        Results(0) = 0
        Results(1) = 0

        Dim NoOfRecsConverted As Integer = 0
        Dim NoOfRecsFailed As Integer = 0
        Dim TagChk As Boolean = False
        Dim EIDChk As Boolean = False
        Dim dColumn As DataGridViewColumn
        For Each dColumn In dgvSampleFile.Columns
            If dColumn.HeaderText = "Animal Tag" Then
                TagChk = True
            End If
            If dColumn.HeaderText = "Elect ID (EID)" Then
                EIDChk = True
            End If
        Next
        Try
            Dim tmpDV As New DataView(ProcTable)

            Try
                If cbUseTrait1Dets.Checked = True Then
                    If TagChk = True And EIDChk = True Then
                        tmpDV.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Trait Code 5] <> '' and [Trait Date 1] <> '' and [Trait Value 5] <> ''"
                    ElseIf TagChk = True And EIDChk = False Then
                        tmpDV.RowFilter = "[Animal Tag] <> '' and [Trait Code 5] <> '' and [Trait Date 1] <> '' and [Trait Value 5] <> ''"
                    ElseIf TagChk = False And EIDChk = True Then
                        tmpDV.RowFilter = "[Elect ID (EID)] <> '' and [Trait Code 5] <> '' and [Trait Date 1] <> '' and [Trait Value 5] <> ''"
                    Else
                        Exit Try
                    End If
                Else
                    If TagChk = True And EIDChk = True Then
                        tmpDV.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Trait Code 5] <> '' and [Trait Date 5] <> '' and [Trait Value 5] <> ''"
                    ElseIf TagChk = True And EIDChk = False Then
                        tmpDV.RowFilter = "[Animal Tag] <> '' and [Trait Code 5] <> '' and [Trait Date 5] <> '' and [Trait Value 5] <> ''"
                    ElseIf TagChk = False And EIDChk = True Then
                        tmpDV.RowFilter = "[Elect ID (EID)] <> '' and [Trait Code 5] <> '' and [Trait Date 5] <> '' and [Trait Value 5] <> ''"
                    End If
                End If
            Catch ex As Exception
                Return Results
            End Try

            If tmpDV.Count > 0 Then
                Dim iCntr As Integer = 1
                UpdateProgress(0, tmpDV.Count)

                For Each tmpDR As DataRowView In tmpDV
                    UpdateProgress(iCntr, -1)

                    Try
                        Dim ImptTrait As New clImportTraits
                        ' A failure here affects only this row. The loop goes on with the next
                        ' row.
                        populateAnimalTraits5Class(ImptTrait, tmpDR, cbUseTrait1Dets.Checked)
                        TextToFile = TextToFile & ImptTrait.ReturnSBImportLine & ControlChars.NewLine
                        NoOfRecsConverted = NoOfRecsConverted + 1
                    Catch ex As Exception
                        NoOfRecsFailed = NoOfRecsFailed + 1
                    End Try

                    iCntr = iCntr + 1
                Next
            End If


            UpdateProgress(0, 0)
            tmpDV.Dispose()
        Catch ex As Exception
            MsgBox("Errors Occured while Processing Animal Traits: " & ex.Message)
        End Try

        Results(0) = NoOfRecsConverted
        Results(1) = NoOfRecsFailed

        Return Results
    End Function

    ''' <summary>
    ''' Converts worksheet assignments. A row needs a Worksheet Name plus an identifier, and the
    ''' result is a summary sentence rather than the count pair.
    ''' </summary>
    Private Function ConvertAnimalWorksheets() As String
        Dim ReturnStr As Object = ""
        Dim NoOfRecsConverted As Integer = 0
        Dim NoOfRecsFailed As Integer = 0
        Dim TagChk As Boolean = False
        Dim EIDChk As Boolean = False
        Try
            Dim x As Integer = 0
            Dim dColumn As DataGridViewColumn
            For Each dColumn In dgvSampleFile.Columns
                If dColumn.HeaderText = "Animal Tag" Then
                    TagChk = True
                End If
                If dColumn.HeaderText = "Elect ID (EID)" Then
                    EIDChk = True
                End If
            Next

            Dim tmpDV As New DataView(ProcTable)
            ' Here the Else covers both cases "both identifier columns" and "neither column", and
            ' both use the either-one filter.
            If TagChk = True And EIDChk = False Then
                tmpDV.RowFilter = "[Animal Tag] <> '' and [Worksheet Name] <> ''"
            ElseIf TagChk = False And EIDChk = True Then
                tmpDV.RowFilter = "[Elect ID (EID)] <> '' and [Worksheet Name] <> ''"
            Else
                tmpDV.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Worksheet Name] <> ''"
            End If
            ReturnStr = tmpDV.Count
            If tmpDV.Count > 0 Then
                x = 1
                UpdateProgress(0, tmpDV.Count)

                ' x counts rows from 1 for the per-row progress call.
                For Each tmpDR As DataRowView In tmpDV
                    UpdateProgress(x, -1)

                    Try
                        Dim ImptAniWS As New clImportAnimalWorksheet
                        populateAnimalWorksheetsClass(ImptAniWS, tmpDR)

                        TextToFile = TextToFile & ImptAniWS.ReturnSBImportLine & ControlChars.NewLine
                        NoOfRecsConverted = NoOfRecsConverted + 1

                    Catch ex As Exception
                        NoOfRecsFailed = NoOfRecsFailed + 1
                    End Try

                    x = x + 1
                Next
            End If


            UpdateProgress(0, 0)
            tmpDV.Dispose()
        Catch ex As Exception
            MsgBox("Errors Occured while Processing Animal Worksheet: " & ex.Message)
        End Try

        ' The sentence is built even after an error was shown. For example, 8 good rows and 2
        ' failed rows give "Processed 8 Animal Worksheet; 2 failed".
        ReturnStr = "Processed " & NoOfRecsConverted.ToString & " Animal Worksheet; " & NoOfRecsFailed.ToString & " failed"
        Return ReturnStr
    End Function

    ''' <summary>
    ''' Converts matings only when the grid has all four mating columns. Each row must have the dam
    ''' tag, sire tag, mating type and mating date filled.
    ''' </summary>
    Private Function ConvertAnimalMatings() As String
        Dim ReturnStr As Object = ""
        Dim NoOfRecsConverted As Integer = 0
        Dim NoOfRecsFailed As Integer = 0
        Try

            Dim RecsFltrd As Integer = 0
            Dim dColumn As DataGridViewColumn
            ' Each matching header adds one, and the conversion runs only when the total is
            ' exactly 4.
            For Each dColumn In dgvSampleFile.Columns
                If dColumn.HeaderText = "Mating Date" Then RecsFltrd = RecsFltrd + 1
                If dColumn.HeaderText = "Mated Sire Tag" Then RecsFltrd = RecsFltrd + 1
                If dColumn.HeaderText = "Mated Dam Tag" Then RecsFltrd = RecsFltrd + 1
                If dColumn.HeaderText = "Mating Type" Then RecsFltrd = RecsFltrd + 1
            Next
            ' With fewer columns, no progress calls are made and the result reads "Processed 0
            ' Animal Matings; 0 failed".
            If RecsFltrd = 4 Then
                Dim tmpDV As New DataView(ProcTable)
                tmpDV.RowFilter = "([Mated Dam Tag] <> '' and [Mated Sire Tag] <> '' and [Mating Type] <> '' and [Mating Date] <> '')"
                If tmpDV.Count > 0 Then
                    ' RecsFltrd is reused from here as the 1-based progress counter, since the
                    ' header count is no longer needed.
                    RecsFltrd = 1
                    UpdateProgress(0, tmpDV.Count)

                    For Each tmpDR As DataRowView In tmpDV
                        UpdateProgress(RecsFltrd, -1)

                        Try
                            Dim ImptMat As New clImportMatings
                            populateMatingsClass(ImptMat, tmpDR)

                            TextToFile = TextToFile & ImptMat.ReturnSBImportLine & ControlChars.NewLine
                            NoOfRecsConverted = NoOfRecsConverted + 1

                        Catch ex As Exception
                            NoOfRecsFailed = NoOfRecsFailed + 1
                        End Try

                        RecsFltrd = RecsFltrd + 1
                    Next
                End If

                UpdateProgress(0, 0)
                tmpDV.Dispose()
            End If
        Catch ex As Exception
            MsgBox("Errors Occured while Processing Animal Matings: " & ex.Message)
        End Try

        ReturnStr = "Processed " & NoOfRecsConverted.ToString & " Animal Matings; " & NoOfRecsFailed.ToString & " failed"
        Return ReturnStr
    End Function

    ''' <summary>
    ''' Converts pregnancy tests with a fixed filter. Animal Tag is required, with no EID
    ''' alternative, along with PregTest Date and Result.
    ''' </summary>
    Private Function ConvertAnimalPregTests() As String
        Dim ReturnStr As Object = ""
        Dim NoOfRecsConverted As Integer = 0
        Dim NoOfRecsFailed As Integer = 0
        Try
            Dim x As Integer = 0
            Dim tmpDV As New DataView(ProcTable)
            ' An error in this filter, such as a missing column, goes to the outer Catch, so the
            ' result reports 0 processed.
            tmpDV.RowFilter = "([Animal Tag] <> '' and [PregTest Date] <> '' and [Result] <> '')"
            If tmpDV.Count > 0 Then
                x = 1
                UpdateProgress(0, tmpDV.Count)

                For Each tmpDR As DataRowView In tmpDV
                    UpdateProgress(x, -1)

                    Try
                        Dim ImptPreg As New clImportPregTests
                        populatePregTestClass(ImptPreg, tmpDR)

                        TextToFile = TextToFile & ImptPreg.ReturnSBImportLine & ControlChars.NewLine
                        NoOfRecsConverted = NoOfRecsConverted + 1

                    Catch ex As Exception
                        NoOfRecsFailed = NoOfRecsFailed + 1
                    End Try

                    x = x + 1
                Next
            End If


            UpdateProgress(0, 0)
            tmpDV.Dispose()
        Catch ex As Exception
            MsgBox("Errors Occured while Processing Animal Preg Tests: " & ex.Message)
        End Try

        ReturnStr = "Processed " & NoOfRecsConverted.ToString & " Animal Preg Tests; " & NoOfRecsFailed.ToString & " failed"
        Return ReturnStr
    End Function

    ''' <summary>
    ''' Only Animal Tag is required here, so rows identified only by EID are not converted. The
    ''' populate call returns the filled object whose line is taken.
    ''' </summary>
    Private Function ConvertAnimals() As String
        Return ConvertRecords("Animals", "[Animal Tag] <> ''", Function(r) populateAnimalsClass(New clImportAnimal, r).ReturnSBImportLine)
    End Function

    ''' <summary>
    ''' IdentifierFilter prefixes the identifier rule, so a note row needs a tag or EID as the
    ''' grid's columns allow, plus the note text and its date.
    ''' </summary>
    Private Function ConvertAnimalNotes() As String
        Return ConvertRecords("Animal Notes", IdentifierFilter("[Animal Note] <> '' and [Date of Note] <> ''"), Function(r) populateAnimalNotesClass(New clImportAnimalDiary, r).ReturnSBImportLine)
    End Function

    ''' <summary>
    ''' A sale row needs an identifier and a Sale Date.
    ''' </summary>
    Private Function ConvertAnimalSales() As String
        Return ConvertRecords("Animal Sales", IdentifierFilter("[Sale Date] <> ''"), Function(r) populateAnimalSalesClass(New clImportAnimalSales, r).ReturnSBImportLine)
    End Function

    ''' <summary>
    ''' A purchase row needs an identifier and a Purchase Date.
    ''' </summary>
    Private Function ConvertAnimalPurchases() As String
        Return ConvertRecords("Animal Purchases", IdentifierFilter("[Purchase Date] <> ''"), Function(r) populateAnimalPurchaseClass(New clImportAnimalPurchases, r).ReturnSBImportLine)
    End Function

    ''' <summary>
    ''' Contacts are keyed by Client Code alone, with no animal identifier.
    ''' </summary>
    Private Function ConvertContacts() As String
        Return ConvertRecords("Contacts", "[Client Code] <> ''", Function(r) populateContactsClass(New clImportContact, r).ReturnSBImportLine)
    End Function

    ''' <summary>
    ''' A contact note needs the client code, the note text and its date.
    ''' </summary>
    Private Function ConvertContactNotes() As String
        Return ConvertRecords("Contact Notes", "[Client Code] <> '' and [Contact Note] <> '' and [Date of Note] <> ''", Function(r) populateContactNotesClass(New clImportContactDiary, r).ReturnSBImportLine)
    End Function

    ''' <summary>
    ''' A movement row needs an identifier, a Movement Date and a Moved To Location.
    ''' </summary>
    Private Function ConvertAnimalMovements() As String
        Return ConvertRecords("Animal Movements", IdentifierFilter("[Movement Date] <> '' and [Moved To Location] <> ''"), Function(r) populateAnimalMovementsClass(New clImportMovements, r).ReturnSBImportLine)
    End Function

    ''' <summary>
    ''' Puts the animal identifier rule of the CheckFor functions in front of the other rules: with
    ''' both Animal Tag and EID columns either one is enough, else the one present must be filled.
    ''' </summary>
    Private Function IdentifierFilter(ByVal OtherRules As String) As String
        ' Example: with only an Animal Tag column, "[Sale Date] <> ''" becomes "[Animal Tag] <> ''
        ' and [Sale Date] <> ''".
        Dim TagChk As Boolean = False
        Dim EIDChk As Boolean = False
        For Each dColumn As DataGridViewColumn In dgvSampleFile.Columns
            If dColumn.HeaderText = "Animal Tag" Then TagChk = True
            If dColumn.HeaderText = "Elect ID (EID)" Then EIDChk = True
        Next
        ' When both columns or neither column are present, the code falls through to the
        ' either-one form.
        If TagChk = True And EIDChk = False Then
            Return "[Animal Tag] <> '' and " & OtherRules
        ElseIf TagChk = False And EIDChk = True Then
            Return "[Elect ID (EID)] <> '' and " & OtherRules
        End If
        ' OtherRules is appended without parentheses. In a DataView expression "and" binds tighter
        ' than "or", so a caller's rules that contain a top-level "or" must be wrapped in
        ' parentheses. All callers shown use only "and".
        Return "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and " & OtherRules
    End Function

    ''' <summary>
    ''' Converts each ProcTable row that RowFilter lets through into one line of TextToFile, the
    ''' way ConvertAnimalWeights does, and returns the summary sentence.
    ''' </summary>
    Private Function ConvertRecords(ByVal RecordType As String, ByVal RowFilter As String, ByVal ImportLine As Func(Of DataRowView, String)) As String
        ' RecordType names the records in both the error message and the summary. ImportLine
        ' builds one line per row and may throw to mark that row as failed.
        Dim NoOfRecsConverted As Integer = 0
        Dim NoOfRecsFailed As Integer = 0
        Try
            Dim x As Integer = 1
            Dim tmpDV As New DataView(ProcTable)
            ' A bad filter throws here and skips the whole loop. The outer Catch reports it, and
            ' the summary then shows 0 processed and 0 failed.
            tmpDV.RowFilter = RowFilter
            ' Unlike the older functions, the progress range is set even when no rows pass, so the
            ' call can receive a total of 0.
            UpdateProgress(0, tmpDV.Count)
            For Each tmpDR As DataRowView In tmpDV
                UpdateProgress(x, -1)
                Try
                    ' ImportLine runs before the assignment, so a throwing row leaves TextToFile
                    ' unchanged.
                    TextToFile = TextToFile & ImportLine(tmpDR) & ControlChars.NewLine
                    NoOfRecsConverted = NoOfRecsConverted + 1
                Catch ex As Exception
                    NoOfRecsFailed = NoOfRecsFailed + 1
                End Try
                x = x + 1
            Next
            UpdateProgress(0, 0)
            tmpDV.Dispose()
        Catch ex As Exception
            MsgBox("Errors Occured while Processing " & RecordType & ": " & ex.Message)
        End Try

        ' For example, "Animal Sales" with 5 good rows and 1 failed row gives "Processed 5 Animal
        ' Sales; 1 failed".
        Return "Processed " & NoOfRecsConverted.ToString & " " & RecordType & "; " & NoOfRecsFailed.ToString & " failed"
    End Function

#End Region

End Class
