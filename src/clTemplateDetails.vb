''' <summary>
''' Holds one import template's settings and column mappings, and stores them in Templates.xml in
''' the application's Data folder, shaped by the TTH_XML.xsd schema. Every method builds a new
''' DataSet, reads the schema and then the XML, changes rows, and writes the whole file back, so no
''' data is cached between calls. Table 0 has one row per template, found by GUID. Table 1 holds
''' mapping rows of template GUID, column number and mapped-to value, linked by FT_GUID. The GUID
''' constructor loads a stored template, while the full constructor assigns every property and then
''' calls AddRow, so it saves a new template at once.
''' </summary>
Public Class clTemplateDetails

#Region "Constructors"
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Fills the properties from the store. If no row has this GUID, they keep their default
    ''' values.
    ''' </summary>
    Public Sub New(ByVal TempDetailsGUID As Guid)
        LoadDetails(TempDetailsGUID)
    End Sub

    ''' <summary>
    ''' The template is written to the store before the constructor returns. A Nothing
    ''' nColumnMappings saves only the template row.
    ''' </summary>
    Public Sub New(ByVal nGID As Guid, ByVal nName As String, ByVal nDesc As String, ByVal nFormat As FileFormat, ByVal nRowDelimiter As String, ByVal nTextQualifier As String, ByVal nSkipFirstRow As Boolean, ByVal nAddSpaceToEIDs As Boolean, ByVal nSkipAdditionalRows As Integer, ByVal nSheetName As String, ByVal nColumnMappings() As clColumnMapping)
        GID = nGID
        Name = nName
        Desc = nDesc
        Format = nFormat
        RowDelimiter = nRowDelimiter
        TextQualifier = nTextQualifier
        SkipFirstRow = nSkipFirstRow
        SkipAdditionalRows = nSkipAdditionalRows
        AddSpaceToEIDs = nAddSpaceToEIDs
        SheetName = nSheetName
        ColumnMappings = nColumnMappings
        AddRow()
    End Sub
#End Region

#Region "Properties"
    Private _GID As Guid
    Public Property GID() As Guid
        Get
            Return _GID
        End Get
        Set(ByVal value As Guid)
            _GID = value
        End Set
    End Property

    Private _Name As String
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal value As String)
            _Name = value
        End Set
    End Property

    Private _Desc As String
    Public Property Desc() As String
        Get
            Return _Desc
        End Get
        Set(ByVal value As String)
            _Desc = value
        End Set
    End Property

    Private _Format As FileFormat
    Public Property Format() As FileFormat
        Get
            Return _Format
        End Get
        Set(ByVal value As FileFormat)
            _Format = value
        End Set
    End Property

    Private _RowDelimiter As String
    Public Property RowDelimiter() As String
        Get
            Return _RowDelimiter
        End Get
        Set(ByVal value As String)
            _RowDelimiter = value
        End Set
    End Property

    Private _TextQualifier As String
    Public Property TextQualifier() As String
        Get
            Return _TextQualifier
        End Get
        Set(ByVal value As String)
            _TextQualifier = value
        End Set
    End Property

    Private _SkipFirstRow As Boolean
    ''' <summary>
    ''' Stored as a Boolean but exposed as a String. The getter returns "True" or "False", and the
    ''' setter uses CBool, so "1" reads back as "True" and a value like "yes" throws
    ''' InvalidCastException.
    ''' </summary>
    Public Property SkipFirstRow() As String
        Get
            Return CStr(_SkipFirstRow)
        End Get
        Set(ByVal value As String)
            _SkipFirstRow = CBool(value)
        End Set
    End Property

    Private _SkipAddRows As Integer
    Public Property SkipAdditionalRows() As Integer
        Get
            Return _SkipAddRows
        End Get
        Set(ByVal value As Integer)
            _SkipAddRows = value
        End Set
    End Property

    Private _AddSpaceToEIDs As Boolean
    Public Property AddSpaceToEIDs() As Boolean
        Get
            Return _AddSpaceToEIDs
        End Get
        Set(ByVal value As Boolean)
            _AddSpaceToEIDs = value
        End Set
    End Property

    Private _SheetName As String
    Public Property SheetName() As String
        Get
            Return _SheetName
        End Get
        Set(ByVal value As String)
            _SheetName = value
        End Set
    End Property

    ''' <summary>
    ''' AddRow and SaveChanges treat Nothing as "no mappings to write". LoadDetails sets an empty
    ''' array when a template has no mapping rows.
    ''' </summary>
    Private _ColumnMappings() As clColumnMapping
    Public Property ColumnMappings() As clColumnMapping()
        Get
            Return _ColumnMappings
        End Get
        Set(ByVal value As clColumnMapping())
            _ColumnMappings = value
        End Set
    End Property
#End Region

#Region "Sub-Routines"
    ''' <summary>
    ''' Any failure reading Templates.xml is ignored, so a missing file leaves empty tables, Find
    ''' returns Nothing, and the properties stay at their defaults. Rows.Find depends on the schema
    ''' declaring a primary key on table 0.
    ''' </summary>
    Private Sub LoadDetails(ByVal TempGID As Guid)
        Dim TT_DS As New DataSet
        With TT_DS
            Dim dr As DataRow

            .Tables.Clear()
            Try
                ' The schema is read first so that table shapes, column types and the key come
                ' from the XSD instead of being inferred from the XML.
                .ReadXmlSchema(My.Application.Info.DirectoryPath & "\Data\TTH_XML.xsd")
                Try
                    .ReadXml(My.Application.Info.DirectoryPath & "\Data\Templates.xml")
                Catch ex As Exception
                End Try

                dr = .Tables(0).Rows.Find(TempGID)
                If dr IsNot Nothing Then
                    Name = dr(1)
                    Desc = dr(2)
                    ' The format column is compared as text, so any value other than "Delimited"
                    ' or "Excel", including a numeric one, loads as FixedWidth.
                    If dr(3).ToString = "Delimited" Then
                        Format = FileFormat.Delimited
                    ElseIf dr(3).ToString = "Excel" Then
                        Format = FileFormat.Excel
                    Else
                        Format = FileFormat.FixedWidth
                    End If
                    RowDelimiter = dr(4)
                    TextQualifier = dr(5)
                    SkipFirstRow = dr(6)
                    AddSpaceToEIDs = dr(7)
                    SkipAdditionalRows = dr(8)
                    ' A DBNull cell is not Nothing, but its ToString is "", so it also falls back
                    ' to "Sheet1".
                    If dr(9) IsNot Nothing AndAlso dr(9).ToString.Length > 0 Then
                        SheetName = CStr(dr(9))
                    Else
                        SheetName = "Sheet1"
                    End If

                    'This need to point to the column mapping datatable and grab all the rows that are mapped to the current template
                    Dim TCM_DV As New DataView(.Tables(1))
                    ' Matches FT_GUID against the GUID's default string form, for example
                    ' "0f8fad5b-d9cb-469f-a165-70867728950e". Stored values must use that same
                    ' form to match.
                    TCM_DV.RowFilter = "FT_GUID = '" & TempGID.ToString & "'"
                    Dim TCM_DT As DataTable = TCM_DV.ToTable
                    Dim CMs() As clColumnMapping
                    ' With zero matching rows this is ReDim CMs(-1), which gives an empty array
                    ' rather than Nothing.
                    ReDim CMs(TCM_DT.Rows.Count - 1)
                    Dim i As Integer = 0
                    For Each tdr As DataRow In TCM_DT.Rows
                        ' Fields 1 and 2 are read as column number and mapped-to value, the same
                        ' order the save methods write them in.
                        CMs(i) = New clColumnMapping(tdr(1), tdr(2))
                        i += 1
                    Next

                    ColumnMappings = CMs
                    CMs = Nothing
                    TCM_DT.Dispose()
                    TCM_DV.Dispose()
                End If

                .Dispose()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Overwrites the stored row for currentGUID and then replaces that template's mapping rows. If
    ''' no row has that GUID, dr(1) throws, the message is shown, and nothing is written.
    ''' </summary>
    Public Sub SaveChanges(ByVal currentGUID As Guid)
        Dim TT_DS As New DataSet
        Try
            With TT_DS
                .Tables.Clear()
                .ReadXmlSchema(My.Application.Info.DirectoryPath & "\Data\TTH_XML.xsd")
                Try
                    .ReadXml(My.Application.Info.DirectoryPath & "\Data\Templates.xml")
                Catch ex As Exception
                    ' A read error is passed on only when the file has content, so existing data
                    ' is never overwritten with empty tables. A missing or empty file continues as
                    ' an empty store.
                    If StoreHoldsData() Then Throw
                End Try
                Dim dr As DataRow = .Tables(0).Rows.Find(currentGUID)
                dr(1) = Me.Name
                dr(2) = Me.Desc
                dr(3) = Me.Format
                dr(4) = Me.RowDelimiter
                dr(5) = Me.TextQualifier
                dr(6) = Me.SkipFirstRow
                dr(7) = Me.AddSpaceToEIDs
                dr(8) = Me.SkipAdditionalRows
                dr(9) = Me.SheetName
            End With

        Catch Ex As Exception
            MsgBox(Ex.Message)
            Exit Sub
        End Try
        ' With no mappings held, only the template row is saved, and the stored mappings for this
        ' template stay as they were.
        If ColumnMappings Is Nothing Then
            TT_DS.WriteXml(My.Application.Info.DirectoryPath & "\Data\Templates.xml")
            TT_DS.Dispose()
            Exit Sub
        End If
        'and if there are column mappings then remove all the  current mappings from the list and re-add
        Try
            Dim TCM_DV As New DataView(TT_DS.Tables(1))
            ' Keeps the mapping rows of every other template. ToTable copies them into a separate
            ' table before Clear empties table 1, so they can be added back. Other templates' rows
            ' come first and this template's rows last.
            TCM_DV.RowFilter = "FT_GUID <> '" & currentGUID.ToString & "'"
            Dim TCM_DT As New DataTable
            TCM_DT = TCM_DV.ToTable
            TT_DS.Tables(1).Clear()
            With TT_DS
                For Each tr As DataRow In TCM_DT.Rows
                    ' Three slots, one for each column of table 1.
                    Dim o(2) As Object
                    o(0) = tr(0)
                    o(1) = tr(1)
                    o(2) = tr(2)
                    .Tables(1).Rows.Add(o)
                Next
                For Each cm In ColumnMappings
                    Dim o(2) As Object
                    o(0) = currentGUID
                    o(1) = cm.ColumnNo
                    o(2) = cm.ColumnMappedTo
                    .Tables(1).Rows.Add(o)
                Next

                TCM_DV.Dispose()
                .WriteXml(My.Application.Info.DirectoryPath & "\Data\Templates.xml")
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        TT_DS.Dispose()
    End Sub

    ''' <summary>
    ''' Does the mapping rewrite from SaveChanges without touching the template row. It does not
    ''' check that a template with currentGUID exists.
    ''' </summary>
    Public Sub SaveColumns(ByVal currentGUID As Guid)
        Dim TT_DS As New DataSet
        Try
            With TT_DS
                .Tables.Clear()
                .ReadXmlSchema(My.Application.Info.DirectoryPath & "\Data\TTH_XML.xsd")
                Try
                    .ReadXml(My.Application.Info.DirectoryPath & "\Data\Templates.xml")
                Catch ex As Exception
                    If StoreHoldsData() Then Throw
                End Try

            End With

            'remove all the current mappings from the list and re-add
            Dim TCM_DV As New DataView(TT_DS.Tables(1))
            TCM_DV.RowFilter = "FT_GUID <> '" & currentGUID.ToString & "'"
            Dim TCM_DT As New DataTable
            TCM_DT = TCM_DV.ToTable
            ' Clearing is safe here only because TCM_DT already holds an independent copy of the
            ' rows being kept.
            TT_DS.Tables(1).Clear()
            With TT_DS
                For Each tr As DataRow In TCM_DT.Rows
                    Dim o(2) As Object
                    o(0) = tr(0)
                    o(1) = tr(1)
                    o(2) = tr(2)
                    .Tables(1).Rows.Add(o)
                Next
                For Each cm In ColumnMappings
                    Dim o(2) As Object
                    o(0) = currentGUID
                    o(1) = cm.ColumnNo
                    o(2) = cm.ColumnMappedTo
                    .Tables(1).Rows.Add(o)
                Next
                TCM_DV.Dispose()
                .WriteXml(My.Application.Info.DirectoryPath & "\Data\Templates.xml")

            End With

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        TT_DS.Dispose()

    End Sub

    ''' <summary>
    ''' Appends a new template row using the current GID. If the key already holds that GID,
    ''' Rows.Add throws, the message is shown, and nothing is written.
    ''' </summary>
    Public Sub AddRow()
        Dim TT_DS As New DataSet
        Try
            With TT_DS
                .Tables.Clear()
                .ReadXmlSchema(My.Application.Info.DirectoryPath & "\Data\TTH_XML.xsd")
                Try
                    .ReadXml(My.Application.Info.DirectoryPath & "\Data\Templates.xml")
                Catch ex As Exception
                    If StoreHoldsData() Then Throw
                End Try
                ' Ten values, in the column order that LoadDetails reads them back.
                Dim o(9) As Object
                o(0) = Me.GID
                o(1) = Me.Name
                o(2) = Me.Desc
                o(3) = Me.Format
                o(4) = Me.RowDelimiter
                o(5) = Me.TextQualifier
                o(6) = Me.SkipFirstRow
                o(7) = Me.AddSpaceToEIDs
                o(8) = Me.SkipAdditionalRows
                o(9) = Me.SheetName
                .Tables(0).Rows.Add(o)
            End With

        Catch Ex As Exception
            MsgBox(Ex.Message)
            Exit Sub
        End Try
        ' Without mappings, only the new template row is written.
        If ColumnMappings Is Nothing Then
            TT_DS.WriteXml(My.Application.Info.DirectoryPath & "\Data\Templates.xml")
            TT_DS.Dispose()
            Exit Sub
        End If
        Try
            With TT_DS
                For Each cm In ColumnMappings
                    ' Unlike the other save methods, this only adds rows, because a new template
                    ' has no existing mappings to remove.
                    .Tables(1).Rows.Add(Me.GID, cm.ColumnNo, cm.ColumnMappedTo)
                Next
                .WriteXml(My.Application.Info.DirectoryPath & "\Data\Templates.xml")
            End With

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        TT_DS.Dispose()
    End Sub

    ''' <summary>
    ''' Returns one row per stored template holding its GUID, name and description. The columns are
    ''' added with no type, so they are String, and the GUID comes back as text. If the file can't
    ''' be read, the table is empty.
    ''' </summary>
    Public Function GetHeaders() As DataTable
        Dim d As New DataTable
        d.Columns.Add("FT_GUID")
        d.Columns.Add("FT_Name")
        d.Columns.Add("FT_Desc")

        Dim ds As New DataSet
        Try
            With ds
                .Tables.Clear()
                .ReadXmlSchema(My.Application.Info.DirectoryPath & "\Data\TTH_XML.xsd")
                Try
                    .ReadXml(My.Application.Info.DirectoryPath & "\Data\Templates.xml")
                Catch ex As Exception
                End Try
                ' One array is reused safely because Rows.Add copies its values into a new row.
                Dim a(2) As Object
                For Each dr As DataRow In .Tables(0).Rows
                    a(0) = dr(0)
                    a(1) = dr(1)
                    a(2) = dr(2)
                    d.Rows.Add(a)
                Next
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ds.Dispose()

        Return d
    End Function

    ''' <summary>
    ''' Deletes the template row and then every mapping row whose FT_GUID matches nGID. Neither
    ''' change is written if the first step fails.
    ''' </summary>
    Public Sub RemoveTemplate(ByVal nGID As Guid)
        Dim TT_DS As New DataSet
        Try
            With TT_DS
                .Tables.Clear()
                .ReadXmlSchema(My.Application.Info.DirectoryPath & "\Data\TTH_XML.xsd")
                Try
                    .ReadXml(My.Application.Info.DirectoryPath & "\Data\Templates.xml")
                Catch ex As Exception
                    If StoreHoldsData() Then Throw
                End Try
                Dim dr As DataRow = .Tables(0).Rows.Find(nGID)
                .Tables(0).Rows.Remove(dr)

            End With
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        'and remove all column mappings
        Try
            Dim TCM_DV As New DataView(TT_DS.Tables(1))
            ' Same copy, clear and re-add pattern as SaveChanges, but nothing is added back for
            ' nGID, which removes its mappings.
            TCM_DV.RowFilter = "FT_GUID <> '" & nGID.ToString & "'"
            Dim TCM_DT As New DataTable
            TCM_DT = TCM_DV.ToTable
            TT_DS.Tables(1).Clear()
            With TT_DS
                For Each tr As DataRow In TCM_DT.Rows
                    Dim o(2) As Object
                    o(0) = tr(0)
                    o(1) = tr(1)
                    o(2) = tr(2)
                    .Tables(1).Rows.Add(o)
                Next

                .WriteXml(My.Application.Info.DirectoryPath & "\Data\Templates.xml")

            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        TT_DS.Dispose()
    End Sub

    ''' <summary>
    ''' Only a missing or blank store reads as empty. One that holds data but can't be read is left
    ''' as it is: its read error is passed on, and the caller writes nothing back.
    ''' </summary>
    Private Shared Function StoreHoldsData() As Boolean
        ' The same path every other method reads and writes.
        Dim StorePath As String = My.Application.Info.DirectoryPath & "\Data\Templates.xml"
        ' Any content counts, so a file holding only a line break has length 1 and its read error
        ' is passed on.
        Return My.Computer.FileSystem.FileExists(StorePath) AndAlso My.Computer.FileSystem.ReadAllText(StorePath).Length > 0
    End Function

#End Region

#Region "Enumerations"
    ''' <summary>
    ''' LoadDetails matches these by name text, not by number, when reading the stored format.
    ''' </summary>
    Public Enum FileFormat
        FixedWidth = 0
        Delimited = 1
        Excel = 2
    End Enum


#End Region
End Class
