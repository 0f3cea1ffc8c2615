''' <summary>
''' One mapped column of a template: the grid column's index and the field name it is mapped to.
''' </summary>
Public Class clColumnMapping

#Region "Constructors"
    Public Sub New(ByVal nColumnNo As Integer, ByVal nColumnMappedTo As String)
        ColumnNo = nColumnNo
        ColumnMappedTo = nColumnMappedTo
    End Sub
#End Region

#Region "Properties"
    Private _ColumnNo As Integer
    Public Property ColumnNo() As Integer
        Get
            Return _ColumnNo
        End Get
        Set(ByVal value As Integer)
            _ColumnNo = value
        End Set
    End Property

    Private _ColumnMappedTo As String
    Public Property ColumnMappedTo() As String
        Get
            Return _ColumnMappedTo
        End Get
        Set(ByVal value As String)
            _ColumnMappedTo = value
        End Set
    End Property
#End Region

End Class
