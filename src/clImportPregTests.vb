''' <summary>
''' Holds one pregnancy test result and renders it as an AnimalPregTest comma-separated row.
''' ReturnSBImportLine writes the properties in a fixed column order that differs from their
''' declaration order. Condition and WetDry come before WeeksPregnent, Result and Tester. Only the
''' test date passes through setDate, and the other values are copied verbatim.
''' </summary>
Public Class clImportPregTests
    Private _AnimalTag As String
    Public Property AnimalTag() As String
        Get
            Return _AnimalTag
        End Get
        Set(ByVal Value As String)
            _AnimalTag = Value
        End Set
    End Property
    Private _PregTest_Date As String
    Public Property PregTest_Date() As String
        Get
            Return _PregTest_Date
        End Get
        Set(ByVal Value As String)
            _PregTest_Date = Value
        End Set
    End Property
    Private _PregTest_Result As String
    Public Property PregTest_Result() As String
        Get
            Return _PregTest_Result
        End Get
        Set(ByVal Value As String)
            _PregTest_Result = Value
        End Set
    End Property
    Private _PregTest_WetDry As String
    Public Property PregTest_WetDry() As String
        Get
            Return _PregTest_WetDry
        End Get
        Set(ByVal Value As String)
            _PregTest_WetDry = Value
        End Set
    End Property
    Private _WeeksPregnent As String
    Public Property WeeksPregnent() As String
        Get
            Return _WeeksPregnent
        End Get
        Set(ByVal Value As String)
            _WeeksPregnent = Value
        End Set
    End Property
    Private _PregTest_Tester As String
    Public Property PregTest_Tester() As String
        Get
            Return _PregTest_Tester
        End Get
        Set(ByVal Value As String)
            _PregTest_Tester = Value
        End Set
    End Property
    Private _PregTest_Condition As String
    Public Property PregTest_Condition() As String
        Get
            Return _PregTest_Condition
        End Get
        Set(ByVal Value As String)
            _PregTest_Condition = Value
        End Set
    End Property
    ''' <summary>
    ''' Column layout: 1 AnimalPregTest, 2 to 5 empty, 6 AnimalTag, 7 test date, 8 Condition, 9
    ''' WetDry, 10 WeeksPregnent, 11 Result and 12 Tester, followed by a trailing comma. Moving a
    ''' line changes which column the target reads the value from.
    ''' </summary>
    Public Function ReturnSBImportLine() As String
        Dim txt As String
        txt = "AnimalPregTest,"
        txt &= PrintComma(4)
        txt &= AnimalTag & ","
        ' A date that CDate cannot parse under the current culture produces an empty column 7, and
        ' the rest of the row is still written.
        txt &= setDate(PregTest_Date) & ","
        txt &= PregTest_Condition & ","
        txt &= PregTest_WetDry & ","
        txt &= WeeksPregnent & ","
        txt &= PregTest_Result & ","
        txt &= PregTest_Tester & ","
        Return txt
    End Function

    ''' <summary>
    ''' Returns howmany commas, so each one adds an empty column after a comma-terminated field.
    ''' Zero or a negative count returns an empty string.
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
    ''' Parses with CDate under the current culture and reformats to the short date pattern. Any
    ''' failure, including an unset value, is caught silently and yields an empty string.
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
