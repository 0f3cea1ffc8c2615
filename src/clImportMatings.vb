''' <summary>
''' Holds one mating record as text properties and renders it as a Mating comma-separated row.
''' ReturnSBImportLine places each property at a fixed column, fills the gaps with PrintComma and
''' sends the two date properties through setDate. That call rewrites a parsable date in the current
''' culture's short format and turns anything else into an empty column. All other values pass
''' through verbatim, so the caller must supply them already in the form the target columns expect.
''' </summary>
Public Class clImportMatings
    Private _DamTag As String
    Public Property DamTag() As String
        Get
            Return _DamTag
        End Get
        Set(ByVal Value As String)
            _DamTag = Value
        End Set
    End Property
    Private _SireTag As String
    Public Property SireTag() As String
        Get
            Return _SireTag
        End Get
        Set(ByVal Value As String)
            _SireTag = Value
        End Set
    End Property
    Private _MatingDate As String
    Public Property MatingDate() As String
        Get
            Return _MatingDate
        End Get
        Set(ByVal Value As String)
            _MatingDate = Value
        End Set
    End Property
    Private _MatingStatus As String
    Public Property MatingStatus() As String
        Get
            Return _MatingStatus
        End Get
        Set(ByVal Value As String)
            _MatingStatus = Value
        End Set
    End Property
    Private _EmbryoID As String
    Public Property EmbryoID() As String
        Get
            Return _EmbryoID
        End Get
        Set(ByVal Value As String)
            _EmbryoID = Value
        End Set
    End Property
    Private _NumberInBirth As String
    Public Property NumberInBirth() As String
        Get
            Return _NumberInBirth
        End Get
        Set(ByVal Value As String)
            _NumberInBirth = Value
        End Set
    End Property
    Private _MatingOutDate As String
    Public Property MatingOutDate() As String
        Get
            Return _MatingOutDate
        End Get
        Set(ByVal Value As String)
            _MatingOutDate = Value
        End Set
    End Property
    Private _DonorDam As String
    Public Property DonorDam() As String
        Get
            Return _DonorDam
        End Get
        Set(ByVal Value As String)
            _DonorDam = Value
        End Set
    End Property
    Private _SireCertificate As String
    Public Property SireCertificate() As String
        Get
            Return _SireCertificate
        End Get
        Set(ByVal Value As String)
            _SireCertificate = Value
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
    Private _MatingOutComeCode As String
    Public Property MatingOutComeCode() As String
        Get
            Return _MatingOutComeCode
        End Get
        Set(ByVal Value As String)
            _MatingOutComeCode = Value
        End Set
    End Property
    Private _CalvingEase As String
    Public Property CalvingEase() As String
        Get
            Return _CalvingEase
        End Get
        Set(ByVal Value As String)
            _CalvingEase = Value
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
    Private _AIProgramCode As String
    Public Property AIProgramCode() As String
        Get
            Return _AIProgramCode
        End Get
        Set(ByVal Value As String)
            _AIProgramCode = Value
        End Set
    End Property
    Private _AIBatch As String
    Public Property AIBatch() As String
        Get
            Return _AIBatch
        End Get
        Set(ByVal Value As String)
            _AIBatch = Value
        End Set
    End Property
    Private _StrawsUsed As String
    Public Property StrawsUsed() As String
        Get
            Return _StrawsUsed
        End Get
        Set(ByVal Value As String)
            _StrawsUsed = Value
        End Set
    End Property
    Private _CorrectionCode As String
    Public Property CorrectionCode() As String
        Get
            Return _CorrectionCode
        End Get
        Set(ByVal Value As String)
            _CorrectionCode = Value
        End Set
    End Property
    ''' <summary>
    ''' Column layout: 1 Mating, 2 to 7 empty, 8 DamTag, 9 SireTag, 10 MatingDate, 11 MatingStatus,
    ''' 12 EmbryoID, 13 empty, 14 NumberInBirth, 15 to 25 empty, and 26 MatingOutDate. Columns 27 to
    ''' 36 hold DonorDam through CorrectionCode, and the row ends with a trailing comma.
    ''' </summary>
    Public Function ReturnSBImportLine() As String
        ' Object with += concatenates through late binding. Because all operands are strings, the
        ' result is ordinary text concatenation.
        Dim txt As Object
        txt = "Mating,"
        ' Six empty columns here, compared with four in most of the other record types, put DamTag
        ' in column 8.
        txt += PrintComma(6)
        txt += DamTag & ","
        txt += SireTag & ","
        ' Only MatingDate and MatingOutDate are reformatted. A date text that cannot be parsed
        ' becomes an empty column instead of stopping the row.
        txt += setDate(MatingDate) & ","
        txt += MatingStatus & ","
        txt += EmbryoID & ","
        txt += PrintComma(1)
        txt += NumberInBirth & ","
        ' This eleven-column gap (15 to 25) means MatingOutDate lands in column 26. Changing the
        ' count shifts every later field.
        txt += PrintComma(11)
        txt += setDate(MatingOutDate) & ","
        txt += DonorDam & ","
        txt += SireCertificate & ","
        txt += PerformanceGroup & ","
        txt += MatingOutComeCode & ","
        txt += CalvingEase & ","
        txt += Comment & ","
        txt += AIProgramCode & ","
        txt += AIBatch & ","
        txt += StrawsUsed & ","
        ' Each value is written unquoted, so a comma inside Comment or any other field would shift
        ' the columns after it.
        txt += CorrectionCode & ","
        Return txt
    End Function

    ''' <summary>
    ''' Emits howmany commas, and each one adds one empty column after a field that already ends
    ''' with its own comma. A count of zero or less returns an empty string.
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
    ''' Converts text with CDate under the current culture and returns its short date form. Any
    ''' exception, including one from an unset value, is swallowed, so the result is an empty string
    ''' rather than an error.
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
