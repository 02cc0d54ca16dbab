''' <summary>
''' Gathers every table in ProcessedDataSet, then every table in VendorsDataSet, and writes each one
''' to its own worksheet in a new workbook through late-bound Excel COM. A countdown label placed on
''' the shpExcel indicator tracks progress. Once the file is saved in My Documents, the label is
''' cleared and the indicator turns green.
''' </summary>
Module ExportExcel
    'Build the Excel workbook: one worksheet for each table the calculators filled.
    Public Sub ExportToExcel()
        Dim tables As New List(Of DataTable)
        tables.AddRange(GV.ProcessedDataSet.Tables.Cast(Of DataTable))
        tables.AddRange(GV.VendorsDataSet.Tables.Cast(Of DataTable))

        With FrmPerformQuery.labExcelCnt
            ' The label starts one above the sheet count, so two tables show 3; CountDown is then
            ' called once after each sheet.
            .Text = CStr(tables.Count + 1)
            .Parent = FrmPerformQuery.shpExcel
            .BackColor = Color.Transparent
            .BringToFront()
            .Location = New Point(15, 15)
            .Refresh()
        End With

        Dim xlApp = CreateObject("Excel.Application")
        Dim xlBook = xlApp.Workbooks.Add()
        For Each table In tables
            Dim xlSheet = xlBook.Worksheets.Add()
            xlSheet.Name = table.TableName
            For c = 0 To table.Columns.Count - 1
                xlSheet.Cells(1, c + 1).Value = table.Columns(c).ColumnName
                For r = 0 To table.Rows.Count - 1
                    ' Cells are 1-based and row 1 holds the header, so table row 0 goes to Excel
                    ' row 2; ToString turns DBNull into empty text.
                    xlSheet.Cells(r + 2, c + 1).Value = table.Rows(r).Item(c).ToString
                Next r
            Next c
            FrmPerformQuery.CountDown(FrmPerformQuery.labExcelCnt)
        Next table

        'The query's English name is the title of the workbook.
        xlBook.SaveAs(IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, cQueryEng & cResultName & ".xlsx"))
        xlApp.Visible = True

        FrmPerformQuery.labExcelCnt.Text = String.Empty
        FrmPerformQuery.shpExcel.BackColor = GreenColor
        FrmPerformQuery.shpExcel.Refresh()
    End Sub
End Module
