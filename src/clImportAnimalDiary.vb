''' <summary>
''' Holds one note about an animal as text and renders it as a comma-separated line starting with
''' AnimalNote. Callers set the four properties and then call ReturnSBImportLine, which formats the
''' note date through setDate and leaves empty columns where this record carries no data.
''' </summary>
Public Class clImportAnimalDiary
    Private _AnimalTag As String
    Private _EID As String
    Private _DateofNote As String
    Private _Note As String
    Property AnimalTag() As String
        Set(ByVal value As String)
            _AnimalTag = value
        End Set
        Get
            Return _AnimalTag
        End Get
    End Property
    Property EID() As String
        Set(ByVal value As String)
            _EID = value
        End Set
        Get
            Return _EID
        End Get
    End Property
    Property DateofNote() As String
        Set(ByVal value As String)
            _DateofNote = value
        End Set
        Get
            Return _DateofNote
        End Get
    End Property
    Property Note() As String
        Set(ByVal value As String)
            _Note = value
        End Set
        Get
            Return _Note
        End Get
    End Property
    ''' <summary>
    ''' Columns counted from zero are: AnimalNote, then three empties, EID at 4, AnimalTag at 5, the
    ''' date at 6, two empties, and Note at 9. The comma after Note plus PrintComma(1) leave empty
    ''' columns 10 and 11, so the line ends in two commas.
    ''' </summary>
    Function ReturnSBImportLine() As String
        Dim SBLine = "AnimalNote" & ","
        SBLine += PrintComma(3)
        SBLine += EID & ","
        SBLine += AnimalTag & ","
        SBLine += setDate(DateofNote) & ","
        SBLine += PrintComma(2)
        SBLine += Note & ","
        SBLine += PrintComma(1)
        Return SBLine
    End Function
    Private Function PrintComma(ByVal howmany As Integer) As String
        Dim strComma As String = ""
        Dim y As Integer = 0
        For y = 1 To howmany
            strComma &= ","
        Next
        Return strComma
    End Function
    Private Function setDate(ByVal indate) As String
        Dim retDate As String = ""
        Try
            If indate.Length > 0 Then
                retDate = CDate(indate).ToShortDateString
            End If
        Catch ex As Exception

        End Try
        Return retDate
    End Function
End Class
