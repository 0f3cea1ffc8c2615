' Stand-in for the Jet/ACE OLE DB provider for Excel, compiled into the program where the OS is not
' Windows (Mono's System.Data.OleDb only throws). OleDbConnection keeps the connection string and
' OleDbDataAdapter reads the sheet named in "select * from [Sheet$]" with ExcelDataReader. Only the
' members that the program calls are here.
Imports System.Data.Common
Imports System.IO
Imports System.Text.RegularExpressions
Imports ExcelDataReader

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Public Property ConnectionString As String = ""

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Sub Close()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly SelectCommandText As String
        Private ReadOnly Connection As OleDbConnection

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            Me.SelectCommandText = selectCommandText
            Connection = selectConnection
        End Sub

        ''' <summary>
        ''' Adds the sheet as a table of text cells. With HDR=YES its first row names the columns,
        ''' otherwise they are F1, F2 and so on, as the provider names them.
        ''' </summary>
        Public Function Fill(ByVal dataSet As DataSet) As Integer
            Dim settings As New DbConnectionStringBuilder With {.ConnectionString = Connection.ConnectionString}
            Dim hasHeaders As Boolean = settings("Extended Properties").ToString.ToUpper.Contains("HDR=YES")
            Dim sheet As String = Regex.Match(SelectCommandText, "\[(.*)\$\]").Groups(1).Value
            Dim table As New DataTable(sheet)

            Using stream As FileStream = File.Open(settings("Data Source").ToString.Trim, FileMode.Open, FileAccess.Read, FileShare.ReadWrite),
                  reader As IExcelDataReader = ExcelReaderFactory.CreateReader(stream)
                Do Until reader.Name = sheet
                    If Not reader.NextResult() Then
                        Throw New InvalidOperationException("'" & sheet & "$' is not a valid name.  Make sure that it does not include invalid characters or punctuation and that it is not too long.")
                    End If
                Loop
                Dim firstRow As Boolean = True
                While reader.Read()
                    Dim cells(reader.FieldCount - 1) As Object
                    For i As Integer = 0 To reader.FieldCount - 1
                        cells(i) = If(reader.GetValue(i) Is Nothing, CObj(DBNull.Value), reader.GetValue(i).ToString)
                    Next
                    If firstRow Then
                        For i As Integer = 0 To cells.Length - 1
                            Dim name As String = If(hasHeaders, cells(i).ToString, "")
                            table.Columns.Add(If(name.Length = 0 OrElse table.Columns.Contains(name), "F" & (i + 1).ToString, name))
                        Next
                        firstRow = False
                        If hasHeaders Then Continue While
                    End If
                    table.Rows.Add(cells)
                End While
            End Using

            dataSet.Tables.Add(table)
            Return table.Rows.Count
        End Function
    End Class

End Namespace
