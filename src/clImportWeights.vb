''' <summary>
''' Holds one weighing and renders it as an AnimalPerformance comma-separated row in the same column
''' layout as the trait rows. The trait-code column is fixed to Liveweight, and Weight fills the
''' value column. ReturnSBImportLine reads the properties, normalises the weigh date through setDate
''' and pads the leading gap with PrintComma.
''' </summary>
Public Class clImportWeights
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
    Private _WeighDate As String
    Public Property WeighDate() As String
        Get
            Return _WeighDate
        End Get
        Set(ByVal Value As String)
            _WeighDate = Value
        End Set
    End Property
    Private _Weight As String
    Public Property Weight() As String
        Get
            Return _Weight
        End Get
        Set(ByVal Value As String)
            _Weight = Value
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
    ''' Column layout: 1 AnimalPerformance, 2 to 5 empty, 6 AnimalTag, 7 the constant Liveweight, 8
    ''' ObsCode, 9 WeighDate, 10 Weight, 11 PerformanceGroup, 12 EID and 13 SocietyID, with a
    ''' trailing comma.
    ''' </summary>
    Public Function ReturnSBImportLine() As String
        Dim txt As String
        txt = "AnimalPerformance,"
        txt &= PrintComma(4)
        txt &= AnimalTag & ","
        ' The trait code is written as a fixed literal, so every row from this class is a
        ' liveweight row whatever its other values.
        txt &= "Liveweight,"
        txt &= ObsCode & ","
        txt &= setDate(WeighDate) & ","
        ' Weight is copied as text, with no unit conversion or numeric formatting.
        txt &= Weight & ","
        txt &= PerformanceGroup & ","
        txt &= EID & ","
        txt &= SocietyID & ","
        Return txt
    End Function

    ''' <summary>
    ''' Produces howmany commas, and each adds an empty column after a field already ending in a
    ''' comma. A count below 1 returns an empty string.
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
    ''' Parses with CDate under the current culture and returns the short date form. Any exception,
    ''' including one from an unset value, is swallowed, and the result is an empty string.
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
