''' <summary>
''' Module-level settings shared across the whole process. Each property holds a single value that
''' any caller can read or overwrite. SplitFields serves both readers of delimited files.
''' </summary>
Module modGlobal
    ''' <summary>
    ''' Defaults to False until set.
    ''' </summary>
    Private _ValResult As Boolean
    Public Property ValResult() As Boolean
        Get
            Return _ValResult
        End Get
        Set(ByVal Value As Boolean)
            _ValResult = Value
        End Set
    End Property

    Private _DateColtoAdd As String
    Public Property DateColtoAdd() As String
        Get
            Return _DateColtoAdd
        End Get
        Set(ByVal Value As String)
            _DateColtoAdd = Value
        End Set
    End Property
    Private _DateToAdd As String
    Public Property DateToAdd() As String
        Get
            Return _DateToAdd
        End Get
        Set(ByVal Value As String)
            _DateToAdd = Value
        End Set
    End Property
    Private _CodeToAdd As String
    Public Property CodeToAdd() As String
        Get
            Return _CodeToAdd
        End Get
        Set(ByVal Value As String)
            _CodeToAdd = Value
        End Set
    End Property
    Private _TypeofCodeToAdd As String
    Public Property TypeofCodeToAdd() As String
        Get
            Return _TypeofCodeToAdd
        End Get
        Set(ByVal Value As String)
            _TypeofCodeToAdd = Value
        End Set
    End Property
    Private _OutputFileName As String
    Public Property OutputFileName() As String
        Get
            Return _OutputFileName
        End Get
        Set(ByVal Value As String)
            _OutputFileName = Value
        End Set
    End Property
    Private _InputFileName As String
    Public Property InputFileName() As String
        Get
            Return _InputFileName
        End Get
        Set(ByVal Value As String)
            _InputFileName = Value
        End Set
    End Property
    Private _NTN As String
    ''' <summary>
    ''' Declared without a type, so the property is an Object. An assigned value is converted to
    ''' String to fit _NTN, and a value that cannot be converted raises an error at the assignment.
    ''' </summary>
    Public Property NewTemplateName()
        Get
            Return _NTN
        End Get
        Set(ByVal Value)
            _NTN = Value
        End Set
    End Property
    Private _NTD As String
    ''' <summary>
    ''' Works the same way as NewTemplateName: untyped, but stored as a String in _NTD.
    ''' </summary>
    Public Property NewTemplateDesc()
        Get
            Return _NTD
        End Get
        Set(ByVal Value)
            _NTD = Value
        End Set
    End Property
    ''' <summary>
    ''' Defaults to False until set.
    ''' </summary>
    Private _CalledFromHerdMASTER As Boolean
    Public Property CalledFromHerdMASTER() As Boolean
        Get
            Return _CalledFromHerdMASTER
        End Get
        Set(ByVal Value As Boolean)
            _CalledFromHerdMASTER = Value
        End Set
    End Property

    ''' <summary>
    ''' Splits a line of a delimited file at each delimiter that stands outside a pair of text
    ''' qualifiers, so 1,"Smith, J",3 gives 1, "Smith, J" and 3. The qualifiers are kept for the
    ''' caller to strip; with no qualifier this is a plain Split.
    ''' </summary>
    Public Function SplitFields(ByVal Line As String, ByVal Delimiter As Char, ByVal Qualifier As String) As String()
        Dim Fields As New List(Of String)
        Dim Start As Integer = 0
        Dim Quoted As Boolean = False
        For i As Integer = 0 To Line.Length - 1
            If Qualifier.Length > 0 AndAlso Line(i) = Qualifier(0) Then
                Quoted = Not Quoted
            ElseIf Line(i) = Delimiter AndAlso Not Quoted Then
                Fields.Add(Line.Substring(Start, i - Start))
                Start = i + 1
            End If
        Next
        Fields.Add(Line.Substring(Start))
        Return Fields.ToArray
    End Function

End Module
