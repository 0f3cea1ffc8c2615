''' <summary>
''' Holds one animal move and renders it as an AnimalMovement comma-separated row.
''' ReturnSBImportLine writes EID in column 5, then AnimalTag, then the destination, then the move
''' date normalised by setDate, and pads the gaps with PrintComma.
''' </summary>
Public Class clImportMovements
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
    Private _MovementDate As String
    Public Property MovementDate() As String
        Get
            Return _MovementDate
        End Get
        Set(ByVal Value As String)
            _MovementDate = Value
        End Set
    End Property
    Private _MovedToLocation As String
    Public Property MovedToLocation() As String
        Get
            Return _MovedToLocation
        End Get
        Set(ByVal Value As String)
            _MovedToLocation = Value
        End Set
    End Property
    Public Function ReturnSBImportLine() As String
        Dim txt As String
        txt = "AnimalMovement,"
        ' Only three empty columns follow the record type here, so EID is column 5, ahead of
        ' AnimalTag in column 6.
        txt &= PrintComma(3)
        txt &= EID & ","
        txt &= AnimalTag & ","
        txt &= MovedToLocation & ","
        txt &= setDate(MovementDate) & ","
        ' Two trailing empty columns bring the row to 10 commas.
        txt &= PrintComma(2)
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
    ''' Rewrites a parsable date text in the current culture's short date pattern. An empty, unset
    ''' or unparsable value gives an empty column because every exception is caught and ignored.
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
