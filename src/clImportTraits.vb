''' <summary>
''' Holds one measured trait for an animal and renders it as an AnimalPerformance comma-separated
''' row. ReturnSBImportLine writes AnimalTag, TraitCode, ObsCode, the date normalised by setDate,
''' TraitValue, PerformanceGroup, EID and SocietyID in that fixed order. This is the same column
''' layout the liveweight records use.
''' </summary>
Public Class clImportTraits
    Private _SocietyID As String
    Public Property SocietyID() As String
        Get
            Return _SocietyID
        End Get
        Set(ByVal Value As String)
            _SocietyID = Value
        End Set
    End Property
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
    Private _TraitCode As String
    Public Property TraitCode() As String
        Get
            Return _TraitCode
        End Get
        Set(ByVal Value As String)
            _TraitCode = Value
        End Set
    End Property
    Private _TraitDate As String
    Public Property TraitDate() As String
        Get
            Return _TraitDate
        End Get
        Set(ByVal Value As String)
            _TraitDate = Value
        End Set
    End Property
    Private _TraitValue As String
    Public Property TraitValue() As String
        Get
            Return _TraitValue
        End Get
        Set(ByVal Value As String)
            _TraitValue = Value
        End Set
    End Property
    Private _ObsCode As String
    Public Property ObsCode() As String
        Get
            Return _ObsCode
        End Get
        Set(ByVal Value As String)
            _ObsCode = Value
        End Set
    End Property
    Private _PerformanceGroup As String
    Public Property PerformanceGroup() As String
        Get
            Return _PerformanceGroup
        End Get
        Set(ByVal Value As String)
            _PerformanceGroup = Value
        End Set
    End Property
    ''' <summary>
    ''' Column layout: 1 AnimalPerformance, 2 to 5 empty, 6 AnimalTag, 7 TraitCode, 8 ObsCode, 9
    ''' TraitDate, 10 TraitValue, 11 PerformanceGroup, 12 EID and 13 SocietyID, with a trailing
    ''' comma. The trait code in column 7 says what the value in column 10 measures.
    ''' </summary>
    Public Function ReturnSBImportLine() As String
        Dim txt As String
        txt = "AnimalPerformance,"
        txt &= PrintComma(4)
        txt &= AnimalTag & ","
        txt &= TraitCode & ","
        txt &= ObsCode & ","
        ' A date that CDate cannot read under the current culture becomes an empty column 9 and
        ' does not stop the row.
        txt &= setDate(TraitDate) & ","
        ' TraitValue is written as held, without numeric checks or formatting.
        txt &= TraitValue & ","
        txt &= PerformanceGroup & ","
        txt &= EID & ","
        txt &= SocietyID & ","
        Return txt
    End Function

    ''' <summary>
    ''' Returns howmany commas, one empty column each after a comma-terminated field. Zero or less
    ''' returns an empty string.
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
    ''' Reformats a parsable date to the current culture's short pattern. Every exception, such as
    ''' one from an empty or unset value, is ignored, and the result is then an empty string.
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
