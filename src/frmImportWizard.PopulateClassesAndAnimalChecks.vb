Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.FileIO 'Needed for TextFieldParser
Imports Microsoft.Office.Interop.Excel
Imports System.Data.SqlClient

Partial Public Class frmImportWizard
	Inherits System.Windows.Forms.Form

    Private Function populateAnimalTraits3Class(ByRef c As clImportTraits, ByRef DR As DataRowView, ByVal UseTraitDate1 As Boolean) As clImportTraits
        ' Any column missing from the sheet, or any value that cannot be converted, is skipped and
        ' the next assignment still runs. The field then keeps whatever value c already had.
        On Error Resume Next

        ' When UseTraitDate1 is set, trait 3 takes the shared "Trait Date 1" column instead of its
        ' own "Trait Date 3".
        If UseTraitDate1 = True Then
            c.AnimalTag = DR("Animal Tag")
            c.EID = DR("Elect ID (EID)")
            c.TraitDate = DR("Trait Date 1")
            c.TraitCode = DR("Trait Code 3")
            c.TraitValue = DR("Trait Value 3")
            c.ObsCode = DR("Obs Code")
            c.PerformanceGroup = DR("Performance Group")
            c.SocietyID = DR("Society ID")
        Else
            c.AnimalTag = DR("Animal Tag")
            c.EID = DR("Elect ID (EID)")
            c.TraitDate = DR("Trait Date 3")
            c.TraitCode = DR("Trait Code 3")
            c.TraitValue = DR("Trait Value 3")
            c.ObsCode = DR("Obs Code")
            c.PerformanceGroup = DR("Performance Group")
            c.SocietyID = DR("Society ID")
        End If

        ' The object passed in is filled in place and also returned, so callers reusing one
        ' instance carry earlier values into rows missing a column.
        Return c
    End Function
    Private Function populateAnimalTraits4Class(ByRef c As clImportTraits, ByRef DR As DataRowView, ByVal UseTraitDate1 As Boolean) As clImportTraits
        On Error Resume Next

        ' The same date choice applies as for trait 3: either the shared "Trait Date 1" or this
        ' trait's own "Trait Date 4".
        If UseTraitDate1 = True Then
            c.AnimalTag = DR("Animal Tag")
            c.EID = DR("Elect ID (EID)")
            c.TraitDate = DR("Trait Date 1")
            c.TraitCode = DR("Trait Code 4")
            c.TraitValue = DR("Trait Value 4")
            c.ObsCode = DR("Obs Code")
            c.PerformanceGroup = DR("Performance Group")
            c.SocietyID = DR("Society ID")
        Else
            c.AnimalTag = DR("Animal Tag")
            c.EID = DR("Elect ID (EID)")
            c.TraitDate = DR("Trait Date 4")
            c.TraitCode = DR("Trait Code 4")
            c.TraitValue = DR("Trait Value 4")
            c.ObsCode = DR("Obs Code")
            c.PerformanceGroup = DR("Performance Group")
            c.SocietyID = DR("Society ID")
        End If

        Return c
    End Function
    Private Function populateAnimalTraits5Class(ByRef c As clImportTraits, ByRef DR As DataRowView, ByVal UseTraitDate1 As Boolean) As clImportTraits
        On Error Resume Next

        ' The same date choice applies: either the shared "Trait Date 1" or "Trait Date 5".
        If UseTraitDate1 = True Then
            c.AnimalTag = DR("Animal Tag")
            c.EID = DR("Elect ID (EID)")
            c.TraitDate = DR("Trait Date 1")
            c.TraitCode = DR("Trait Code 5")
            c.TraitValue = DR("Trait Value 5")
            c.ObsCode = DR("Obs Code")
            c.PerformanceGroup = DR("Performance Group")
            c.SocietyID = DR("Society ID")
        Else
            c.AnimalTag = DR("Animal Tag")
            c.EID = DR("Elect ID (EID)")
            c.TraitDate = DR("Trait Date 5")
            c.TraitCode = DR("Trait Code 5")
            c.TraitValue = DR("Trait Value 5")
            c.ObsCode = DR("Obs Code")
            c.PerformanceGroup = DR("Performance Group")
            c.SocietyID = DR("Society ID")
        End If

        Return c
    End Function

    Private Function populateAnimalWeightsClass(ByRef c As clImportWeights, ByRef DR As DataRowView) As clImportWeights
        ' Columns absent from the sheet leave the matching property of c unchanged, because errors
        ' are resumed.
        On Error Resume Next

        c.AnimalTag = DR("Animal Tag")
        c.EID = DR("Elect ID (EID)")
        c.WeighDate = DR("Weigh Date")
        c.Weight = DR("Weight")
        c.PerformanceGroup = DR("Performance Group")
        c.SocietyID = DR("Society ID")
        c.ObsCode = DR("Obs Code")


        Return c
    End Function
    Private Function populateAnimalWorksheetsClass(ByRef c As clImportAnimalWorksheet, ByRef DR As DataRowView) As clImportAnimalWorksheet
        ' Only three columns are read. A sheet without "Worksheet Name" still returns c, with that
        ' field left as it was.
        On Error Resume Next

        c.AnimalTag = DR("Animal Tag")
        c.EID = DR("Elect ID (EID)")
        c.WorksheetName = DR("Worksheet Name")

        Return c
    End Function
    Private Function populateMatingsClass(ByRef c As clImportMatings, ByRef DR As DataRowView) As clImportMatings
        ' Every mating column is optional here. A missing or unconvertible column is skipped, and
        ' the field keeps its prior value in c.
        On Error Resume Next

        c.DamTag = DR("Mated Dam Tag")
        c.SireTag = DR("Mated Sire Tag")
        c.MatingDate = DR("Mating Date")
        c.MatingStatus = DR("Mating Type")
        c.EmbryoID = DR("EmbryoID")
        c.NumberInBirth = DR("Number In Birth")
        c.MatingOutDate = DR("Mating End Date")
        c.DonorDam = DR("Donor Dam Tag") 'As donor dam gets recipient will need to be imported after all dams are imported.
        c.SireCertificate = DR("Sire Certificate")
        c.PerformanceGroup = DR("Performance Group")
        c.MatingOutComeCode = DR("Outcome Code")
        c.CalvingEase = DR("Calving Ease")
        c.Comment = DR("Comment")
        c.AIProgramCode = DR("AI Program Code")
        c.AIBatch = DR("AI Batch")
        c.StrawsUsed = DR("Straws Used")
        c.CorrectionCode = DR("Correction Code")
        Return c
    End Function
    Private Function populatePregTestClass(ByRef c As clImportPregTests, ByRef DR As DataRowView) As clImportPregTests
        ' Header names must match exactly as written, including "Weeks Pregnent". A differently
        ' spelled column is silently skipped.
        On Error Resume Next

        c.AnimalTag = DR("Animal Tag")
        c.PregTest_Date = DR("PregTest Date")
        c.PregTest_Condition = DR("Condition Score")
        c.PregTest_Result = DR("Result")
        c.PregTest_Tester = DR("Who Tested")
        c.PregTest_WetDry = DR("Wet/Dry")
        c.WeeksPregnent = DR("Weeks Pregnent")

        Return c
    End Function

    ''' <summary>
    ''' This function is called when a user wishes to my a batch import of animal importing into the system, it will return the number of animals to be imported.
    ''' </summary>
    Private Function CheckForAnimals() As Integer
        Dim HasSocietyID, HasAltIDColumns As Boolean
        Dim AnimalTagCnt As Integer = 0
        Dim HasAnimalTag As Boolean = False
        Dim Has_EID As Boolean = False
        Dim AnyMoreAnimalData As Boolean = False
        Dim TotalAnymoreAnimalDataCnt As Integer = 0 '+2 for ID above.
        HasSocietyID = False
        HasAltIDColumns = False

        'Here we want to determine what if any animals we are loading from this sheet in the main placement 'Animal Data' and check that their columns have data.
        'There are some cases where we should be able to blank out data but for now.
        For Each dgvCol As DataGridViewColumn In dgvSampleFile.Columns
            If dgvCol.HeaderText = "Animal Tag" Then
                HasAnimalTag = True
                AnimalTagCnt += 1
            End If
            If dgvCol.HeaderText = "Elect ID (EID)" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "Society ID" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "National ID (NLIS)" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "Sex" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "DOB" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "Alternative ID" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "Birth Year" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "Bloodtyping Number" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "Classification" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "Colour" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "Concieved by AI" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "Dam Tag" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "Fate" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "Fate Date" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "Grade" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "Group Code 1" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "Group Code 2" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "Horn Status" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "Implanted by ET" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "Left Ear Tattoo" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "Note" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "Prefix" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "Right Ear Tattoo" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "Sire Tag" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "Suffix" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "Tail Tag" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "Tattoo" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "Eye Pigment (Left)" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "Eye Pigment (Right)" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "Breed Code" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "Spare4" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "Spare5" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "Mob" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "Rego Status" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "Rego Date" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "DefaultID" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "Owner" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "Breeder" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "By IVF" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "Implant Date" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
            If dgvCol.HeaderText = "Lot No" Then
                TotalAnymoreAnimalDataCnt += 1
            End If
        Next

        'Here, we will need to take a look at wheather these are newly imported, diamond fields, or existing fields/custom.
        If AnimalTagCnt > 0 And TotalAnymoreAnimalDataCnt > 0 Then

            Dim dv As DataView = New DataView(ProcTable) : Dim strRowFilter As String
            ' Only rows whose Animal Tag is non-empty are counted. The other animal columns
            ' counted above are not checked row by row.
            strRowFilter = "[Animal Tag] <> ''"
            dv.RowFilter = strRowFilter
            Dim AnimalData As Integer
            ' The count is taken before the view is disposed, and the view is not used after that.
            AnimalData = dv.Count
            dv.Dispose()

            Return AnimalData
        End If

        Return 0
    End Function

    ''' <summary>
    ''' This function is called when a user wishes to my a batch import of animal importing into the system, it will return the number of animals to be imported.
    ''' </summary>
    Private Function CheckForAnimalSales() As Integer
        'Here we want to determine what if any animals we are loading from this sheet in the main placement 'Animal Data' and check that their columns have data.
        'There are some cases where we should be able to blank out data but for now.
        Dim HasAnimal_Tag, HasAnimal_EID As Boolean
        HasAnimal_Tag = False
        HasAnimal_EID = False
        Dim AnimalTagCnt As Integer = 0
        For Each dgvCol As DataGridViewColumn In dgvSampleFile.Columns
            If dgvCol.HeaderText = "Animal Tag" Then
                HasAnimal_Tag = True
                If HasAnimal_EID = False Then
                    AnimalTagCnt += 1
                End If
            End If
            If dgvCol.HeaderText = "Elect ID (EID)" Then
                HasAnimal_EID = True
                If HasAnimal_Tag = False Then
                    AnimalTagCnt += 1
                End If
            End If
            If dgvCol.HeaderText = "Sale Date" Then
                AnimalTagCnt += 1
            End If
        Next

        ' The tag and EID columns add only one to the count between them, because whichever comes
        ' second sees the other's flag already set. So Animal Tag + Elect ID (EID) + Sale Date
        ' gives 1 + 0 + 1 = 2, and the sale date column is needed to reach the threshold.
        If AnimalTagCnt >= 2 Then

            'Here, we will need to take a look at wheather these are newly imported, diamond fields, or existing fields/custom.
            Dim dv As DataView = New DataView(ProcTable) : Dim strRowFilter As String
            If HasAnimal_Tag = True And HasAnimal_EID = True Then
                ' With both ID columns present, a row counts if either identifier is filled, as
                ' long as the sale date is also filled.
                strRowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Sale Date] <> ''"
            ElseIf HasAnimal_Tag = True And HasAnimal_EID = False Then
                strRowFilter = "[Animal Tag] <> '' and [Sale Date] <> ''"
            ElseIf HasAnimal_EID = True And HasAnimal_Tag = False Then
                strRowFilter = "[Elect ID (EID)] <> '' and [Sale Date] <> ''"
            End If
            ' The filter names ProcTable columns, so ProcTable must hold columns named exactly as
            ' the grid headers checked above, or setting the filter fails.
            dv.RowFilter = strRowFilter
            Dim AnimalSaleData As Integer
            AnimalSaleData = dv.Count
            dv.Dispose()

            Return AnimalSaleData
        End If

        Return 0
    End Function

    ''' <summary>
    ''' This function is called when a user wishes to my a batch import of animal importing into the system, it will return the number of animals to be imported.
    ''' </summary>
    Private Function CheckForAnimalPurchases() As Integer
        'Here we want to determine what if any animals we are loading from this sheet in the main placement 'Animal Data' and check that their columns have data.
        'There are some cases where we should be able to blank out data but for now.
        Dim HasAnimal_Tag, HasAnimal_EID As Boolean
        HasAnimal_Tag = False
        HasAnimal_EID = False
        Dim AnimalTagCnt As Integer = 0
        For Each dgvCol As DataGridViewColumn In dgvSampleFile.Columns
            If dgvCol.HeaderText = "Animal Tag" Then
                HasAnimal_Tag = True
                If HasAnimal_EID = False Then
                    AnimalTagCnt += 1
                End If
            End If
            If dgvCol.HeaderText = "Elect ID (EID)" Then
                HasAnimal_EID = True
                If HasAnimal_Tag = False Then
                    AnimalTagCnt += 1
                End If
            End If
            If dgvCol.HeaderText = "Purchase Date" Then
                AnimalTagCnt += 1
            End If
        Next

        ' The ID columns count once between them, so reaching 2 here takes an Animal Tag or EID
        ' column together with a Purchase Date column.
        If AnimalTagCnt >= 2 Then

            'Here, we will need to take a look at wheather these are newly imported, diamond fields, or existing fields/custom.
            Dim dv As DataView = New DataView(ProcTable) : Dim strRowFilter As String
            If HasAnimal_Tag = True And HasAnimal_EID = True Then
                ' A row qualifies on either identifier, but only when its purchase date is filled.
                strRowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Purchase Date] <> ''"
            ElseIf HasAnimal_Tag = True And HasAnimal_EID = False Then
                strRowFilter = "[Animal Tag] <> '' and [Purchase Date] <> ''"
            ElseIf HasAnimal_EID = True And HasAnimal_Tag = False Then
                strRowFilter = "[Elect ID (EID)] <> '' and [Purchase Date] <> ''"
            End If
            dv.RowFilter = strRowFilter
            Dim AnimalPurchaseData As Integer
            AnimalPurchaseData = dv.Count
            dv.Dispose()

            Return AnimalPurchaseData
        End If

        Return 0
    End Function

    ''' <summary>
    ''' This function is called when a user wishes to my a batch import of animal importing into the system, it will return the number of animals to be imported.
    ''' </summary>
    Private Function CheckForAnimalNote() As Integer
        'Here we want to determine what if any animals we are loading from this sheet in the main placement 'Animal Data' and check that their columns have data.
        'There are some cases where we should be able to blank out data but for now.
        Dim HasAnimal_Tag, HasAnimal_EID As Boolean
        HasAnimal_Tag = False
        HasAnimal_EID = False
        Dim AnimalTagCnt As Integer = 0
        For Each dgvCol As DataGridViewColumn In dgvSampleFile.Columns
            If dgvCol.HeaderText = "Animal Tag" Then
                HasAnimal_Tag = True
                If HasAnimal_EID = False Then
                    AnimalTagCnt += 1
                End If
            End If
            If dgvCol.HeaderText = "Elect ID (EID)" Then
                HasAnimal_EID = True
                If HasAnimal_Tag = False Then
                    AnimalTagCnt += 1
                End If
            End If
            If dgvCol.HeaderText = "Animal Note" Then
                AnimalTagCnt += 1
            End If
            If dgvCol.HeaderText = "Date of Note" Then
                AnimalTagCnt += 1
            End If
        Next

        ' One identifier plus both note columns is needed. For example, Elect ID (EID) + Animal
        ' Note + Date of Note gives 1 + 1 + 1 = 3, while a sheet without a date column stops at 2
        ' and returns 0.
        If AnimalTagCnt >= 3 Then

            'Here, we will need to take a look at wheather these are newly imported, diamond fields, or existing fields/custom.
            Dim dv As DataView = New DataView(ProcTable) : Dim strRowFilter As String
            If HasAnimal_Tag = True And HasAnimal_EID = True Then
                ' A note row is counted only when it has an identifier, the note text and the note
                ' date all filled.
                strRowFilter = "([Animal Tag] <> '' or [Elect ID (EID)] <> '') and [Animal Note] <> '' and [Date of Note] <> ''"
            ElseIf HasAnimal_Tag = True And HasAnimal_EID = False Then
                strRowFilter = "[Animal Tag] <> '' and [Animal Note] <> '' and [Date of Note] <> ''"
            ElseIf HasAnimal_EID = True And HasAnimal_Tag = False Then
                strRowFilter = "[Elect ID (EID)] <> '' and [Animal Note] <> '' and [Date of Note] <> ''"
            End If
            dv.RowFilter = strRowFilter
            Dim AnimalNoteData As Integer
            AnimalNoteData = dv.Count
            dv.Dispose()

            Return AnimalNoteData
        End If

        Return 0
    End Function

End Class
