''' <summary>
''' Links an animal to a named worksheet and renders that link as a comma-separated line starting
''' with Worksheet. Callers set EID, WorksheetName and AnimalTag, then call ReturnSBImportLine.
''' </summary>
Public Class clImportAnimalWorksheet
    Private _AnimalTag As String
    Private _EID As String
    Private _WorksheetName As String
    ''' <summary>
    ''' Only assigned here and never changed, so every line carries A in column 7.
    ''' </summary>
    Private Type As String = "A"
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
    Property WorksheetName() As String
        Set(ByVal value As String)
            _WorksheetName = value
        End Set
        Get
            Return _WorksheetName
        End Get
    End Property
    Function ReturnSBImportLine() As String
        Dim SBLine = "Worksheet" & ","
        SBLine += PrintComma(3)
        SBLine += EID & ","
        SBLine += WorksheetName & ","
        SBLine += AnimalTag & ","
        SBLine += Type & ","
        ' Together with the comma after Type, this leaves an empty column 8, so the line ends in
        ' two commas.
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
End Class
