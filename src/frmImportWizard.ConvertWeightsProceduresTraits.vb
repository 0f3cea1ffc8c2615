' Converts rows of the imported table ProcTable into import lines for animal weights, procedures
' (treatments 1 to 5) and traits, and appends each line to TextToFile. Each converter first checks
' the sample grid's column headers for the two animal identifier columns. It then sets a DataView
' row filter that keeps only rows with an identifier and the required values, and builds one
' import object per remaining row, adding its ReturnSBImportLine text. A row whose conversion
' throws is counted as failed and the run continues. The numbered procedure and trait converters
' return a two-element array of accepted and failed counts, which ConvertAnimalProcedures and
' ConvertAnimalTraits add up into one summary message.
Imports System.Data.OleDb

Partial Public Class frmImportWizard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one weight import line per ProcTable row that has an identifier, a Weight and a Weigh
    ''' Date. It returns a summary such as "Processed 8 Animal Weights; 2 failed" when 10 rows pass
    ''' the filter and 2 of them throw while being populated. Rows removed by the filter count as
    ''' neither processed nor failed. There is no inner Try around the filter here, so a filter
    ''' naming a column ProcTable lacks goes to the outer handler and its message box.
    ''' </summary>
    Private Function ConvertAnimalWeights() As String
        Dim atDet, eidDet As Boolean

        Dim ReturnStr As Object = ""
        Dim AWCount As Integer = 0
        Dim RejectedAWCount As Integer = 0

        'determine if at or eid fields exist first
        atDet = False
        eidDet = False
        ' The two flags decide which filter shape is used below. The filter names ProcTable
        ' columns with exactly these header texts, so the grid headers and the table's column
        ' names have to agree.
        For Each dgvC As DataGridViewColumn In Me.dgvSampleFile.Columns
            If dgvC.HeaderText = "Animal Tag" Then
                atDet = True
            End If
            If dgvC.HeaderText = "Elect ID (EID)" Then
                eidDet = True
            End If
        Next

        Dim dv As DataView
        Try
            ' The view filters ProcTable without changing the table; only the rows that match are
            ' enumerated below.
            dv = New DataView(ProcTable)
            If atDet And eidDet Then
                ' With both identifier columns present, a row needs only one of them. For example,
                ' a row with an empty Animal Tag but a filled Elect ID (EID) still passes if
                ' Weight and Weigh Date are filled. When only one identifier column exists, that
                ' column must be non-empty.
                dv.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Weight] <> '' and [Weigh Date] <> ''"
            ElseIf atDet And eidDet = False Then
                dv.RowFilter = "[Animal Tag] <> '' and [Weight] <> '' and [Weigh Date] <> ''"
            ElseIf eidDet And atDet = False Then
                dv.RowFilter = "[Elect ID (EID)] <> '' and [Weight] <> '' and [Weigh Date] <> ''"
            End If
            Dim i As Integer
            Dim dvr As DataRowView
            ' Progress is started only when at least one row passes; an empty result goes straight
            ' to the final reset call.
            If dv.Count > 0 Then
                i = 1
                ' Progress uses three kinds of call: the total first, then the 1-based row index
                ' with -1 as the second argument for each row, then (0, 0) once the loop ends.
                Call UpdateProgress(0, dv.Count)
                For Each dvr In dv
                    Call UpdateProgress(i, -1)


                    Try
                        ' A new object per row, so nothing set while handling a failed row carries
                        ' into the next one.
                        Dim ImportWeightsClass As New clImportWeights

                        ' An exception from populating the object, or from reading its import line
                        ' below, goes to the row-level Catch. The row is then counted as rejected
                        ' and nothing is appended to TextToFile, because the assignment never
                        ' completes.
                        Call populateAnimalWeightsClass(ImportWeightsClass, dvr)

                        'now write the string to text file using sb
                        'just save im the sample string for now
                        Me.TextToFile = Me.TextToFile & ImportWeightsClass.ReturnSBImportLine & vbNewLine

                        ' Counted only after the line was appended, so AWCount equals the number
                        ' of lines this method added to TextToFile.
                        AWCount = AWCount + 1
                    Catch ex As Exception
                        ' A failed row does not stop the loop. i still advances below, so the
                        ' progress index stays equal to the row's position in the view.
                        RejectedAWCount = RejectedAWCount + 1
                    End Try
                    i = i + 1
                Next
            End If

            ' Reached both after the loop and when no rows matched.
            Call UpdateProgress(0, 0)

            dv.Dispose()

        Catch exp As Exception
            ' The error is shown to the user but not rethrown, so the caller still receives a
            ' summary built from whatever counts were reached before the failure.
            MsgBox("Errors Occured while Processing Animal Weights: " & exp.Message)
        End Try

        ReturnStr = "Processed " & AWCount.ToString & " Animal Weights; " & RejectedAWCount.ToString & " failed"
        Return ReturnStr

    End Function

    ''' <summary>
    ''' Runs the five treatment converters in order 1 to 5 and adds up their accepted and failed
    ''' pairs. For example, pairs {3,1}, {2,0}, {0,0}, {0,0}, {0,0} give "Processed 5 Animal
    ''' Procedures; 1 failed". The call order also fixes the order in which their lines are appended
    ''' to TextToFile.
    ''' </summary>
    Private Function ConvertAnimalProcedures() As String
        Dim ReturnStr As Object = ""
        Dim AWCount As Integer = 0
        Dim RejectedAWCount As Integer = 0

        ' iNT(1) declares indices 0 and 1. Each assignment below replaces the array with the one
        ' returned by the next converter, so only the running totals keep earlier results.
        Dim iNT(1) As Integer

        iNT = ConvertAnimalProcedures1()
        AWCount = AWCount + iNT(0)
        RejectedAWCount = RejectedAWCount + iNT(1)

        'reassign iNT
        iNT = ConvertAnimalProcedures2()
        AWCount = AWCount + iNT(0)
        RejectedAWCount = RejectedAWCount + iNT(1)

        'reassign iNT
        iNT = ConvertAnimalProcedures3()
        AWCount = AWCount + iNT(0)
        RejectedAWCount = RejectedAWCount + iNT(1)

        'reassign iNT
        iNT = ConvertAnimalProcedures4()
        AWCount = AWCount + iNT(0)
        RejectedAWCount = RejectedAWCount + iNT(1)

        'reassign iNT
        iNT = ConvertAnimalProcedures5()
        AWCount = AWCount + iNT(0)
        RejectedAWCount = RejectedAWCount + iNT(1)

        ReturnStr = "Processed " & AWCount.ToString & " Animal Procedures; " & RejectedAWCount.ToString & " failed"
        Return ReturnStr

    End Function

    ''' <summary>
    ''' Handles the Treatment 1 column group. A row passes when it has an identifier, Treatment 1
    ''' and Treatment Date 1, and each passing row becomes one procedure import line. It returns
    ''' {accepted, failed}.
    ''' </summary>
    Private Function ConvertAnimalProcedures1() As Integer()
        Dim AtDet, EIDDet As Boolean
        ' New Integer array elements start at 0, so the early return in the inner Catch yields {0,
        ' 0}.
        Dim iNT(1) As Integer

        Dim AWCount As Integer = 0
        Dim RejectedAWCount As Integer = 0

        AtDet = False
        EIDDet = False
        For Each dgvC As DataGridViewColumn In dgvSampleFile.Columns
            If dgvC.HeaderText = "Animal Tag" Then
                AtDet = True
            End If
            If dgvC.HeaderText = "Elect ID (EID)" Then
                EIDDet = True
            End If
        Next

        Dim dv As DataView
        Try
            dv = New DataView(ProcTable)
            ' The inner Try separates a filter that cannot be applied, such as when ProcTable has
            ' no Treatment 1 column, from later errors. In that case the method returns {0, 0}
            ' with no message box, so a file without treatment columns passes through quietly.
            Try
                If AtDet And EIDDet Then
                    dv.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Treatment 1] <> '' and [Treatment Date 1] <> ''"
                ElseIf AtDet And EIDDet = False Then
                    dv.RowFilter = "[Animal Tag] <> '' and [Treatment 1] <> '' and [Treatment Date 1] <> ''"
                ElseIf EIDDet = True And AtDet = False Then
                    dv.RowFilter = "[Elect ID (EID)] <> '' and [Treatment 1] <> '' and [Treatment Date 1] <> ''"
                End If
            Catch exp As Exception
                'row level error--- probably means treatment det is not in the file
                'so occurs only once for each workflow
                Return iNT
            End Try
            Dim i As Integer
            Dim dvr As DataRowView
            If dv.Count > 0 Then
                i = 1
                Call UpdateProgress(0, dv.Count)
                ' Same per-row pattern as the weights loop: a new clImportProcedures for each row,
                ' filled by populateAnimalProceduresClass1, and counted as accepted only once its
                ' line has been appended.
                For Each dvr In dv
                    Call UpdateProgress(i, -1)
                    Try
                        Dim ImportProcedureClass As New clImportProcedures
                        Call populateAnimalProceduresClass1(ImportProcedureClass, dvr)
                        'now write the string to text file using sb
                        'just save im the sample string for now
                        Me.TextToFile = Me.TextToFile & ImportProcedureClass.ReturnSBImportLine & vbNewLine
                        AWCount = AWCount + 1
                    Catch ex As Exception
                        RejectedAWCount = RejectedAWCount + 1
                    End Try
                    i = i + 1
                Next
            End If

            Call UpdateProgress(0, 0)

            dv.Dispose()
        Catch exp As Exception
            ' Unlike the quiet return above, errors after the filter step are shown, and the
            ' counts gathered so far are still returned below.
            MsgBox("Errors Occured while Processing Animal Procedures: " & exp.Message)
        End Try

        ' Slot 0 holds accepted rows and slot 1 rejected rows; ConvertAnimalProcedures adds them
        ' in that order.
        iNT(0) = AWCount
        iNT(1) = RejectedAWCount

        Return iNT

    End Function

    ''' <summary>
    ''' Same as ConvertAnimalProcedures1 but for the Treatment 2 column. The date column a row must
    ''' have filled depends on cbUseTreatment1Dets.
    ''' </summary>
    Private Function ConvertAnimalProcedures2() As Integer()
        Dim AtDet, EIDDet As Boolean
        Dim iNT(1) As Integer

        Dim AWCount As Integer = 0
        Dim RejectedAWCount As Integer = 0

        AtDet = False
        EIDDet = False
        For Each dgvC As DataGridViewColumn In dgvSampleFile.Columns
            If dgvC.HeaderText = "Animal Tag" Then
                AtDet = True
            End If
            If dgvC.HeaderText = "Elect ID (EID)" Then
                EIDDet = True
            End If
        Next

        Dim dv As DataView
        Try
            dv = New DataView(ProcTable)
            Try
                ' When the box is checked, Treatment 2 rows are checked against Treatment Date 1.
                ' A row with Treatment 2 filled and Treatment Date 2 empty then still passes if
                ' Treatment Date 1 is filled, and the filter never names Treatment Date 2. When
                ' the box is unchecked, Treatment Date 2 is required instead.
                If cbUseTreatment1Dets.Checked = True Then
                    If AtDet And EIDDet Then
                        dv.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Treatment 2] <> '' and [Treatment Date 1] <> ''"
                    ElseIf AtDet And EIDDet = False Then
                        dv.RowFilter = "[Animal Tag] <> '' and [Treatment 2] <> '' and [Treatment Date 1] <> ''"
                    ElseIf EIDDet = True And AtDet = False Then
                        dv.RowFilter = "[Elect ID (EID)] <> '' and [Treatment 2] <> '' and [Treatment Date 1] <> ''"
                    End If
                Else
                    If AtDet And EIDDet Then
                        dv.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Treatment 2] <> '' and [Treatment Date 2] <> ''"
                    ElseIf AtDet And EIDDet = False Then
                        dv.RowFilter = "[Animal Tag] <> '' and [Treatment 2] <> '' and [Treatment Date 2] <> ''"
                    ElseIf EIDDet = True And AtDet = False Then
                        dv.RowFilter = "[Elect ID (EID)] <> '' and [Treatment 2] <> '' and [Treatment Date 2] <> ''"
                    End If
                End If

            Catch exp As Exception
                'row level error--- probably means treatment det is not in the file
                'so occurs only once for each workflow
                Return iNT
            End Try
            Dim i As Integer
            Dim dvr As DataRowView
            If dv.Count > 0 Then
                i = 1
                Call UpdateProgress(0, dv.Count)
                For Each dvr In dv
                    Call UpdateProgress(i, -1)
                    Try
                        Dim ImportProcedureClass As New clImportProcedures
                        ' Only the filter above looks at cbUseTreatment1Dets in this method; the
                        ' populate call receives the whole row view.
                        Call populateAnimalProceduresClass2(ImportProcedureClass, dvr)
                        'now write the string to text file using sb
                        'just save im the sample string for now
                        Me.TextToFile = Me.TextToFile & ImportProcedureClass.ReturnSBImportLine & vbNewLine
                        AWCount = AWCount + 1
                    Catch ex As Exception
                        RejectedAWCount = RejectedAWCount + 1
                    End Try
                    i = i + 1
                Next
            End If

            Call UpdateProgress(0, 0)

            dv.Dispose()
        Catch exp As Exception
            MsgBox("Errors Occured while Processing Animal Procedures: " & exp.Message)
        End Try

        ' Same {accepted, failed} layout as ConvertAnimalProcedures1, added into the totals by
        ' ConvertAnimalProcedures.
        iNT(0) = AWCount
        iNT(1) = RejectedAWCount

        Return iNT

    End Function

    ''' <summary>
    ''' Treatment 3 version of ConvertAnimalProcedures2. The checkbox picks either Treatment Date 1
    ''' or Treatment Date 3 as the required date column.
    ''' </summary>
    Private Function ConvertAnimalProcedures3() As Integer()
        Dim AtDet, EIDDet As Boolean
        Dim iNT(1) As Integer

        Dim AWCount As Integer = 0
        Dim RejectedAWCount As Integer = 0

        AtDet = False
        EIDDet = False
        For Each dgvC As DataGridViewColumn In dgvSampleFile.Columns
            If dgvC.HeaderText = "Animal Tag" Then
                AtDet = True
            End If
            If dgvC.HeaderText = "Elect ID (EID)" Then
                EIDDet = True
            End If
        Next

        Dim dv As DataView
        Try
            dv = New DataView(ProcTable)
            Try
                ' For example, with the box unchecked, a row with Animal Tag and Treatment 3
                ' filled but Treatment Date 3 empty is filtered out even if Treatment Date 1 is
                ' filled. With the box checked, the same row passes.
                If cbUseTreatment1Dets.Checked = True Then
                    If AtDet And EIDDet Then
                        dv.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Treatment 3] <> '' and [Treatment Date 1] <> ''"
                    ElseIf AtDet And EIDDet = False Then
                        dv.RowFilter = "[Animal Tag] <> '' and [Treatment 3] <> '' and [Treatment Date 1] <> ''"
                    ElseIf EIDDet = True And AtDet = False Then
                        dv.RowFilter = "[Elect ID (EID)] <> '' and [Treatment 3] <> '' and [Treatment Date 1] <> ''"
                    End If
                Else
                    If AtDet And EIDDet Then
                        dv.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Treatment 3] <> '' and [Treatment Date 3] <> ''"
                    ElseIf AtDet And EIDDet = False Then
                        dv.RowFilter = "[Animal Tag] <> '' and [Treatment 3] <> '' and [Treatment Date 3] <> ''"
                    ElseIf EIDDet = True And AtDet = False Then
                        dv.RowFilter = "[Elect ID (EID)] <> '' and [Treatment 3] <> '' and [Treatment Date 3] <> ''"
                    End If
                End If

            Catch exp As Exception
                'row level error--- probably means treatment det is not in the file
                'so occurs only once for each workflow
                Return iNT
            End Try
            Dim i As Integer
            Dim dvr As DataRowView
            If dv.Count > 0 Then
                i = 1
                Call UpdateProgress(0, dv.Count)
                For Each dvr In dv
                    Call UpdateProgress(i, -1)
                    Try
                        Dim ImportProcedureClass As New clImportProcedures
                        ' Each row gets its own clImportProcedures filled by
                        ' populateAnimalProceduresClass3; a throw counts the row as failed and
                        ' appends nothing.
                        Call populateAnimalProceduresClass3(ImportProcedureClass, dvr)
                        'now write the string to text file using sb
                        'just save im the sample string for now
                        Me.TextToFile = Me.TextToFile & ImportProcedureClass.ReturnSBImportLine & vbNewLine
                        AWCount = AWCount + 1
                    Catch ex As Exception
                        RejectedAWCount = RejectedAWCount + 1
                    End Try
                    i = i + 1
                Next
            End If

            Call UpdateProgress(0, 0)

            dv.Dispose()
        Catch exp As Exception
            MsgBox("Errors Occured while Processing Animal Procedures: " & exp.Message)
        End Try

        iNT(0) = AWCount
        iNT(1) = RejectedAWCount

        Return iNT

    End Function

    ''' <summary>
    ''' Treatment 4 version of ConvertAnimalProcedures2. The checkbox picks either Treatment Date 1
    ''' or Treatment Date 4 as the required date column.
    ''' </summary>
    Private Function ConvertAnimalProcedures4() As Integer()
        Dim AtDet, EIDDet As Boolean
        Dim iNT(1) As Integer

        Dim AWCount As Integer = 0
        Dim RejectedAWCount As Integer = 0

        AtDet = False
        EIDDet = False
        For Each dgvC As DataGridViewColumn In dgvSampleFile.Columns
            If dgvC.HeaderText = "Animal Tag" Then
                AtDet = True
            End If
            If dgvC.HeaderText = "Elect ID (EID)" Then
                EIDDet = True
            End If
        Next

        Dim dv As DataView
        Try
            dv = New DataView(ProcTable)
            Try
                ' The checkbox reading is taken when this method runs, so each of converters 2 to
                ' 5 applies whatever state the box has at that moment.
                If cbUseTreatment1Dets.Checked = True Then
                    If AtDet And EIDDet Then
                        dv.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Treatment 4] <> '' and [Treatment Date 1] <> ''"
                    ElseIf AtDet And EIDDet = False Then
                        dv.RowFilter = "[Animal Tag] <> '' and [Treatment 4] <> '' and [Treatment Date 1] <> ''"
                    ElseIf EIDDet = True And AtDet = False Then
                        dv.RowFilter = "[Elect ID (EID)] <> '' and [Treatment 4] <> '' and [Treatment Date 1] <> ''"
                    End If
                Else
                    If AtDet And EIDDet Then
                        dv.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Treatment 4] <> '' and [Treatment Date 4] <> ''"
                    ElseIf AtDet And EIDDet = False Then
                        dv.RowFilter = "[Animal Tag] <> '' and [Treatment 4] <> '' and [Treatment Date 4] <> ''"
                    ElseIf EIDDet = True And AtDet = False Then
                        dv.RowFilter = "[Elect ID (EID)] <> '' and [Treatment 4] <> '' and [Treatment Date 4] <> ''"
                    End If
                End If


            Catch exp As Exception
                'row level error--- probably means treatment det is not in the file
                'so occurs only once for each workflow
                Return iNT
            End Try
            Dim i As Integer
            Dim dvr As DataRowView
            If dv.Count > 0 Then
                i = 1
                Call UpdateProgress(0, dv.Count)
                For Each dvr In dv
                    Call UpdateProgress(i, -1)
                    Try
                        Dim ImportProcedureClass As New clImportProcedures
                        ' Row failures are counted separately from filter failures: only this
                        ' per-row Catch increments RejectedAWCount.
                        Call populateAnimalProceduresClass4(ImportProcedureClass, dvr)
                        'now write the string to text file using sb
                        'just save im the sample string for now
                        Me.TextToFile = Me.TextToFile & ImportProcedureClass.ReturnSBImportLine & vbNewLine
                        AWCount = AWCount + 1
                    Catch ex As Exception
                        RejectedAWCount = RejectedAWCount + 1
                    End Try
                    i = i + 1
                Next
            End If

            Call UpdateProgress(0, 0)

            dv.Dispose()
        Catch exp As Exception
            MsgBox("Errors Occured while Processing Animal Procedures: " & exp.Message)
        End Try

        ' The counts are returned even after the outer handler has shown an error.
        iNT(0) = AWCount
        iNT(1) = RejectedAWCount

        Return iNT

    End Function

    ''' <summary>
    ''' Treatment 5 version of ConvertAnimalProcedures2. The checkbox picks either Treatment Date 1
    ''' or Treatment Date 5 as the required date column.
    ''' </summary>
    Private Function ConvertAnimalProcedures5() As Integer()
        Dim AtDet, EIDDet As Boolean
        Dim iNT(1) As Integer

        Dim AWCount As Integer = 0
        Dim RejectedAWCount As Integer = 0

        AtDet = False
        EIDDet = False
        For Each dgvC As DataGridViewColumn In dgvSampleFile.Columns
            If dgvC.HeaderText = "Animal Tag" Then
                AtDet = True
            End If
            If dgvC.HeaderText = "Elect ID (EID)" Then
                EIDDet = True
            End If
        Next

        Dim dv As DataView
        Try
            dv = New DataView(ProcTable)
            Try
                ' With both identifier columns present, the identifier test is grouped in
                ' parentheses, so the "or" applies only between the two identifiers while the
                ' treatment and date tests are always required.
                If cbUseTreatment1Dets.Checked = True Then
                    If AtDet And EIDDet Then
                        dv.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Treatment 5] <> '' and [Treatment Date 1] <> ''"
                    ElseIf AtDet And EIDDet = False Then
                        dv.RowFilter = "[Animal Tag] <> '' and [Treatment 5] <> '' and [Treatment Date 1] <> ''"
                    ElseIf EIDDet = True And AtDet = False Then
                        dv.RowFilter = "[Elect ID (EID)] <> '' and [Treatment 5] <> '' and [Treatment Date 1] <> ''"
                    End If
                Else
                    If AtDet And EIDDet Then
                        dv.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Treatment 5] <> '' and [Treatment Date 5] <> ''"
                    ElseIf AtDet And EIDDet = False Then
                        dv.RowFilter = "[Animal Tag] <> '' and [Treatment 5] <> '' and [Treatment Date 5] <> ''"
                    ElseIf EIDDet = True And AtDet = False Then
                        dv.RowFilter = "[Elect ID (EID)] <> '' and [Treatment 5] <> '' and [Treatment Date 5] <> ''"
                    End If
                End If

            Catch exp As Exception
                'row level error--- probably means treatment det is not in the file
                'so occurs only once for each workflow
                Return iNT
            End Try
            Dim i As Integer
            Dim dvr As DataRowView
            If dv.Count > 0 Then
                i = 1
                Call UpdateProgress(0, dv.Count)
                For Each dvr In dv
                    Call UpdateProgress(i, -1)
                    Try
                        Dim ImportProcedureClass As New clImportProcedures
                        ' One import line per passing row is appended through
                        ' populateAnimalProceduresClass5 and ReturnSBImportLine, following the
                        ' pattern of the other four treatment loops.
                        Call populateAnimalProceduresClass5(ImportProcedureClass, dvr)
                        'now write the string to text file using sb
                        'just save im the sample string for now
                        Me.TextToFile = Me.TextToFile & ImportProcedureClass.ReturnSBImportLine & vbNewLine
                        AWCount = AWCount + 1
                    Catch ex As Exception
                        RejectedAWCount = RejectedAWCount + 1
                    End Try
                    i = i + 1
                Next
            End If

            Call UpdateProgress(0, 0)

            dv.Dispose()
        Catch exp As Exception
            MsgBox("Errors Occured while Processing Animal Procedures: " & exp.Message)
        End Try

        iNT(0) = AWCount
        iNT(1) = RejectedAWCount

        Return iNT

    End Function

    ''' <summary>
    ''' Uses the same summing pattern as ConvertAnimalProcedures, but for the five trait converters
    ''' called in order 1 to 5. It returns a string such as "Processed 4 Animal Traits; 0 failed".
    ''' </summary>
    Private Function ConvertAnimalTraits() As String
        Dim ReturnStr As Object = ""
        Dim AWCount As Integer = 0
        Dim RejectedAWCount As Integer = 0

        ' Replaced by each converter's returned array in turn; only AWCount and RejectedAWCount
        ' carry the totals forward.
        Dim iNT(1) As Integer

        iNT = ConvertAnimalTraits1()
        AWCount = AWCount + iNT(0)
        RejectedAWCount = RejectedAWCount + iNT(1)

        'reassign iNT
        iNT = ConvertAnimalTraits2()
        AWCount = AWCount + iNT(0)
        RejectedAWCount = RejectedAWCount + iNT(1)

        'reassign iNT
        iNT = ConvertAnimalTraits3()
        AWCount = AWCount + iNT(0)
        RejectedAWCount = RejectedAWCount + iNT(1)

        'reassign iNT
        iNT = ConvertAnimalTraits4()
        AWCount = AWCount + iNT(0)
        RejectedAWCount = RejectedAWCount + iNT(1)

        'reassign iNT
        iNT = ConvertAnimalTraits5()
        AWCount = AWCount + iNT(0)
        RejectedAWCount = RejectedAWCount + iNT(1)

        ReturnStr = "Processed " & AWCount.ToString & " Animal Traits; " & RejectedAWCount.ToString & " failed"
        Return ReturnStr

    End Function

    ''' <summary>
    ''' Handles the first trait column group. A row passes only when it has an identifier and all
    ''' three of Trait Code 1, Trait Date 1 and Trait Value 1 are non-empty. For example, a row with
    ''' a code and date but an empty value is skipped and counted as neither accepted nor failed.
    ''' </summary>
    Private Function ConvertAnimalTraits1() As Integer()
        Dim AtDet, EIDDet As Boolean
        Dim iNT(1) As Integer
        ' The explicit zeroing matches the array's default values and makes the early-return
        ' result {0, 0} visible.
        iNT(0) = 0
        iNT(1) = 0

        Dim AWCount As Integer = 0
        Dim RejectedAWCount As Integer = 0

        AtDet = False
        EIDDet = False
        For Each dgvC As DataGridViewColumn In dgvSampleFile.Columns
            If dgvC.HeaderText = "Animal Tag" Then
                AtDet = True
            End If
            If dgvC.HeaderText = "Elect ID (EID)" Then
                EIDDet = True
            End If
        Next

        Dim dv As DataView
        Try
            dv = New DataView(ProcTable)
            ' A filter naming trait columns that ProcTable lacks fails here, and the method
            ' returns {0, 0} without a message box.
            Try
                If AtDet And EIDDet Then
                    ' Unlike the procedure filters, the trait filters also require a value column,
                    ' so three trait columns must be filled in addition to an identifier.
                    dv.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Trait Code 1] <> '' and [Trait Date 1] <> '' and [Trait Value 1] <> ''"
                ElseIf AtDet And EIDDet = False Then
                    dv.RowFilter = "[Animal Tag] <> '' and [Trait Code 1] <> '' and [Trait Date 1] <> '' and [Trait Value 1] <> ''"
                ElseIf EIDDet = True And AtDet = False Then
                    dv.RowFilter = "[Elect ID (EID)] <> '' and [Trait Code 1] <> '' and [Trait Date 1] <> '' and [Trait Value 1] <> ''"
                End If
            Catch exp As Exception
                'row level error--- probably means treatment det is not in the file
                'so occurs only once for each workflow
                Return iNT
            End Try
            Dim i As Integer
            Dim dvr As DataRowView
            If dv.Count > 0 Then
                i = 1
                Call UpdateProgress(0, dv.Count)
                For Each dvr In dv
                    Call UpdateProgress(i, -1)
                    Try
                        ' A new clImportTraits per row, filled by populateAnimalTraits1Class. A
                        ' throw while populating it or while reading its line counts the row as
                        ' failed and appends nothing.
                        Dim importTraitClass As New clImportTraits
                        Call populateAnimalTraits1Class(importTraitClass, dvr)
                        'now write the string to text file using sb
                        'just save im the sample string for now
                        Me.TextToFile = Me.TextToFile & importTraitClass.ReturnSBImportLine & vbNewLine
                        AWCount = AWCount + 1
                    Catch ex As Exception
                        RejectedAWCount = RejectedAWCount + 1
                    End Try
                    i = i + 1
                Next
            End If

            Call UpdateProgress(0, 0)

            dv.Dispose()
        Catch exp As Exception
            ' Reports errors that occur after the filter step. The counts reached before the error
            ' are still stored and returned below.
            MsgBox("Errors Occured while Processing Animal Traits: " & exp.Message)
        End Try
        ' The same {accepted, failed} order that ConvertAnimalTraits expects when adding the
        ' results.
        iNT(0) = AWCount
        iNT(1) = RejectedAWCount
        Return iNT

    End Function

End Class
