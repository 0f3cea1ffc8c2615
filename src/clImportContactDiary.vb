''' <summary>
''' Holds one dated note about a client and renders it as a ClientNote comma-separated row.
''' ReturnSBImportLine puts ClientCode in column 6 and the note date in column 8 after normalising
''' it through setDate, with the note text in column 9.
''' </summary>
Public Class clImportContactDiary
    Private _ClientCode As String
    Public Property ClientCode() As String
        Get
            Return _ClientCode
        End Get
        Set(ByVal Value As String)
            _ClientCode = Value
        End Set
    End Property
    Private _DateofNote As String
    Public Property DateofNote() As String
        Get
            Return _DateofNote
        End Get
        Set(ByVal Value As String)
            _DateofNote = Value
        End Set
    End Property
    Private _Note As String
    Public Property Note() As String
        Get
            Return _Note
        End Get
        Set(ByVal Value As String)
            _Note = Value
        End Set
    End Property
    Public Function ReturnSBImportLine() As String
        ' Declared as Object, so += concatenates through late binding. Because every operand is
        ' text, the result is the same string concatenation that & would give.
        Dim txt As Object
        txt = "ClientNote,"
        txt += PrintComma(4)
        txt += ClientCode & ","
        txt += PrintComma(1)
        txt += setDate(DateofNote) & ","
        txt += Note & ","
        ' Three trailing empty columns follow the note, which gives 12 commas in all, and the row
        ' ends with a comma.
        txt += PrintComma(3)
        Return txt
    End Function

    Private Function PrintComma(ByVal howmany As Integer) As String
        Dim txt As String = ""
        Dim pointer As Integer = 0
        For pointer = 1 To howmany
            txt &= ","
        Next
        Return txt
    End Function
    ''' <summary>
    ''' Parses the text with CDate, which uses the current culture, and rewrites it in that
    ''' culture's short date pattern. A value that is empty, unset or unparsable raises no error:
    ''' the exception is swallowed and an empty column is written instead.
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
