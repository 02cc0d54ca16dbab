'The benchmarks that DataSetCalculators computes from the result tables.
Public Class CalculatorTests
    'A result table: row 0 the member's own figure, then the hospices, the model row last.
    Friend Shared Function ResultTable(own As Object, values As Object(), Optional model As Object = Nothing) As DataTable
        Dim table As New DataTable("M24_0_0")
        table.Columns.Add("cRegion")
        table.Columns.Add("fADC")
        table.Columns.Add("fHospiceCount")
        table.Rows.Add("East", own, 1)
        For Each value In values
            table.Rows.Add("East", value, 1)
        Next
        table.Rows.Add(Nothing, model, Nothing)
        Return table
    End Function

    Private Shared Function Percentile(own As Object, ParamArray values As Object()) As String()
        Dim table = ResultTable(own, values)
        Return DataSetCalculators.CalculatePercentile(table, "fADC", own IsNot Nothing, table.Rows.Count - 1)
    End Function

    <Fact>
    Public Sub MedianAnd10thAnd90thAverageTwoRowsWhenWhole()
        'm = 10: median averages sorted rows 4 and 5, 10th rows 0 and 1, 90th rows 8 and 9.
        Dim result = Percentile(55, 100, 90, 80, 70, 60, 50, 40, 30, 20, 10)
        Assert.Equal({"55", "15", "95", "45", "10", "10"}, result)
    End Sub

    <Fact>
    Public Sub OddCountTakesOneRowAndSkipsEmptyValues()
        'm = 5 after the empty value is skipped: rows 2, 0 and 4.
        Dim result = Percentile(2, 5, 2, 1, DBNull.Value, 2, 2)
        Assert.Equal({"2", "1", "5", "40", "5", "5"}, result)
    End Sub

    <Theory>
    <InlineData(15, "12")>
    <InlineData(35, "62")>
    <InlineData(5, "0")>
    <InlineData(99, "75")>
    Public Sub RankInterpolatesBetweenValuesAndStaysWithinRange(own As Integer, per As String)
        Assert.Equal(per, Percentile(own, 40, 30, 20, 10)(3))
    End Sub

    <Fact>
    Public Sub NoOwnFigureLeavesRankEmptyAndNoRowLeavesAllEmpty()
        Assert.Null(Percentile(Nothing, 10, 20)(3))
        Assert.All(Percentile(5, DBNull.Value), Sub(item) Assert.Null(item))
    End Sub

    <Fact>
    Public Sub CalcPartSummarisesEachColumn()
        GV.ProcessedDataSet.Tables.Clear()
        'Descriptive columns and a column that fails keep only FieldName and YourData.
        Dim table = ResultTable(25, {10, 20, 30, 40, "n/a"}, 33)
        DataSetCalculators.CalcPart(table)
        Dim summary = GV.ProcessedDataSet.Tables("M24_0_0")
        Assert.Equal({"cRegion", "", "", "", "East", "", "", "", ""}, Cells(summary.Rows(0)))
        Assert.Equal({"fADC", "", "", "", "25", "", "", "", ""}, Cells(summary.Rows(1)))
        GV.ProcessedDataSet.Tables.Clear()

        'Mod comes from the model row, which is not ranked.
        table.Rows(5).Item("fADC") = 50
        table.Rows(6).Item("fHospiceCount") = 1
        DataSetCalculators.CalcPart(table)
        summary = GV.ProcessedDataSet.Tables("M24_0_0")
        Assert.Equal({"fADC", "30", "10", "50", "25", "30", "33", "5", "5"}, Cells(summary.Rows(1)))
        GV.ProcessedDataSet.Tables.Clear()
    End Sub

    Friend Shared Function Cells(row As DataRow) As String()
        Return row.ItemArray.Select(Function(x) x.ToString).ToArray
    End Function

    Friend Shared Function VendorTable() As DataTable
        Dim table As New DataTable("M24_0_0V")
        For Each name In {"cMVIID", "cPassWd", "cPharmacyVendor", "fPharmacyRating", "fCount"}
            table.Columns.Add(name)
        Next
        table.Rows.Add("H001", 3, "Best Rx", 4, 1)
        table.Rows.Add("H001", 4, "Acme Rx", 3.5, 1)
        table.Rows.Add("H001", 5, "Best Rx", 4.5, 2)
        table.Rows.Add("H001", 6, "acme rx", 2, 1)
        table.Rows.Add("H001", 7, "Acme Rx", 4, 1)
        table.Rows.Add("H001", 8, "Best Rx", Nothing, 1)
        table.Rows.Add("H001", 9, Nothing, 3, Nothing)
        Return table
    End Function

    <Fact>
    Public Sub CalcVendorsSummarisesEachVendor()
        GV.VendorsDataSet.Tables.Clear()
        DataSetCalculators.CalcVendors(VendorTable())

        'Vendors group without regard to case; the member's own rating goes to its vendor.
        Dim summary = GV.VendorsDataSet.Tables("cPharmacyVendor")
        Assert.Equal(2, summary.Rows.Count)
        Assert.Equal({"acme rx", "3.5", "2", "4", "", "", "", "3"}, Cells(summary.Rows(0)))
        Assert.Equal({"Best Rx", "4.5", "4.5", "4.5", "4", "", "", "1"}, Cells(summary.Rows(1)))
        GV.VendorsDataSet.Tables.Clear()

        'The member's vendor in another case than its group's name still gets its own rating.
        Dim table = VendorTable()
        table.Rows(0).Item("cPharmacyVendor") = "Acme Rx"
        DataSetCalculators.CalcVendors(table)
        Assert.Equal("4", Cells(GV.VendorsDataSet.Tables("cPharmacyVendor").Rows(0))(4))
        GV.VendorsDataSet.Tables.Clear()
    End Sub
End Class
