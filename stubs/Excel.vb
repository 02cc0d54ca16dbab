'Excel stand-in, compiled into the program where the build is not on Windows: Excel and COM
'can't be had there. The class carries Excel's ProgId, so CreateObject("Excel.Application")
'makes it. It holds only what ExportToExcel calls, and SaveAs writes the workbook as plain
'text: each sheet under its name in brackets, then its rows, the cells tab-separated.
<System.Runtime.InteropServices.ProgId("Excel.Application")>
Public Class ExcelApplication
    Public Property Visible As Boolean
    Public ReadOnly Property Workbooks As New ExcelWorkbooks
End Class

Public Class ExcelWorkbooks
    Public Function Add() As ExcelWorkbook
        Return New ExcelWorkbook
    End Function
End Class

Public Class ExcelWorkbook
    Public ReadOnly Property Worksheets As New ExcelWorksheets

    Public Sub SaveAs(fileName As String)
        Using writer As New IO.StreamWriter(fileName)
            For Each sheet In Worksheets.Sheets
                writer.WriteLine("[" & sheet.Name & "]")
                For Each row In sheet.Rows
                    writer.WriteLine(String.Join(vbTab, row.Select(Function(cell) Convert.ToString(cell.Value))))
                Next row
            Next sheet
        End Using
    End Sub
End Class

Public Class ExcelWorksheets
    Public ReadOnly Sheets As New List(Of ExcelWorksheet)

    Public Function Add() As ExcelWorksheet
        Sheets.Add(New ExcelWorksheet)
        Return Sheets.Last
    End Function
End Class

Public Class ExcelWorksheet
    Public Property Name As String
    Public ReadOnly Rows As New List(Of List(Of ExcelRange))

    Public Function Cells(row As Integer, column As Integer) As ExcelRange
        Do While Rows.Count < row
            Rows.Add(New List(Of ExcelRange))
        Loop
        Do While Rows(row - 1).Count < column
            Rows(row - 1).Add(New ExcelRange)
        Loop
        Return Rows(row - 1)(column - 1)
    End Function
End Class

Public Class ExcelRange
    Public Property Value As Object
End Class
