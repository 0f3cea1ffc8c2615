' Stand-in for Excel's interop assembly (Microsoft.Office.Interop.Excel), which drives Excel through
' COM. CreateObject("Excel.Application") finds Application by its ProgId; a workbook's sheets are
' read with ExcelDataReader. Only the members that the program calls are here.
Imports System.Collections.Generic
Imports System.IO
Imports System.Runtime.InteropServices
Imports ExcelDataReader

<ProgId("Excel.Application")>
Public Class Application
    Public ReadOnly Property Workbooks As New Workbooks

    Public Sub Quit()
    End Sub
End Class

Public Class Workbooks
    Public Function Open(ByVal Filename As String) As Workbook
        Dim book As New Workbook
        Using stream As FileStream = File.Open(Filename, FileMode.Open, FileAccess.Read, FileShare.ReadWrite),
              reader As IExcelDataReader = ExcelReaderFactory.CreateReader(stream)
            Do
                book.Worksheets.Add(New Worksheet With {.Name = reader.Name})
            Loop While reader.NextResult()
        End Using
        Return book
    End Function
End Class

Public Class Workbook
    Public ReadOnly Property Worksheets As New List(Of Worksheet)

    Public Sub Close(Optional ByVal SaveChanges As Object = Nothing)
    End Sub
End Class

Public Class Worksheet
    Public Property Name As String
End Class
