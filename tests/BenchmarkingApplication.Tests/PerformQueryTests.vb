'The query run against the stand-in server and database (stubs/start.sh starts
'them), and the Excel workbook built through the Excel stand-in.
Public Class PerformQueryTests
    ''' <summary>
    ''' ExportToExcel saves to this same My Documents folder, and each saved line is one row with
    ''' its cells separated by tabs.
    ''' </summary>
    Private Shared Function Workbook(name As String) As String()
        Return IO.File.ReadAllLines(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), name))
    End Function

    ''' <summary>
    ''' Runs once for member H001 under program letter M and once for DEMO under D; figures is the
    ''' fADC summary row, in the order FieldName, Median, 10th, 90th, YourData, Per, Mod, Count,
    ''' LocationCount.
    ''' </summary>
    <Theory>
    <InlineData("H001", "bench01", "M", "fADC	150	60	320	120	31	162	5	8")>
    <InlineData("DEMO", "demo", "D", "fADC	135	60	320	90	21	155	6	9")>
    Public Sub QueryRunsEveryStepAndSavesTheWorkbook(id As String, password As String, program As String, figures As String)
        Dim query = QueryTests.Forms.FrmQuery
        query.ResetCriteria()
        query.InputMVIID.Text = id
        query.InputPassword.Text = password
        query.cboRegion.Text = "East"
        query.Show()
        Dim perform = QueryTests.Forms.FrmPerformQuery

        ' The click hides FrmQuery and shows FrmPerformQuery, whose steps then run while messages
        ' are pumped below.
        query.btnPerformQuery.PerformClick()
        Dim deadline = Now.AddSeconds(60)
        ' DoEvents lets the form's steps proceed; the loop ends when the form disposes itself or
        ' after 60 seconds, and the assertion below fails in the second case.
        Do While Not perform.IsDisposed AndAlso Now < deadline
            System.Windows.Forms.Application.DoEvents()
        Loop

        Assert.True(perform.IsDisposed)
        For Each indicator In {perform.shpServer, perform.shpPassword, perform.shpReset, perform.shpQuery, perform.shpResults, perform.shpExcel}
            Assert.Equal(GV.GreenColor, indicator.BackColor)
        Next
        ' cURL still holds the DeleteResult request, with the program letter placed before the
        ' version in the PHP name.
        Assert.Equal($"{GV.cServer}/24_0_0/DeleteResult_{program}24_0_0.php?User={id}&Pw={password}", GV.cURL)
        ' The file name is cQueryEng, which is "Region=East_" for these criteria, followed by
        ' cResultName.
        Assert.Contains(figures, Workbook("Region=East_M24_0_0.xlsx"))
        Assert.True(query.Visible)
        query.Hide()
    End Sub

    <Fact>
    Public Sub ExportToExcelWritesEveryTable()
        GV.cQueryEng = "Test_"
        GV.cResultName = "M24_0_0"
        ' Own figure 25, hospices 10 to 50 and model row 33 give the fADC row asserted below:
        ' median 30, 10th 10, 90th 50 and Mod 33.
        DataSetCalculators.CalcPart(CalculatorTests.ResultTable(25, {10, 20, 30, 40, 50}, 33))
        DataSetCalculators.CalcVendors(CalculatorTests.VendorTable())

        ExportExcel.ExportToExcel()

        Dim lines = Workbook("Test_M24_0_0.xlsx")
        Assert.Equal({"[M24_0_0]", "FieldName	Median	10th	90th	YourData	Per	Mod	Count	LocationCount", "cRegion				East				"}, lines.Take(3))
        Assert.Contains("fADC	30	10	50	25	30	33	5	5", lines)
        Assert.Equal({"[cPharmacyVendor]", "Vendor	Median	10th	90th	YourData	Per	Model	Count", "acme rx	3.5	2	4				3", "Best Rx	4.5	4.5	4.5	4			1"}, lines.Skip(5))
        Assert.Equal(GV.GreenColor, QueryTests.Forms.FrmPerformQuery.shpExcel.BackColor)
        ' Clears the shared DataSets so their tables don't carry into later tests.
        QueryTests.Forms.FrmPerformQuery.EmptyDatasets()
    End Sub
End Class

'The steps' outcomes that reach no message box.
Public Class StepTests
    Private perform As FrmPerformQuery

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test gets a fresh form and member H001's
    ''' settings.
    ''' </summary>
    Public Sub New()
        perform = New FrmPerformQuery
        GV.cMVIIDtarget = "H001"
        GV.cMVIpassWord = "bench01"
        GV.cDBname = "M24_0_0"
        GV.cResultName = "M24_0_0"
        GV.cResultPgm = "M24_0_0"
        GV.cRegion = String.Empty
    End Sub

    <Fact>
    Public Sub GetResultsReturns4WhenFewerThan3HospicesMeetTheQuery()
        ' The URL-encoded condition is appended to the server's peer query, and here it matches
        ' fewer than 3 hospices.
        GV.cQueryParm = "%20AND%20cRegion='West'%20AND%20fAccredited=5"
        Dim ok As Boolean
        perform.ResetResults(ok)
        Assert.True(ok)
        'No result rows at all for the member.
        Assert.Equal(4, perform.GetResults())
        perform.PerformQuery(ok)
        Assert.True(ok)

        Assert.Equal(4, perform.GetResults())
        Assert.Equal(GV.OrangeColor, perform.shpResults.BackColor)
        perform.DeleteResults()
        perform.EmptyDatasets()
    End Sub

    <Fact>
    Public Sub DoMySQLReturns2WhenTheSelectFails()
        'The program's database user reads the result tables only.
        Using conn As New MySqlConnector.MySqlConnection(GV.cConnectString)
            conn.Open()
            Assert.Equal(2, perform.DoMySQL(conn, "SELECT cPassWd FROM members", "members"))
        End Using
    End Sub

    <Fact>
    Public Sub DeleteResultsSendsThePasswordAsTyped()
        GV.cMVIIDtarget = "H003"
        ' The server replies "No records found to delete." only after the password check passes,
        ' so finding "delete." shows the ampersand and space reached it intact.
        GV.cMVIpassWord = "pass&word 3"
        perform.DeleteResults()
        Assert.Contains("delete.", GV.cHTML)
    End Sub

    <Fact>
    Public Sub GetHTMLStringIsEmptyWhenTheServerCannotBeReached()
        ' Port 1 on the server's host refuses the connection, so the reply is empty.
        GV.cURL = New UriBuilder(GV.cServer) With {.Port = 1}.Uri.ToString & "24_0_0/CountResult.php"
        perform.GetHTMLString()
        Assert.Equal(String.Empty, GV.cHTML)
    End Sub
End Class
