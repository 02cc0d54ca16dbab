Imports MySqlConnector

Public Class FrmPerformQuery
    ''' <summary>
    ''' When True, ResetResults closes this form right after clearing the server results, so the
    ''' query, results and Excel steps never run.
    ''' </summary>
    Public Shared lEarlyExit As Boolean
    ''' <summary>
    ''' Makes StartQuery reveal the diagnostic boxes on FrmQuery, and makes each server step echo
    ''' its request URL and response through ShowDiag.
    ''' </summary>
    Public Shared lShowDebug As Boolean
    ''' <summary>
    ''' When True, StartQuery skips the export and marks the Excel indicator yellow.
    ''' </summary>
    Public Shared lDontLoadExcel As Boolean
    ''' <summary>
    ''' Defaults to True, so GetResults asks the server to delete its copy of the results once every
    ''' table has been read locally.
    ''' </summary>
    Public Shared lDeleteAtEnd As Boolean = True
    ''' <summary>
    ''' Unhides the query, server and response text boxes on FrmQuery and enlarges it to fit them;
    ''' Me.Select then gives focus back to this form.
    ''' </summary>
    Private Sub Testing()

        With FrmQuery
            .txtQuery.Enabled = True
            .txtQuery.Visible = True
            .txtQueryEng.Enabled = True
            .txtQueryEng.Visible = True
            .txtLocServer.Text = cURL
            .txtLocServer.Enabled = True
            .txtLocServer.Visible = True
            .txtHTML.Enabled = True
            .txtHTML.Visible = True
            .Size = New System.Drawing.Size(780, 690)
            .Visible = True
            .Refresh()
        End With

        Me.Select()
    End Sub

    ''' <summary>
    ''' Setting TopMost on and then off brings the form to the front without keeping it above other
    ''' windows.
    ''' </summary>
    Private Sub FrmPerformQuery_Shown() _
        Handles Me.Shown
        lblVersion.Text = "Version" + vbLf + $"{My.Application.Info.Version.Major}.{My.Application.Info.Version.Minor}.{My.Application.Info.Version.Build}"
        ' Centres this form horizontally over FrmQuery and aligns their tops; e.g. FrmQuery at
        ' X=100 and 780 wide with this form 300 wide gives X = 100 + 390 - 150 = 340.
        Me.Location = New Point(FrmQuery.Location.X + (FrmQuery.Width / 2) - (Me.Width / 2), FrmQuery.Location.Y)
        Refresh()
        Me.TopMost = True
        Me.TopMost = False

        ' While lQueuedQuery is set, showing the form does not start the query by itself.
        If Not lQueuedQuery Then
            lblQueuedReport.Text = String.Empty
            'Reports can be queued now. :)
            StartQuery()
        End If
    End Sub

    ''' <summary>
    ''' Runs the steps in a fixed order: server, password, reset, query, results, Excel. Each step
    ''' takes continue_ ByRef and clears it on failure, which skips every later step. The dataset
    ''' cleanup and criteria handling at the end run either way.
    ''' </summary>
    Public Sub StartQuery()
        Dim continue_ = True

        If lShowDebug Then
            Call Testing()
        End If

        ''NORRIRA User ID and Password.
        cQueryParm = String.Empty
        cQueryEng = String.Empty
        cRegion = String.Empty
        cSpecialGroup = String.Empty
        ' The trimmed ID and password go into every server URL, and the ID is also bound as the
        ' @MVIID parameter in each SQL read.
        cMVIIDtarget = Trim(FrmQuery.InputMVIID.Text)
        cMVIpassWord = Trim(FrmQuery.InputPassword.Text)

        ' Only the DEMO ID changes the result program prefix; the database and result names start
        ' the same in both branches.
        If cMVIIDtarget = "DEMO" = True Then
            cDBname = "M"
            cResultName = "M"
            cResultPgm = "D"
        Else
            cDBname = "M"  'DataBase names
            cResultName = "M" 'Results Database names
            cResultPgm = "M" 'Perform Query & Get Results php
        End If
        ' Appending cVersion makes the table names and PHP script names version-specific. Because
        ' cDBname and cResultName get the same value, tables loaded under one name are found later
        ' under the other.
        cDBname &= cVersion
        cResultName &= cVersion
        cResultPgm &= cVersion

        'Check if they may run this report.
        continue_ = GetData.BuildSQLString(lShowDebug)

        'Check that the server can be reached.
        If continue_ Then
            ' A step that fails has already coloured its indicator and shown its own message, so
            ' StartQuery only needs the flag.
            CheckServer(continue_)
        End If

        'Check users password... If they can use the Query.
        If continue_ Then
            CheckPassword(continue_)
        End If

        'Remove all previous Result information from the server.
        If continue_ Then
            ResetResults(continue_)
        End If

        'Perform Query and Get Results.
        If continue_ Then
            PerformQuery(continue_)
        End If

        If continue_ Then
            ' Any nonzero code from GetResults stops the run before Excel.
            Dim alterresults = GetResults()
            shpResults.Refresh()
            If alterresults <> 0 Then
                continue_ = False
                ' The server results and local tables are discarded so that a partial load is
                ' never exported or carried into the next run.
                DeleteResults()
                EmptyDatasets()
                Select Case alterresults
                    ' No message here, because CheckSQLConnection already showed one before
                    ' returning 1.
                    Case 1
                        'For Hospice SQL Connection failed - Database down.
                    Case 2
                        shpResults.BackColor = RedColor
                        Call MsgBox("SQL Results failed." + vbLf + "The Application will exit.", MsgBoxStyle.Critical,
                                    "MySQL Error")
                    Case 4
                        ' In a queued run the failed query's description is collected, with
                        ' underscores shown as spaces, instead of opening a dialog that would
                        ' block the batch.
                        If lQueuedQuery Then
                            cFailedQueries += vbLf & Replace(cQueryEng, "_", " ") & vbLf
                        Else
                            Call MsgBox(
                                "An insufficient number of Hospices match your query." + vbLf + "Please limit your query to fewer parameters.",
                                MsgBoxStyle.Information, "Benchmarking Application")
                        End If
                    Case 3
                        Call MsgBox("SQL Results returned unknown.", MsgBoxStyle.Critical, "MySQL Error")
                    Case Else
                        Call MsgBox("An Unknown Error Occurred", MsgBoxStyle.Critical, "Benchmarking Application")
                End Select
            End If
        End If

        'Build Excel.
        If continue_ Then
            ' Excel runs only when the export is not switched off and Excel can be found.
            If lDontLoadExcel = False Then
                If CheckExcelInstalled() Then
                    Call ExportToExcel()
                Else
                    shpExcel.BackColor = OrangeColor
                    shpExcel.Refresh()
                    Call MsgBox("A locally installed version of Microsoft Excel was not found.",
                                MsgBoxStyle.Critical, "Missing Excel")
                End If 'Excel Not installed locally.
            Else
                shpExcel.BackColor = YellowColor
                shpExcel.Refresh()
                Call MsgBox("Don't Load Excel is set to True." + vbLf + "End.", MsgBoxStyle.Information, "Done")
            End If

            'Reduce memory
            GC.Collect()
            ' Waiting for pending finalizers after the collection lets the objects it freed finish
            ' their cleanup before the method goes on.
            GC.WaitForPendingFinalizers()
        End If   'If continue_ 

        'Empty Dataset
        EmptyDatasets()

        ' The criteria are reset but the special group text is kept, so it survives into the next
        ' query.
        If lClearCriteria Then
            Dim cSpec As String
            cSpec = FrmQuery.txtcSpecialGroup.Text
            FrmQuery.ResetCriteria()
            FrmQuery.txtcSpecialGroup.Text = cSpec
        End If

        ' An enabled Try Again button means a retry is on offer, so the query text and the form
        ' are kept. Otherwise the text is cleared and the form closes, unless the run is queued.
        If Not btnTryAgain.Enabled Then
            FrmQuery.txtQuery.Text = String.Empty
            FrmQuery.txtQueryEng.Text = String.Empty
            If Not lQueuedQuery Then
                Me.Close()
            End If
        End If

    End Sub
    ''' <summary>
    ''' The response is matched in order, so a "Welcome" anywhere wins. Empty text comes from the
    ''' exception that GetHTMLString blanks, and "Unable to connect" from any other exception it
    ''' catches or from the server itself.
    ''' </summary>
    Public Sub CheckServer(ByRef bContinue As Boolean)
        cURL = cServer & "/" & cVersion & "/CountResult.php"
        GetHTMLString()
        If lShowDebug Then
            Call ShowDiag()
        End If

        ' The flag is cleared first so that only the Welcome branch lets the chain continue.
        bContinue = False

        Select Case True
            Case InStr(cHTML, "Welcome") > 0
                shpServer.BackColor = GreenColor
                bContinue = True
            Case InStr(cHTML, "Unable to connect") > 0
                shpServer.BackColor = RedColor
                Call MsgBox("System is currently down." + vbLf + "Please try again in a couple minutes.",
                            MsgBoxStyle.Critical, "Connection Failure")
            Case cHTML = String.Empty
                shpServer.BackColor = RedColor
                Call MsgBox(
                    "Unable to connect to the server." + vbLf + vbLf +
                    "Please check that you have an internet connection. If you do, please check your firewall and proxy settings. The required firewall settings for the BA can be found on our website at bench-support.example -> Download BA -> Troubleshooting (https://bench-support.example/ba-error-codes.html)." + vbLf + vbLf +
                    "If our site is down, we may be experiencing issues on our end. We greatly apologize and hope to have any issues resolved as soon as possible. Please try again in a couple of hours.",
                    MsgBoxStyle.Critical, "Connection Failure")
            Case Else
                shpServer.BackColor = OrangeColor
                Call MsgBox(
                    "Unable to connect to the server." + vbLf +
                    "Please check your internet connection, firewall settings, and the BA is up-to-date.",
                    MsgBoxStyle.Critical, "Connection Failure")
        End Select

        shpServer.Refresh()
    End Sub
    ''' <summary>
    ''' The ID and password are escaped with Uri.EscapeDataString so that reserved characters
    ''' survive in the query string; sVersion is appended unescaped.
    ''' </summary>
    Public Sub CheckPassword(ByRef bContinue As Boolean)
        cURL = cServer & "/" & cVersion & "/CkPw_" & cResultPgm & ".php?User=" & Uri.EscapeDataString(cMVIIDtarget) & "&Pw=" & Uri.EscapeDataString(cMVIpassWord) &
               "&Version=" & sVersion
        GetHTMLString()
        If lShowDebug Then
            Call ShowDiag()
        End If

        ' lBadPass stays True unless the response contains "Check Passed.".
        lBadPass = True
        bContinue = False
        Select Case True
            Case InStr(cHTML, "Check Passed.") > 0
                bContinue = True
                lBadPass = False
                shpPassword.BackColor = GreenColor
                ' The group check runs only when a special group was requested, and only if the
                ' response lists groups; without the "Special Groups " label the query is allowed.
                If cSpecialGroup <> String.Empty Then
                    Dim cgroups As Integer
                    cgroups = InStr(cHTML, "Special Groups ")
                    If cgroups > 0 Then
                        ' "Special Groups " has 15 characters, so Substring(15 + cgroups - 1)
                        ' starts just after it; e.g. label at position 10 gives Substring(24).
                        ' Wrapping the uppercased group in commas stops "AB" matching inside
                        ' ",ABC,".
                        If InStr(cHTML.Substring(15 + cgroups - 1), "," + UCase(cSpecialGroup) + ",") = 0 Then
                            shpPassword.BackColor = RedColor
                            shpPassword.Refresh()
                            bContinue = False
                            MsgBox($"You are not allowed to query the Special Group ""{cSpecialGroup}"".{vbLf}Please re-enter your query without this group.", MsgBoxStyle.Information, "Query Blocked")
                        End If
                    End If
                End If
                shpPassword.Refresh()
                Exit Sub
            Case InStr(cHTML, "Failed To execute") > 0
                shpPassword.BackColor = YellowColor
                shpPassword.Refresh()
                MsgBox("Failed to execute.", MsgBoxStyle.Critical, "Error")
            Case InStr(cHTML, "Account Expired") > 0
                shpPassword.BackColor = OrangeColor
                shpPassword.Refresh()
                MsgBox("Account Expired.", MsgBoxStyle.Information, "Error")
            Case InStr(cHTML, "Connection Failed") > 0
                shpPassword.BackColor = RedColor
                shpPassword.Refresh()
                MsgBox("Failed to execute.", MsgBoxStyle.Critical, "Error")
            Case Else
                shpPassword.BackColor = RedColor
                shpPassword.Refresh()
                MsgBox("The provided ID and/or Password did not work." & Chr(13) & "Please try again.",
                       MsgBoxStyle.Information, "Error")

        End Select

    End Sub  'Verifies the user's account.
    ''' <summary>
    ''' DeleteResults leaves the server's reply in cHTML, and this method classifies that reply.
    ''' </summary>
    Public Sub ResetResults(ByRef bContinue As Boolean)
        Call DeleteResults()
        If lShowDebug Then Call ShowDiag()
        bContinue = False

        Select Case True
            ' "found to delete." also counts as success, so an account with nothing left on the
            ' server still continues.
            Case InStr(cHTML, "records deleted.") > 0 Or InStr(cHTML, "found to delete.") > 0
                shpReset.BackColor = GreenColor
                shpReset.Refresh()
                bContinue = True
            Case InStr(cHTML, "query failed") > 0
                shpReset.BackColor = YellowColor
                shpReset.Refresh()
                MsgBox("Query failed.", MsgBoxStyle.Critical, "Error")
            Case InStr(cHTML, "Unable to connect") > 0
                shpReset.BackColor = YellowColor
                shpReset.Refresh()
                MsgBox("Error 404", MsgBoxStyle.Critical, "Error")
            Case cHTML = String.Empty
                shpReset.BackColor = RedColor
                shpReset.Refresh()
                MsgBox("Returned Blank", MsgBoxStyle.Critical, "Error")
            Case Else
                shpReset.BackColor = OrangeColor
                shpReset.Refresh()
                MsgBox("Unknown Error.", MsgBoxStyle.Critical, "Error")
        End Select

        ' An early exit closes the form and still reports failure, so StartQuery skips the
        ' remaining steps.
        If lEarlyExit Then
            Me.Close()
            shpReset.Refresh()
            bContinue = False
            MsgBox("Reset Results set to exit early.", MsgBoxStyle.Information)
            Exit Sub
        End If

    End Sub  'Deletes all previous Query Results, on the server.
    ''' <summary>
    ''' cQueryParm is appended as it stands, so it must already be in URL form. Sec carries the
    ''' current second, 0 to 59.
    ''' </summary>
    Public Sub PerformQuery(ByRef bContinue As Boolean)
        Dim iSecond As Integer = Second(Now())
        'psuedo-random code. Must be different for each request to Get_Results.php. 
        'Its purpose is to name the Data Base file.
        'Users will make repeated requests, and each times data base must be different.
        cURL = cServer & "/" & cVersion & "/Result_" & cResultPgm & ".php?User=" & Uri.EscapeDataString(cMVIIDtarget) & "&Pw=" & Uri.EscapeDataString(cMVIpassWord) & _
               "&Region=" & Uri.EscapeDataString(cRegion) & "&Sec=" & Trim(Str(iSecond)) & "&Query=" & cQueryParm & "&Version=" & sVersion
        GetHTMLString()

        If lShowDebug Then Call ShowDiag()
        bContinue = False

        Select Case True
            ' Success needs all three markers in the reply; And evaluates each InStr.
            Case InStr(cHTML, "1 Us") > 0 And InStr(cHTML, "Dtl record ad") > 0 And
                InStr(cHTML, "1 Mo") > 0
                shpQuery.BackColor = GreenColor
                shpQuery.Refresh()
                bContinue = True
                Exit Sub
            Case cHTML = String.Empty
                shpQuery.BackColor = RedColor
                shpQuery.Refresh()
                btnTryAgain.Enabled = True
                Call MsgBox("Failed to perform the query.", MsgBoxStyle.Critical, "Benchmarking Application")
            ' Unlike the other failures, this one leaves Try Again disabled, so StartQuery clears
            ' the query and closes the form.
            Case InStr(cHTML, "No records") > 0
                shpQuery.BackColor = OrangeColor
                shpQuery.Refresh()
                Call MsgBox("Not enough Hospices match your query. Please limit your query to fewer parameters.",
                            MsgBoxStyle.Information, "Benchmarking Application")
            ' When FrmQuery is visible, the unexpected reply and its URL are shown there for
            ' inspection.
            Case Else
                shpQuery.BackColor = OrangeColor
                If FrmQuery.Visible Then
                    FrmQuery.txtLocServer.Text = cURL
                    FrmQuery.txtHTML.Text = cHTML
                    FrmQuery.Refresh()
                End If
                btnTryAgain.Enabled = True
                Call MsgBox("Failed to perform the query." + vbLf + "Please try again.", MsgBoxStyle.Critical,
                            "Benchmarking Application")
        End Select

    End Sub  'Perform Query and Get Results.
    ''' <summary>
    ''' Reads five tables over one connection into ResultsDataSet and returns the first nonzero
    ''' DoMySQL code. It then runs the calculators on three of them. The countdown label starts at
    ''' 7, and seven CountDown calls bring it to 0.
    ''' </summary>
    Public Function GetResults() As Integer
        '0= return successfully and got results.
        '1= Database - SQL down.
        '2= General error.
        '3= Query success but cannot do automated calculations. Very Rare.
        '4= Hit error, Less than 3 Hospices met query.
        If lShowDebug Then
            Console.WriteLine(cHTML)
            FrmQuery.txtHTML.Text = cHTML
        End If

        'Build path to all 4 result data tables.
        If CheckSQLConnection() = False Then
            ' The probe connection is opened and closed before the real one, so an unreachable
            ' server returns 1 before any table is read.
            Return 1
        End If

        Dim count As Integer

        'Tell Users Queries are Starting
        shpResults.BackColor = WhiteColor
        shpResults.Refresh()

        'Show the first numbers counting down.
        With labResultsCnt
            ' 7 matches the seven CountDown calls that follow.
            .Text = "7"
            ' With the shape as its parent, the label's location (15, 15) is relative to the
            ' shape.
            .Parent = shpResults
            .BackColor = Color.Transparent
            .BringToFront()
            .Location = New Point(15, 15)
            .Refresh()
        End With
        'Connect to the MySQLserver... to get MySQL.
        Dim mysqlConn = New MySqlConnection(cConnectString)

        '----Start SQL Activity.----
        mysqlConn.Open()

        ' This first read filters on cNORRIRAId and keeps only the lowest cPassWd, which is stored
        ' as the C_Loc table.
        Dim sqlstatement = "SELECT cPassWd FROM " & cDBname & " WHERE cNORRIRAId = @MVIID ORDER BY cPassWd LIMIT 1;"
        Dim table = cDBname & "C_Loc"
        count = DoMySQL(mysqlConn, sqlstatement, table)

        If count > 0 Then
            Return (count)
        ElseIf CInt(ResultsDataSet.Tables(table).Rows(0).Item("cPassWd").ToString) < 3 Then
            Return (4)
        End If

        'Updating Graphic
        CountDown(labResultsCnt)

        'M24_0_0  'M
        table = cDBname
        ' ORDER BY puts the row with the smallest cPassWd first, which is the row DoMySQL tests
        ' against 3.
        sqlstatement = $"SELECT * FROM {table} WHERE cMVIID = @MVIID ORDER BY cPassWd;"
        count = DoMySQL(mysqlConn, sqlstatement, table)

        If count > 0 Then
            Return (count)
        End If

        'Updating Graphic
        CountDown(labResultsCnt)

        'M24_0_0HH  'MHH
        table = cDBname & "HH"
        ' The HH, V and M tables follow the same pattern, differing only by suffix, and each stops
        ' the load on a nonzero code.
        sqlstatement = $"SELECT * FROM {table} WHERE cMVIID = @MVIID ORDER BY cPassWd;"
        count = DoMySQL(mysqlConn, sqlstatement, table)

        If count > 0 Then
            Return (count)
        End If

        'Updating Graphic
        CountDown(labResultsCnt)

        'M24_0_0V  'MV
        table = cDBname & "V"
        sqlstatement = $"SELECT * FROM {table} WHERE cMVIID = @MVIID ORDER BY cPassWd;"
        count = DoMySQL(mysqlConn, sqlstatement, table)

        If count > 0 Then
            Return (count)
        End If

        'Updating Graphic
        CountDown(labResultsCnt)
        'M24_0_0M  'MM
        table = cDBname & "M"
        sqlstatement = $"SELECT * FROM {table} WHERE cMVIID = @MVIID ORDER BY cPassWd;"
        count = DoMySQL(mysqlConn, sqlstatement, table)
        If count > 0 Then
            Return (count)
        End If

        ' The connection is closed once the last table is local, before the server copy is
        ' deleted.
        mysqlConn.Close()
        ' When debugging, the delete reply is shown so that its outcome can be checked.
        If lDeleteAtEnd Then
            DeleteResults()
            If lShowDebug Then FrmQuery.txtHTML.Text = cHTML
        End If

        'Updating Graphic
        CountDown(labResultsCnt)
        ' The lookup uses cResultName, but it finds the table loaded under cDBname because the two
        ' names are equal.
        DataSetCalculators.CalcPart(ResultsDataSet.Tables(cResultName))

        'Updating Graphic
        CountDown(labResultsCnt)
        DataSetCalculators.CalcPart(ResultsDataSet.Tables(cResultName & "HH"))

        'Updating Graphic
        CountDown(labResultsCnt)
        DataSetCalculators.CalcVendors(ResultsDataSet.Tables(cResultName & "V"))

        'Reset Items
        labResultsCnt.Text = String.Empty
        shpResults.BackColor = GreenColor

        Return (0)
    End Function  'Get Results

    ''' <summary>
    ''' Uses a separate connection only to test that the database can be reached. Finally closes it
    ''' on both paths, and exceptions other than MySqlException propagate to the caller.
    ''' </summary>
    Public Function CheckSQLConnection() As Boolean
        Dim mysqlConn = New MySqlConnection(cConnectString)

        Try
            mysqlConn.Open()
        Catch myerror As MySqlException
            shpResults.BackColor = RedColor
            ' Str renders the ConnectionState as its number, and Trim removes Str's leading space.
            MsgBox("Connect to Database FAILED." + vbLf + "SQL state returned " + Trim(Str(mysqlConn.State)) + "." +
                   vbLf + "Please check firewall settings." + vbLf + vbLf + "Try Again or Exit Program.", vbCritical,
                   "Connection Error")
            btnTryAgain.Enabled = True
            Return (False)
        Finally
            Call mysqlConn.Close()
        End Try

        Return True
    End Function 'Checks and Connects to MySQL
    ''' <summary>
    ''' Runs one SQL statement and, unless bypass is set, accepts the table only when the first
    ''' row's cPassWd is at least 3. Accepted tables are added to ResultsDataSet under the given
    ''' name.
    ''' </summary>
    Public Function DoMySQL(SQLConn As MySqlConnection, cSql As String, table As String,
                            Optional bypass As Boolean = False) _
        As Integer
        '0 = Successful.
        '2 = SQL failed to get results.  (General SQL failure.)
        '3 = Unknown result.
        '4 = generally bad data - less than 3 Hospices returned.

        ' Create MySqlCommand
        Dim sqlCmd = New MySqlCommand(cSql, SQLConn)

        ' Every statement passed in binds @MVIID to the current ID, as a string parameter of size
        ' 4.
        sqlCmd.Parameters.Add("@MVIID", MySqlDbType.String, 4).Value = cMVIIDtarget
        Dim mariaDataTable = New DataTable()

        Try
            ' Load the datatable
            sqlCmd.Connection = SQLConn
            sqlCmd.CommandType = CommandType.Text
            ' Load reads the whole result set into the DataTable before the reader is closed.
            Using reader As MySqlDataReader = sqlCmd.ExecuteReader()
                mariaDataTable.Load(reader)
                reader.Close()
            End Using
        Catch ex As Exception
            ' Any failure while reading closes the shared connection and returns 2, and GetResults
            ' stops at that code.
            SQLConn.Close()
            Return (2)
        End Try

        If bypass = False Then
            'No row for the member counts as no hospice.
            Select Case If(mariaDataTable.Rows.Count = 0, 0, CInt(mariaDataTable.Rows(0).Item("cPassWd").ToString))
                Case Is >= 3
                    ' The name is set before Add so the calculators can find the table later.
                    ' Because Add rejects a duplicate name, EmptyDatasets must clear the set
                    ' before a rerun.
                    mariaDataTable.TableName = table
                    ResultsDataSet.Tables.Add(mariaDataTable)
                Case Is < 3
                    shpResults.BackColor = OrangeColor
                    Call SQLConn.Close()
                    Return (4)
                Case Else
                    shpResults.BackColor = OrangeColor
                    Call SQLConn.Close()
                    Return (3)
            End Select
        Else
            ResultsDataSet.Tables.Add(mariaDataTable)
        End If
        Return (0)
    End Function
    ''' <summary>
    ''' Reads the label as a number, stores one less, and repaints.
    ''' </summary>
    Public Sub CountDown(lbl As Label)
        lbl.Text = CInt(lbl.Text) - 1
        ' At "9" the whole form is repainted; any other value repaints only the label.
        If lbl.Text = "9" Then
            Me.Refresh()
        Else
            lbl.Refresh()
        End If
    End Sub
    ''' <summary>
    ''' Writes the last request URL and response to the console and copies them into FrmQuery's
    ''' diagnostic boxes.
    ''' </summary>
    Public Sub ShowDiag()
        Console.WriteLine(cURL)
        Console.WriteLine(cHTML)

        FrmQuery.txtLocServer.Text = cURL
        FrmQuery.txtHTML.Text = cHTML
        FrmQuery.Refresh()
    End Sub
    ''' <summary>
    ''' Sends only the ID and password; the reply is left in cHTML for the caller.
    ''' </summary>
    Public Sub DeleteResults()
        cURL = cServer & "/" & cVersion & "/DeleteResult_" & cResultPgm & ".php?User=" & Uri.EscapeDataString(cMVIIDtarget) & "&Pw=" &
               Uri.EscapeDataString(cMVIpassWord)
        GetHTMLString()
    End Sub
    ''' <summary>
    ''' The only HTTP path. It never throws, and it always leaves its outcome in cHTML for the
    ''' caller to match on.
    ''' </summary>
    Public Sub GetHTMLString()
        Try
            Using webClient As New System.Net.WebClient
                Dim myUrl As New Uri(cURL)
                cHTML = webClient.DownloadString(myUrl)
            End Using
        Catch x As Exception
            ' Exceptions with this HResult leave cHTML empty, which callers treat as no
            ' connection. Any other exception yields "Unable to connect", text that CheckServer
            ' and ResetResults match.
            If x.HResult = &H80131509 Then
                If InStr(x.Message, "relationship for the SSL/TLS") > 1 = True Then
                    cHTML = String.Empty
                Else
                    cHTML = String.Empty
                End If
            Else
                cHTML = "Unable to connect"
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Returns False when no type is registered for the Excel ProgID.
    ''' </summary>
    Public Function CheckExcelInstalled() As Boolean
        Try
            Dim xlApp As Type = Type.GetTypeFromProgID("Excel.Application")
            If xlApp Is Nothing Then Return False
        Catch ex As NotImplementedException
            'No COM (Mono): ask for the application itself.
            Return CreateObject("Excel.Application") IsNot Nothing
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Clears all three datasets so the next run can add tables under the same names.
    ''' </summary>
    Public Sub EmptyDatasets()
        ResultsDataSet.Tables.Clear()
        VendorsDataSet.Tables.Clear()
        ProcessedDataSet.Tables.Clear()
    End Sub

    ''' <summary>
    ''' Closing this form always shows FrmQuery again.
    ''' </summary>
    Private Sub PerformQuery_Close() _
        Handles Me.Closed
        FrmQuery.Visible = True
    End Sub
    ''' <summary>
    ''' Disabling the button first means a successful retry lets StartQuery clear the query and
    ''' close the form. The indicators and counters are reset, and the whole chain reruns from the
    ''' server check.
    ''' </summary>
    Private Sub BtnTryAgain_Click() _
        Handles btnTryAgain.Click
        btnTryAgain.Enabled = False

        Dim col = Color.Transparent

        shpServer.BackColor = col
        shpPassword.BackColor = col

        shpReset.BackColor = col
        shpQuery.BackColor = col

        labResultsCnt.Text = String.Empty
        shpResults.BackColor = col

        labExcelCnt.Text = String.Empty
        shpExcel.BackColor = col

        Refresh()
        Call StartQuery()
    End Sub

End Class
