' Stand-in for Excel's automation object ("Excel.Application"), which this machine lacks: it holds
' only what FormMain calls and reads the real book with ExcelDataReader.

<ProgId("Excel.Application")>
Public Class Application
    Public ReadOnly Property Workbooks As New Workbooks

    Public Sub Quit()
    End Sub
End Class

Public Class Workbooks
    ''' <summary>
    ''' Reads the sheet names of the .xls at path, in the book's order; throws, as Excel does, when
    ''' the file is missing or isn't a book.
    ''' </summary>
    Public Function Open(ByVal path As String) As Workbook
        Dim book As New Workbook
        Using stream = IO.File.OpenRead(path), reader = ExcelDataReader.ExcelReaderFactory.CreateBinaryReader(stream)
            Do
                book.Worksheets.Add(New Worksheet With {.Name = reader.Name})
            Loop While reader.NextResult()
        End Using
        Return book
    End Function
End Class

Public Class Workbook
    Public ReadOnly Property Worksheets As New List(Of Worksheet)

    Public Sub Close(ByVal SaveChanges As Boolean)
    End Sub
End Class

Public Class Worksheet
    Public Property Name As String
End Class
