' Counts, for each kind of record the wizard can import, how many rows of the sample grid's data
' qualify. The user then picks kinds on the summary step, and on Finish each picked kind's
' conversion runs and TextToFile is written to the output file. calculateImportSummary must run
' first: it rebuilds ProcTable, the copy the check functions here filter, with one string column
' per grid header. RecordTypes pairs each check box with its count and its conversion, and both
' the summary and Finish walk that one list in its order. The remaining handlers move between
' tabs, open help and close the form.
#Region " Declarations "

Imports System
Imports System.io
Imports Microsoft.Win32
Imports Microsoft.VisualBasic
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices
Imports SB_Crypt

#End Region

#Region " Wizard Import Code "
Partial Public Class frmImportWizard
    Inherits System.Windows.Forms.Form

#Region " Declarations "

#End Region

#Region " Treatment Validation "

    ''' <summary>
    ''' Counts the rows of ProcTable that hold a second treatment: an animal identifier, a Treatment
    ''' 2 value and a date. The date comes from Treatment Date 1 when cbUseTreatment1Dets is ticked
    ''' and from Treatment Date 2 otherwise. Returns 0 unless all the needed columns are in the
    ''' grid, because a RowFilter that names a missing column throws.
    ''' </summary>
    Private Function CheckForProcedures2() As Integer
        'select the used procedure records into an ADO 

        Dim hasIdentifier As Boolean = False
        Dim hasEID As Boolean = False
        Dim procedures As Integer = 0
        Dim pidentifier As Integer = 0

        ' pidentifier counts the required columns found. Animal Tag and Elect ID (EID) add only
        ' one between them, whichever comes first, so the total reaches 3 once an identifier, the
        ' treatment and its date column are all present. For example, headers Animal Tag, Elect ID
        ' (EID), Treatment 2 and Treatment Date 2 with the box clear give 1 + 0 + 1 + 1 = 3.
        For Each col As DataGridViewColumn In dgvSampleFile.Columns
            If col.HeaderText = "Animal Tag" Then
                hasIdentifier = True
                If hasEID = False Then
                    pidentifier += 1
                End If
            End If
            If col.HeaderText = "Elect ID (EID)" Then
                hasEID = True
                If hasIdentifier = False Then
                    pidentifier += 1
                End If
            End If
            If col.HeaderText = "Treatment 2" Then
                pidentifier += 1
            End If
            If cbUseTreatment1Dets.Checked Then
                If col.HeaderText = "Treatment Date 1" Then
                    pidentifier += 1
                End If
            Else
                If col.HeaderText = "Treatment Date 2" Then
                    pidentifier += 1
                End If
            End If
        Next

        If pidentifier >= 3 Then

            ' The filter names only the identifier columns that exist. When both exist, a row
            ' needs just one of them non-empty, while the treatment and its date must both be
            ' non-empty.
            Dim dv2 As New DataView(ProcTable)

            If cbUseTreatment1Dets.Checked Then
                If hasIdentifier And hasEID Then
                    dv2.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Treatment 2] <> '' and [Treatment Date 1] <> ''"
                ElseIf hasIdentifier And Not hasEID Then
                    dv2.RowFilter = "[Animal Tag] <> '' and [Treatment 2] <> '' and [Treatment Date 1] <> ''"
                ElseIf hasEID And Not hasIdentifier Then
                    dv2.RowFilter = "[Elect ID (EID)] <> '' and [Treatment 2] <> '' and [Treatment Date 1] <> ''"
                End If
            Else
                If hasIdentifier And hasEID Then
                    dv2.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Treatment 2] <> '' and [Treatment Date 2] <> ''"
                ElseIf hasIdentifier And Not hasEID Then
                    dv2.RowFilter = "[Animal Tag] <> '' and [Treatment 2] <> '' and [Treatment Date 2] <> ''"
                ElseIf hasEID And Not hasIdentifier Then
                    dv2.RowFilter = "[Elect ID (EID)] <> '' and [Treatment 2] <> '' and [Treatment Date 2] <> ''"
                End If
            End If
            ' The view's Count is the number of rows passing the filter; only that number is kept,
            ' so the view is disposed straight away.
            procedures = dv2.Count
            dv2.Dispose()
        End If
        Return procedures
    End Function

    ''' <summary>
    ''' Same rule as CheckForProcedures2, applied to Treatment 3, with Treatment Date 3 as the date
    ''' unless cbUseTreatment1Dets is ticked.
    ''' </summary>
    Private Function CheckForProcedures3() As Integer
        'select the used procedure records into an ADO 

        Dim hasIdentifier As Boolean = False
        Dim hasEID As Boolean = False
        Dim procedures As Integer = 0
        Dim pidentifier As Integer = 0

        For Each col As DataGridViewColumn In dgvSampleFile.Columns
            If col.HeaderText = "Animal Tag" Then
                hasIdentifier = True
                If hasEID = False Then
                    pidentifier += 1
                End If
            End If
            If col.HeaderText = "Elect ID (EID)" Then
                hasEID = True
                If hasIdentifier = False Then
                    pidentifier += 1
                End If
            End If
            If col.HeaderText = "Treatment 3" Then
                pidentifier += 1
            End If
            If cbUseTreatment1Dets.Checked Then
                If col.HeaderText = "Treatment Date 1" Then
                    pidentifier += 1
                End If
            Else
                If col.HeaderText = "Treatment Date 3" Then
                    pidentifier += 1
                End If
            End If
        Next

        ' 3 means an identifier, Treatment 3 and the chosen date column were all found, so every
        ' column the filter names exists.
        If pidentifier >= 3 Then

            Dim dv3 As New DataView(ProcTable)

            If cbUseTreatment1Dets.Checked Then
                If hasIdentifier And hasEID Then
                    dv3.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Treatment 3] <> '' and [Treatment Date 1] <> ''"
                ElseIf hasIdentifier And Not hasEID Then
                    dv3.RowFilter = "[Animal Tag] <> '' and [Treatment 3] <> '' and [Treatment Date 1] <> ''"
                ElseIf hasEID And Not hasIdentifier Then
                    dv3.RowFilter = "[Elect ID (EID)] <> '' and [Treatment 3] <> '' and [Treatment Date 1] <> ''"
                End If
            Else
                If hasIdentifier And hasEID Then
                    dv3.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Treatment 3] <> '' and [Treatment Date 3] <> ''"
                ElseIf hasIdentifier And Not hasEID Then
                    dv3.RowFilter = "[Animal Tag] <> '' and [Treatment 3] <> '' and [Treatment Date 3] <> ''"
                ElseIf hasEID And Not hasIdentifier Then
                    dv3.RowFilter = "[Elect ID (EID)] <> '' and [Treatment 3] <> '' and [Treatment Date 3] <> ''"
                End If
            End If

            procedures = dv3.Count
            dv3.Dispose()
        End If
        Return procedures

    End Function

    ''' <summary>
    ''' Same rule as CheckForProcedures2, applied to Treatment 4, with Treatment Date 4 as the date
    ''' unless cbUseTreatment1Dets is ticked.
    ''' </summary>
    Private Function CheckForProcedures4() As Integer
        'select the used procedure records into an ADO 

        Dim hasIdentifier As Boolean = False
        Dim hasEID As Boolean = False
        Dim procedures As Integer = 0
        Dim pidentifier As Integer = 0

        For Each col As DataGridViewColumn In dgvSampleFile.Columns
            If col.HeaderText = "Animal Tag" Then
                hasIdentifier = True
                If hasEID = False Then
                    pidentifier += 1
                End If
            End If
            If col.HeaderText = "Elect ID (EID)" Then
                hasEID = True
                If hasIdentifier = False Then
                    pidentifier += 1
                End If
            End If
            If col.HeaderText = "Treatment 4" Then
                pidentifier += 1
            End If
            If cbUseTreatment1Dets.Checked Then
                If col.HeaderText = "Treatment Date 1" Then
                    pidentifier += 1
                End If
            Else
                If col.HeaderText = "Treatment Date 4" Then
                    pidentifier += 1
                End If
            End If
        Next

        If pidentifier >= 3 Then

            Dim dv4 As New DataView(ProcTable)
            If cbUseTreatment1Dets.Checked Then
                If hasIdentifier And hasEID Then
                    dv4.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Treatment 4] <> '' and [Treatment Date 1] <> ''"
                ElseIf hasIdentifier And Not hasEID Then
                    dv4.RowFilter = "[Animal Tag] <> '' and [Treatment 4] <> '' and [Treatment Date 1] <> ''"
                ElseIf hasEID And Not hasIdentifier Then
                    dv4.RowFilter = "[Elect ID (EID)] <> '' and [Treatment 4] <> '' and [Treatment Date 1] <> ''"
                End If
            Else
                If hasIdentifier And hasEID Then
                    dv4.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Treatment 4] <> '' and [Treatment Date 4] <> ''"
                ElseIf hasIdentifier And Not hasEID Then
                    dv4.RowFilter = "[Animal Tag] <> '' and [Treatment 4] <> '' and [Treatment Date 4] <> ''"
                ElseIf hasEID And Not hasIdentifier Then
                    dv4.RowFilter = "[Elect ID (EID)] <> '' and [Treatment 4] <> '' and [Treatment Date 4] <> ''"
                End If
            End If
            procedures = dv4.Count
            dv4.Dispose()
        End If
        Return procedures

    End Function

    ''' <summary>
    ''' Same rule as CheckForProcedures2, applied to Treatment 5, with Treatment Date 5 as the date
    ''' unless cbUseTreatment1Dets is ticked.
    ''' </summary>
    Private Function CheckForProcedures5() As Integer
        'select the used procedure records into an ADO 

        Dim hasIdentifier As Boolean = False
        Dim hasEID As Boolean = False
        Dim procedures As Integer = 0
        Dim pidentifier As Integer = 0

        For Each col As DataGridViewColumn In dgvSampleFile.Columns
            If col.HeaderText = "Animal Tag" Then
                hasIdentifier = True
                If hasEID = False Then
                    pidentifier += 1
                End If
            End If
            If col.HeaderText = "Elect ID (EID)" Then
                hasEID = True
                If hasIdentifier = False Then
                    pidentifier += 1
                End If
            End If
            If col.HeaderText = "Treatment 5" Then
                pidentifier += 1
            End If
            If cbUseTreatment1Dets.Checked Then
                If col.HeaderText = "Treatment Date 1" Then
                    pidentifier += 1
                End If
            Else
                If col.HeaderText = "Treatment Date 5" Then
                    pidentifier += 1
                End If
            End If
        Next

        If pidentifier >= 3 Then

            Dim dv5 As New DataView(ProcTable)
            If cbUseTreatment1Dets.Checked Then
                If hasIdentifier And hasEID Then
                    dv5.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Treatment 5] <> '' and [Treatment Date 1] <> ''"
                ElseIf hasIdentifier And Not hasEID Then
                    dv5.RowFilter = "[Animal Tag] <> '' and [Treatment 5] <> '' and [Treatment Date 1] <> ''"
                ElseIf hasEID And Not hasIdentifier Then
                    dv5.RowFilter = "[Elect ID (EID)] <> '' and [Treatment 5] <> '' and [Treatment Date 1] <> ''"
                End If
            Else
                If hasIdentifier And hasEID Then
                    dv5.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Treatment 5] <> '' and [Treatment Date 5] <> ''"
                ElseIf hasIdentifier And Not hasEID Then
                    dv5.RowFilter = "[Animal Tag] <> '' and [Treatment 5] <> '' and [Treatment Date 5] <> ''"
                ElseIf hasEID And Not hasIdentifier Then
                    dv5.RowFilter = "[Elect ID (EID)] <> '' and [Treatment 5] <> '' and [Treatment Date 5] <> ''"
                End If
            End If
            procedures = dv5.Count
            dv5.Dispose()
        End If
        Return procedures

    End Function

#End Region

#Region " Animal Worksheet Check "

    ' Checks for animal worksheet data
    Private Function CheckForAnimalWorksheets() As Integer
        'select the animal worksheets into and ADO
        Dim hasIdentifier As Boolean = False
        Dim hasEID As Boolean = False
        Dim work As Integer = 0
        Dim WorksheetIdentifier As Integer = 0

        ' Only two columns are needed here, an identifier and Worksheet Name, so the threshold is
        ' 2. As in the procedure checks, the two identifier columns count once between them.
        For Each col As DataGridViewColumn In dgvSampleFile.Columns
            If col.HeaderText = "Animal Tag" Then
                hasIdentifier = True
                If hasEID = False Then
                    WorksheetIdentifier += 1
                End If
            End If
            If col.HeaderText = "Elect ID (EID)" Then
                hasEID = True
                If hasIdentifier = False Then
                    WorksheetIdentifier += 1
                End If
            End If
            If col.HeaderText = "Worksheet Name" Then WorksheetIdentifier += 1
        Next

        If WorksheetIdentifier >= 2 Then

            Dim dv6 As New DataView(ProcTable)

            ' With both identifiers present, a row qualifies if either one is non-empty and it has
            ' a worksheet name.
            If hasIdentifier And hasEID Then
                dv6.RowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Worksheet Name] <> ''"
            ElseIf hasIdentifier And Not hasEID Then
                dv6.RowFilter = "[Animal Tag] <> '' and [Worksheet Name] <> ''"
            ElseIf hasEID And Not hasIdentifier Then
                dv6.RowFilter = "[Elect ID (EID)] <> '' and [Worksheet Name] <> ''"
            End If

            work = dv6.Count
            dv6.Dispose()
        End If
        Return work
    End Function

#End Region

#Region " Animal Matings Check "

    ''' <summary>
    ''' Counts rows whose dam tag, sire tag, mating type and mating date are all non-empty; no
    ''' Animal Tag or EID column is needed. All four headers must be present, a count of exactly 4,
    ''' before the filter runs, because the filter names each of them.
    ''' </summary>
    Private Function CheckForAnimalMatings() As Integer
        'select the futures users & their animal matings from the sample file
        Dim matings As Integer = 0
        Dim MatingIdentifier As Integer = 0
        For Each col As DataGridViewColumn In dgvSampleFile.Columns
            If col.HeaderText = "Mating Date" Then MatingIdentifier += 1
            If col.HeaderText = "Mated Sire Tag" Then MatingIdentifier += 1
            If col.HeaderText = "Mated Dam Tag" Then MatingIdentifier += 1
            If col.HeaderText = "Mating Type" Then MatingIdentifier += 1
        Next

        If MatingIdentifier = 4 Then
            Dim dv7 As New DataView(ProcTable)
            dv7.RowFilter = "([Mated Dam Tag] <> '' and [Mated Sire Tag] <> '' and [Mating Type] <> '' and [Mating Date] <> '')"
            matings = dv7.Count
            dv7.Dispose()
        End If
        Return matings
    End Function

#End Region

#Region " Preg Test Check "

    ' Find and count preg tests in data spread sheet
    Private Function CheckForAnimalPregTests()

        'select the preg test records from the sample file
        Dim preg As Integer = 0
        ' Unlike the other checks, this one needs the Animal Tag column itself; an Elect ID (EID)
        ' column alone does not count. The function declares no return type, so the count comes
        ' back as Object.
        Dim pregtestIdentifier As Integer = 0

        For Each col As DataGridViewColumn In dgvSampleFile.Columns
            If col.HeaderText = "PregTest Date" Then pregtestIdentifier += 1
            If col.HeaderText = "Animal Tag" Then pregtestIdentifier += 1
            If col.HeaderText = "Result" Then pregtestIdentifier += 1
        Next

        If pregtestIdentifier = 3 Then

            Dim dv7 As New DataView(ProcTable)
            dv7.RowFilter = "([PregTest Date] <> '' and [Animal Tag] <> '' and [Result] <> '')"
            preg = dv7.Count
            dv7.Dispose()
            ' The note appears each time the summary is calculated and finds preg tests, before
            ' the user reaches Finish. It tells the user which values load.
            If preg > 0 Then MsgBox("Note: Preg test results must be 'Y' or 'N' and Wet/Dry status must be 'W' or 'D' in order to load preg tests into HerdMASTER.", MsgBoxStyle.Information, "Preg Test Records Found")

        End If

        Return preg

    End Function

#End Region

#Region " Import Summary "

    ''' <summary>
    ''' Copies the rows the preview shows into ProcTable, one column per grid column named by its
    ''' header, then counts each record type and ticks the types that were found.
    ''' </summary>
    Private Sub calculateImportSummary()
        ' ProcTable is replaced on every call, so the counts follow the grid's current columns and
        ' headers.
        ProcTable = New DataTable
        For Each col As DataGridViewColumn In dgvSampleFile.Columns
            ProcTable.Columns.Add(col.HeaderText)
        Next
        ' The grid's DataSource must be a DataTable. Each value is read by the column's
        ' DataPropertyName, the source column it is bound to, and stored at the column's Index,
        ' which matches the order the columns were added to ProcTable above.
        For Each row As DataRow In CType(dgvSampleFile.DataSource, DataTable).Rows
            Dim values(dgvSampleFile.Columns.Count - 1) As Object
            For Each col As DataGridViewColumn In dgvSampleFile.Columns
                values(col.Index) = row(col.DataPropertyName)
            Next
            ProcTable.Rows.Add(values)
        Next

        Dim found As Integer = 0
        ' Each count filters ProcTable, so this loop must follow the copy above. A type with
        ' nothing found is unticked and disabled, so Finish cannot convert it. For example, 12
        ' qualifying mating rows show "Matings (12)" ticked and enabled.
        For Each RecordType In RecordTypes()
            Dim count As Integer = RecordType.Count()
            RecordType.Box.Text = RecordType.Name & " (" & count.ToString & ")"
            RecordType.Box.Checked = count > 0
            RecordType.Box.Enabled = count > 0
            found += count
        Next

        ' found is the sum of all counts; when it is 0 the no-data label shows and Finish stays
        ' disabled.
        lbl_NoData.Visible = (found = 0)
        btn4Finish.Enabled = (found > 0)
    End Sub

    ''' <summary>
    ''' Each record type with its box on the summary step, its count and its conversion.
    ''' </summary>
    Private Function RecordTypes() As (Box As CheckBox, Name As String, Count As Func(Of Integer), Convert As Func(Of String))()
        ' The array is built afresh on each call. Its order sets both the order of the summary
        ' counts and the order in which conversions run and their results are listed on Finish.
        Return {(cbAnimals, "Animals", AddressOf CheckForAnimals, AddressOf ConvertAnimals),
                (cbAnimalNotes, "Animal Notes", AddressOf CheckForAnimalNote, AddressOf ConvertAnimalNotes),
                (cbContacts, "Contacts", AddressOf CheckForContacts, AddressOf ConvertContacts),
                (cbContactNotes, "Contact Notes", AddressOf CheckForContactNotes, AddressOf ConvertContactNotes),
                (cbMovements, "Movements", AddressOf CheckForMovements, AddressOf ConvertAnimalMovements),
                (cbProcedures, "Procedures", AddressOf CheckForProcedures, AddressOf ConvertAnimalProcedures),
                (cbTraits, "Traits", AddressOf CheckForTraits, AddressOf ConvertAnimalTraits),
                (cbWeights, "Weights", AddressOf CheckForWeights, AddressOf ConvertAnimalWeights),
                (cbSales, "Sales", AddressOf CheckForAnimalSales, AddressOf ConvertAnimalSales),
                (cbPurchases, "Purchases", AddressOf CheckForAnimalPurchases, AddressOf ConvertAnimalPurchases),
                (cbWorksheets, "Worksheets", AddressOf CheckForAnimalWorksheets, AddressOf ConvertAnimalWorksheets),
                (cbMatings, "Matings", AddressOf CheckForAnimalMatings, AddressOf ConvertAnimalMatings),
                (cbPregTest, "Preg Tests", AddressOf CheckForAnimalPregTests, AddressOf ConvertAnimalPregTests)}
    End Function

    Private Sub btn4back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn4back.Click
        ShowTab(2)
    End Sub

    ''' <summary>
    ''' Converts each ticked record type, lists the results and writes the import file.
    ''' </summary>
    Private Sub btn4Finish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn4Finish.Click
        ' TextToFile is emptied first, so a repeated Finish starts from nothing; it is written out
        ' whole only after every ticked conversion has run.
        TextToFile = ""
        rtb_Results.Clear()
        For Each RecordType In RecordTypes()
            If RecordType.Box.Checked Then
                lblCurrentActivity.Text = "Current Activity: Converting " & RecordType.Name
                ' Refresh repaints the label at once, because the conversions run on the UI thread
                ' and the form would otherwise not redraw until they finish.
                lblCurrentActivity.Refresh()
                ' Each conversion's returned text becomes one line in the results box.
                rtb_Results.AppendText(RecordType.Convert() & vbNewLine)
            End If
        Next
        lblCurrentActivity.Text = "Current Activity:"

        Try
            ' WriteAllText creates or overwrites the file named in the box. If it fails, for
            ' example on an empty name or a folder that doesn't exist, the message shows and the
            ' wizard stays on this step instead of moving to tab 4.
            System.IO.File.WriteAllText(tbOutputFileName.Text, TextToFile)
        Catch ex As Exception
            MsgBox("Unable to write the import file '" & tbOutputFileName.Text & "': " & ex.Message)
            Exit Sub
        End Try
        ShowTab(4)
    End Sub

    ''' <summary>
    ''' A maximum of 0 or more starts the bar again; -1 only moves it on.
    ''' </summary>
    Private Sub UpdateProgress(ByVal value As Integer, ByVal maximum As Integer)
        ' Value is set to 0 before Maximum changes, so the bar starts empty. Value must lie
        ' between 0 and Maximum or the assignment throws. For example, (0, 250) gives an empty bar
        ' of 250 steps, and (40, -1) then fills it to 40.
        If maximum >= 0 Then
            ProgressBar1.Value = 0
            ProgressBar1.Maximum = maximum
        End If
        ProgressBar1.Value = value
    End Sub

#End Region

#Region " Form Nav Buttons "

    Private Sub btn5Finish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn5Finish.Click
        Me.Close()

    End Sub

    Private Sub btn5Back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn5Back.Click

        'This just skips back to tab 3
        ShowTab(3)

    End Sub

#End Region

#Region " Help Buttons "

    Private Sub ShowHelp()
        ' Each click opens a new help form modally and disposes it once it closes, because a form
        ' shown with ShowDialog is hidden rather than disposed on closing.
        Dim FormHelp As New frmHelp
        FormHelp.ShowDialog()
        FormHelp.Dispose()

    End Sub

    ''' <summary>
    ''' The help buttons on the wizard's steps all share ShowHelp.
    ''' </summary>
    Private Sub btn3Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn3Help.Click
        ShowHelp()
    End Sub

    Private Sub btn2Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn2Help.Click
        ShowHelp()
    End Sub

    Private Sub btn1_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1_Help.Click
        ShowHelp()
    End Sub

    Private Sub btn4Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn4Help.Click
        ShowHelp()
    End Sub

#End Region

End Class
#End Region
