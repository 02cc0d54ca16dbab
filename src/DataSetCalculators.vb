''' <summary>
''' Builds benchmark summaries from a result table in which row 0 holds the user's own figures and
''' the rows after it hold comparison records. CalcPart sends each numeric column to
''' CalculatePercentile, which returns the median, 10th and 90th values, the user's percentile rank
''' and counts, and stores one summary table in GV.ProcessedDataSet. CalcVendors pairs each column
''' beginning with "c" with the column after it as a rating. VendorCalculatePercentile then groups
''' rows by vendor and adds per-vendor percentile tables to GV.VendorsDataSet. Each table added
''' takes a name from its source, so the same name can be added only once per dataset.
''' </summary>
Module DataSetCalculators

    Public Sub CalcPart(ByRef ResultDT As DataTable)

        ' Row 0 feeds YourData and the last row feeds Mod; the rows between are ranked.
        Dim nModelRow As Integer = ResultDT.Rows.Count - 1
        ' With 7 rows, rows 1 to 5 are ranked and row 6 is the model row.
        Dim nRowOldCount As Integer = ResultDT.Rows.Count - 2 'To remove blank record created when ouery is Run SP CreateRecord used to check user login


        'resultdt is like parts_w_benchmark

        Dim MySumDT As New DataTable
        MySumDT.Columns.Add("FieldName", GetType(String))
        MySumDT.Columns.Add("Median", GetType(String))
        MySumDT.Columns.Add("10th", GetType(String))
        MySumDT.Columns.Add("90th", GetType(String))
        MySumDT.Columns.Add("YourData", GetType(String))
        MySumDT.Columns.Add("Per", GetType(String))
        MySumDT.Columns.Add("Mod", GetType(String))
        MySumDT.Columns.Add("Count", GetType(String))
        MySumDT.Columns.Add("LocationCount", GetType(String))

        For Each MyDataColumn As DataColumn In ResultDT.Columns
            'result table is parts_w_benchmark which contains all columns and data.....part numbers, counts, countlocations and dollars

            Dim summaryrow As DataRow = MySumDT.NewRow
            Dim CName As String = MyDataColumn.ColumnName

            Dim [Ctype] = CName.Chars(0)

            summaryrow("FieldName") = CName

            summaryrow("YourData") = ResultDT.Rows(0).Item(CName).ToString

            ' Columns whose names start with "c" or "m" get only FieldName and YourData, with no
            ' statistics or Mod value.
            If [Ctype] <> "c" AndAlso [Ctype] <> "m" Then

                Try

                    ' When the user's own value is empty, the rank is skipped and Per is left
                    ' unset.
                    Dim YourData As Boolean = True
                    If summaryrow("YourData").ToString = String.Empty Then
                        YourData = False
                    End If

                    Dim myarray As String() = CalculatePercentile(ResultDT, CName, YourData, nRowOldCount)

                    summaryrow("Median") = myarray(0)
                    summaryrow("10th") = myarray(1)
                    summaryrow("90th") = myarray(2)
                    summaryrow("Per") = myarray(3)
                    summaryrow("Count") = myarray(4)
                    summaryrow("LocationCount") = myarray(5)

                    summaryrow("Mod") = ResultDT.Rows(nModelRow).Item(CName).ToString

                Catch ex As Exception

                    ' Only the column name is written out, and the row is still added below with
                    ' whatever fields were filled before the failure.
                    Console.WriteLine(MyDataColumn.ColumnName)

                End Try

            End If

            MySumDT.Rows.Add(summaryrow)

        Next

        MySumDT.TableName = ResultDT.TableName
        ' Adding a table whose name already exists in the dataset throws, and nothing here catches
        ' it.
        GV.ProcessedDataSet.Tables.Add(MySumDT)


    End Sub


    ''' <summary>
    ''' Returns six strings: median, 10th, 90th, percentile rank, number of ranked values and summed
    ''' location count. Nothing is filled when no row has both values, and the rank stays unset when
    ''' bRank is False.
    ''' </summary>
    Public Function CalculatePercentile(ByRef ResultDT As DataTable, ByRef cColumnName As String, ByRef bRank As Boolean, ByRef nRowOldCount As Integer) As String()
        ' RowOldCount is the row count before it was updated. It is used to remove the drill down summary records

        Dim arrCalc2(5) As String
        Dim OwnFigure As Double


        Dim RankDT As New DataTable
        RankDT.Columns.Add("Calculations", GetType(Double))
        RankDT.Columns.Add("Locations", GetType(Integer))

        Dim rowarr As DataRow
        For i As Integer = 1 To nRowOldCount 'first row contains the summary data

            Dim r As String = ResultDT.Rows(i).Item(cColumnName).ToString
            ' A row is ranked only when both its value and fHospiceCount are present. A
            ' non-numeric entry makes CDbl or CInt throw, which CalcPart catches for that column.
            Dim Hospicecount As String = ResultDT.Rows(i).Item("fHospiceCount").ToString
            If r <> String.Empty And Hospicecount <> String.Empty Then
                rowarr = RankDT.NewRow
                rowarr("Calculations") = CDbl(r)
                rowarr("Locations") = CInt(Hospicecount)
                RankDT.Rows.Add(rowarr)
            End If

        Next


        Dim m As Integer = RankDT.Rows.Count

        If m > 0 Then

            Using RankView As New DataView(RankDT)
                RankView.Sort = "Calculations"
                ' ToTable replaces RankDT with an ascending copy, so a row's index is its position
                ' in rank order.
                RankDT = RankView.ToTable
            End Using

            arrCalc2(4) = CStr(m)  'count
            arrCalc2(5) = RankDT.Compute("sum(Locations)", Nothing).ToString 'LocationCount
            If ResultDT.Rows(0).Item(cColumnName).ToString <> String.Empty Then
                ' An empty own figure leaves OwnFigure at 0.
                OwnFigure = CDbl(ResultDT.Rows(0).Item(cColumnName).ToString)
            End If

            If bRank = True Then
                Dim arrLo, arr, arrHi As Double
                Dim i As Integer

                ' A figure below every value ranks 0. An empty own figure is left at 0 and is
                ' ranked as 0.
                If OwnFigure < CDbl(RankDT.Rows(0).Item("Calculations").ToString) Then
                    'would(n-1)to percentile then be missing value
                    arr = 0
                Else

                    arr = 0
                    ' The else branch guarantees OwnFigure is at least the smallest value, so the
                    ' first row either matches or is below it.
                    For i = 0 To m - 1
                        Dim arrts As Double

                        arrts = CDbl(RankDT.Rows(i).Item("Calculations").ToString)
                        If arrts = OwnFigure Then
                            ' the value is first of its kind in 0 based datatable
                            arr = i
                            i += 1

                            'more than one value contained in locations table for current value
                            If i <= m - 1 Then

                                ' Each extra equal value adds half a place. For values 1,2,2,2,5
                                ' and own figure 2, arr starts at 1 and rises to 2, so Per is 40.
                                Do
                                    If i <= m - 1 And OwnFigure = CDbl(RankDT.Rows(i).Item("Calculations").ToString) Then
                                        arr += 0.5
                                        i += 1
                                    Else
                                        Exit Do
                                    End If

                                Loop While i <= m - 1

                            End If
                            Exit For
                        End If

                        ' Here i is at least 1, so row i-1 exists. For values 10,20,30,40,50 and
                        ' own figure 25, i is 2, the share is 0.5, arr is 1.5 and Per is 30.
                        If arrts > OwnFigure Then
                            arrLo = CDbl(RankDT.Rows(i - 1).Item("Calculations").ToString)
                            arrHi = CDbl(RankDT.Rows(i).Item("Calculations").ToString)
                            Dim arrLoHi As Double = arrHi - arrLo
                            Dim arrLoD As Double = OwnFigure - arrLo
                            Dim arrpart = arrLoD / arrLoHi
                            arr = i - 1 + arrpart
                            Exit For
                        End If

                        ' This check runs after the interpolation above, so only a figure above
                        ' the largest value gets rank m-1. Per therefore tops out at
                        ' (m-1)*100/m, e.g. 80 for m = 5.
                        If i >= m - 1 Then
                            arr = m - 1
                            Exit For
                        End If

                    Next
                End If
                ' Math.Round rounds halves to the even number by default, so 12.5 becomes 12.
                arrCalc2(3) = Math.Round(arr * 100 / m, 0)

            End If


            Dim Position As Double
            ' When the position is a whole number, the two rows around it are averaged, otherwise
            ' the row at its whole part is used. For m = 4 the position is 2, so rows 1 and 2 are
            ' averaged. For m = 5 the position is 2.5, so row 2 is used.
            Position = 0.5 * m
            Dim Frac As Double = Position Mod 1
            Dim myint As Integer = Position - Frac


            If Frac = 0 Then
                Dim arrLo, arrHi As Double
                arrLo = CDbl(RankDT.Rows(myint - 1).Item("Calculations").ToString)
                arrHi = CDbl(RankDT.Rows(myint).Item("Calculations").ToString)
                arrCalc2(0) = CStr((arrLo + arrHi) / 2)
            Else
                arrCalc2(0) = RankDT.Rows(myint).Item("Calculations").ToString
            End If

            ' For m = 5 the position is 0.5, giving row 0. For m = 10 it is 1, so rows 0 and 1 are
            ' averaged.
            Position = 0.1 * m
            Frac = Position Mod 1
            myint = Position - Frac
            If Frac = 0 Then
                Dim arrLo, arrHi As Double
                arrLo = CDbl(RankDT.Rows(myint - 1).Item("Calculations").ToString)
                arrHi = CDbl(RankDT.Rows(myint).Item("Calculations").ToString)
                arrCalc2(1) = CStr((arrLo + arrHi) / 2)
            Else
                arrCalc2(1) = RankDT.Rows(myint).Item("Calculations").ToString
            End If

            ' For m = 5 the position is 4.5, giving row 4. For m = 10 it is 9, so rows 8 and 9 are
            ' averaged.
            Position = 0.9 * m
            Frac = Position Mod 1
            myint = Position - Frac
            If Frac = 0 Then
                Dim arrLo, arrHi As Double
                arrLo = CDbl(RankDT.Rows(myint - 1).Item("Calculations").ToString)
                arrHi = CDbl(RankDT.Rows(myint).Item("Calculations").ToString)
                arrCalc2(2) = CStr((arrLo + arrHi) / 2)
            Else
                arrCalc2(2) = RankDT.Rows(myint).Item("Calculations").ToString
            End If
        End If

        Return arrCalc2


    End Function

    ''' <summary>
    ''' Runs the vendor statistics for each "c" column. Each column's failure is reported by name
    ''' and does not stop the rest.
    ''' </summary>
    Public Sub CalcVendors(ByRef ResultDT As DataTable)

        Dim nModelRow As Integer = ResultDT.Rows.Count - 1

        ' Both removals happen before the loop so these columns never enter the "c" pass. Remove
        ' throws if either column is absent.
        ResultDT.Columns.Remove("cMVIID")
        ResultDT.Columns.Remove("cPassWd")

        For Each MyDataColumn As DataColumn In ResultDT.Columns
            'result table is parts_w_benchmark which contains all columns and data.....part numbers, counts, countlocations and dollars

            Dim CName As String = MyDataColumn.ColumnName
            Dim [Ctype] = CName.Chars(0)


            If [Ctype] = "c" Then

                Try

                    ' The rating always comes from the next column by position. A "c" column in
                    ' last place throws here and is reported by the catch.
                    Dim RatingColumn As String = ResultDT.Columns(MyDataColumn.Ordinal + 1).ColumnName

                    Dim YourData As Boolean = True
                    If ResultDT.Rows(0).Item(CName).ToString = String.Empty Or ResultDT.Rows(0).Item(RatingColumn).ToString = String.Empty Then
                        YourData = False
                    End If

                    Dim Counts As Integer = ResultDT.Compute("count(" & CName & ")", Nothing).ToString

                    ' The model row index is passed as the last row to read, so rows 1 to Count-1
                    ' are grouped, including the final row.
                    Call VendorCalculatePercentile(ResultDT, CName, RatingColumn, YourData, nModelRow)

                Catch ex As Exception

                    Console.WriteLine(MyDataColumn.ColumnName)

                End Try
            End If


        Next


    End Sub
    ''' <summary>
    ''' Groups the rows by vendor name and computes each vendor's median, 10th and 90th rating. Each
    ''' vendor's row, with its count, goes into a table named after the vendor column.
    ''' </summary>
    Public Sub VendorCalculatePercentile(ByRef ResultDT As DataTable, ByRef cColumnName As String, ByRef cRatingColumn As String, ByRef bRank As Boolean, ByRef nRowOldCount As Integer)
        ' RowOldCount is the row count before it was updated. It is used to remove the drill down summary records

        Dim RankDT As New DataTable

        RankDT.Columns.Add("Vendor", GetType(String))
        RankDT.Columns.Add("VendorRating", GetType(Double))
        RankDT.Columns.Add("Locations", GetType(Integer))

        Dim rowarr As DataRow
        For i As Integer = 1 To nRowOldCount 'first row contains the summary data

            Dim r As String = ResultDT.Rows(i).Item(cColumnName).ToString
            Dim Rating As String = ResultDT.Rows(i).Item(cRatingColumn).ToString
            If r <> String.Empty And Rating <> String.Empty Then
                rowarr = RankDT.NewRow
                rowarr.Item("Vendor") = r
                rowarr.Item("VendorRating") = CDbl(Rating)
                ' The text of fCount is converted to Integer by the column type.
                rowarr.Item("Locations") = ResultDT.Rows(i).Item("fCount").ToString
                RankDT.Rows.Add(rowarr)
            End If

        Next


        ' Equals the rows added, since every added row has a non-empty vendor.
        Dim m As Integer = CInt(RankDT.Compute("count(Vendor)", Nothing).ToString)

        If m > 0 Then

            Dim DataSetVendor As String = ResultDT.Rows(0).Item(cColumnName).ToString
            Dim DataSetRating As String = ResultDT.Rows(0).Item(cRatingColumn).ToString

            Using RankView As New DataView(RankDT)
                ' A new DataTable compares strings without regard to case by default. Vendor names
                ' differing only in case therefore end up adjacent, matching the ToUpper grouping
                ' below, and each vendor's ratings are in ascending order.
                RankView.Sort = "Vendor, VendorRating"
                RankDT = RankView.ToTable
            End Using

            'Add last row of blank values to end table for end of logic loop forces final vendor calc add
            rowarr = RankDT.NewRow
            rowarr.Item("Vendor") = String.Empty
            rowarr.Item("VendorRating") = vbNull
            rowarr.Item("Locations") = vbNull
            RankDT.Rows.Add(rowarr)


            Dim VendorSummaryDT As New DataTable

            VendorSummaryDT.Columns.Add("Vendor", GetType(String))
            VendorSummaryDT.Columns.Add("Median", GetType(Double))
            VendorSummaryDT.Columns.Add("10th", GetType(Double))
            VendorSummaryDT.Columns.Add("90th", GetType(Double))
            VendorSummaryDT.Columns.Add("YourData", GetType(Double))
            VendorSummaryDT.Columns.Add("Per", GetType(Double))
            VendorSummaryDT.Columns.Add("Model", GetType(Double))
            VendorSummaryDT.Columns.Add("Count", GetType(Integer))

            Dim Arow As DataRow

            Dim i As Integer = 0
            ' The first group starts from row 0's vendor, so row 0 is added to it.
            Dim LastVendor As String = RankDT.Rows(0).Item("Vendor").ToString
            Dim VendorDT As New DataTable
            VendorDT.Columns.Add("Vendor", GetType(String))
            VendorDT.Columns.Add("Rating", GetType(Double))

            ' For vendors A, A, B and the blank row, A is written with count 2 when B appears. B
            ' is written with count 1 when the blank row appears. The blank row then starts a
            ' group that is never written.
            Do While i <= RankDT.Rows.Count - 1

                Dim Currentvendor As String = RankDT.Rows(i).Item("Vendor").ToString

                If Currentvendor.ToUpper = LastVendor.ToUpper Then


                    Dim vendorrow As DataRow = VendorDT.NewRow
                    vendorrow("Vendor") = Currentvendor
                    vendorrow("Rating") = CDbl(RankDT.Rows(i).Item("VendorRating").ToString)
                    VendorDT.Rows.Add(vendorrow)

                Else

                    Arow = VendorSummaryDT.NewRow
                    Arow.Item("Vendor") = LastVendor
                    ' Always at least 1, because every group holds the row that started it.
                    Dim tcount = VendorDT.Rows.Count

                    Arow.Item("Count") = tcount

                    ' Without the user's own figures only Vendor and Count are set, and the
                    ' statistics stay DBNull.
                    If bRank Then


                        ' Matched without regard to case, as the grouping is.
                        If LastVendor.ToUpper = DataSetVendor.ToUpper Then
                            Arow.Item("YourData") = CDbl(DataSetRating)
                        End If

                        Dim Position As Double
                        Position = 0.5 * tcount
                        Dim Frac As Double = Position Mod 1
                        Dim myint As Integer = Position - Frac

                        Dim arrLo, arrHi As Double

                        If Frac = 0 Then
                            arrLo = CDbl(VendorDT.Rows(myint - 1).Item("Rating").ToString)
                            arrHi = CDbl(VendorDT.Rows(myint).Item("Rating").ToString)
                            Arow.Item("Median") = (arrLo + arrHi) / 2
                        Else
                            ' Same positions as CalculatePercentile, using this vendor's ratings
                            ' already in order.
                            Arow.Item("Median") = CDbl(VendorDT.Rows(myint).Item("Rating").ToString)
                        End If

                        Position = 0.1 * tcount
                        Frac = Position Mod 1
                        myint = Position - Frac
                        If Frac = 0 Then
                            arrLo = CDbl(VendorDT.Rows(myint - 1).Item("Rating").ToString)
                            arrHi = CDbl(VendorDT.Rows(myint).Item("Rating").ToString)
                            Arow.Item("10th") = (arrLo + arrHi) / 2
                        Else
                            Arow.Item("10th") = CDbl(VendorDT.Rows(myint).Item("Rating").ToString)
                        End If

                        Position = 0.9 * tcount
                        Frac = Position Mod 1
                        myint = Position - Frac
                        If Frac = 0 Then
                            arrLo = CDbl(VendorDT.Rows(myint - 1).Item("Rating").ToString)
                            arrHi = CDbl(VendorDT.Rows(myint).Item("Rating").ToString)
                            Arow.Item("90th") = (arrLo + arrHi) / 2
                        Else
                            Arow.Item("90th") = CDbl(VendorDT.Rows(myint).Item("Rating").ToString)
                        End If

                    End If
                    VendorSummaryDT.Rows.Add(Arow)
                    ' The next group starts from an empty table.
                    VendorDT.Clear()
                    LastVendor = RankDT.Rows(i).Item("Vendor").ToString
                    ' Stepping back makes the row that changed the vendor be read again, so it
                    ' becomes the first member of the new group.
                    i -= 1

                End If

                i += 1

            Loop

            ' Adding a second table with the same column name throws, and CalcVendors reports it.
            VendorSummaryDT.TableName = cColumnName
            GV.VendorsDataSet.Tables.Add(VendorSummaryDT)

        End If

    End Sub



End Module
