''' <summary>
''' Holds one animal treatment and renders it as an AnimalTreatment comma-separated row.
''' ReturnSBImportLine places EID before AnimalTag, normalises the treatment date with setDate and
''' separates the groups of fields with empty columns from PrintComma. Dose and TotalCost are kept
''' as text and written as given, with no numeric parsing or formatting.
''' </summary>
Public Class clImportProcedures
    Private _AnimalTag As String
    Public Property AnimalTag() As String
        Get
            Return _AnimalTag
        End Get
        Set(ByVal Value As String)
            _AnimalTag = Value
        End Set
    End Property
    Private _EID As String
    Public Property EID() As String
        Get
            Return _EID
        End Get
        Set(ByVal Value As String)
            _EID = Value
        End Set
    End Property
    Private _Treatment As String
    Public Property Treatment() As String
        Get
            Return _Treatment
        End Get
        Set(ByVal Value As String)
            _Treatment = Value
        End Set
    End Property
    Private _TreatmentDate As String
    Public Property TreatmentDate() As String
        Get
            Return _TreatmentDate
        End Get
        Set(ByVal Value As String)
            _TreatmentDate = Value
        End Set
    End Property
    Private _Dose As String
    Public Property Dose() As String
        Get
            Return _Dose
        End Get
        Set(ByVal Value As String)
            _Dose = Value
        End Set
    End Property
    Private _TotalCost As String
    Public Property TotalCost() As String
        Get
            Return _TotalCost
        End Get
        Set(ByVal Value As String)
            _TotalCost = Value
        End Set
    End Property
    Private _BatchNumber As String
    Public Property BatchNumber() As String
        Get
            Return _BatchNumber
        End Get
        Set(ByVal Value As String)
            _BatchNumber = Value
        End Set
    End Property
    Private _Comment As String
    Public Property Comment() As String
        Get
            Return _Comment
        End Get
        Set(ByVal Value As String)
            _Comment = Value
        End Set
    End Property
    ''' <summary>
    ''' Column layout: 1 AnimalTreatment, 2 to 5 empty, 6 EID, 7 AnimalTag, 8 date, 9 empty, 10
    ''' Treatment, 11 to 13 empty, 14 Dose, 15 TotalCost, 16 BatchNumber and 17 Comment. This gives
    ''' 16 commas.
    ''' </summary>
    Public Function ReturnSBImportLine() As String
        Dim txt As String
        txt = "AnimalTreatment,"
        txt &= PrintComma(4)
        txt &= EID & ","
        txt &= AnimalTag & ","
        txt &= setDate(TreatmentDate) & ","
        txt &= PrintComma(1)
        txt &= Treatment & ","
        ' Three empty columns (11 to 13) separate Treatment from Dose.
        txt &= PrintComma(3)
        txt &= Dose & ","
        txt &= TotalCost & ","
        txt &= BatchNumber & ","
        ' Comment is the last column and takes no trailing comma, unlike most other record types
        ' here. Because it is unquoted, a comma inside it would add extra columns at the end of
        ' the row.
        txt &= Comment
        Return txt
    End Function

    ''' <summary>
    ''' Gives howmany commas, and each adds one empty column after a field that already ends in a
    ''' comma. A count below 1 gives an empty string.
    ''' </summary>
    Private Function PrintComma(ByVal howmany As Integer) As String
        Dim txt As String = ""
        Dim pointer As Integer = 0
        For pointer = 1 To howmany
            txt &= ","
        Next
        Return txt
    End Function
    ''' <summary>
    ''' Parses the text with CDate in the current culture and returns its short date form. Empty,
    ''' unset or unparsable input is swallowed by the catch and returns an empty string.
    ''' </summary>
    Private Function setDate(ByVal indate) As String
        Dim strdate As String = ""
        Try
            If indate.Length > 0 Then
                strdate = CDate(indate).ToShortDateString
            End If
        Catch ex As Exception
        End Try
        Return strdate
    End Function
End Class
