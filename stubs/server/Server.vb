'Stand-in for the benchmarking web server, which can't be had here. A console program that
'answers the program's requests {server}/{version}/NAME.php (P in NAME is M, or D for the ID
'DEMO; both are served alike) from the MariaDB database that stubs/schema.sql sets up: it checks
'members, runs the program's query condition over the hospices and writes the member's result
'rows. Its address and database user are in App.config.
Module Server
    'Columns of each result table after cMVIID (and cNORRIRAId in the first) and cPassWd.
    Private ReadOnly ResultColumns As New Dictionary(Of String, String()) From {
        {"", {"cRegion", "fADC", "fLengthOfStay", "fCostPerDay", "fHospiceCount"}},
        {"HH", {"fHHVisits", "fHHCostPerVisit", "fHospiceCount"}},
        {"V", {"cPharmacyVendor", "fPharmacyRating", "cDMEVendor", "fDMERating", "cPatientSys", "fPatientSysRating", "fCount"}},
        {"M", {"cOpenAccess", "fADC", "fLengthOfStay", "fCostPerDay"}}}

    Sub Main()
        Dim listener As New Net.HttpListener
        listener.Prefixes.Add(Configuration.ConfigurationManager.AppSettings("Prefix"))
        listener.Start()
        Console.WriteLine("Benchmarking server stand-in listening at " & listener.Prefixes.First)
        Do
            Dim context = listener.GetContext()
            Dim reply As String
            Try
                reply = Answer(context.Request.Url.Segments, context.Request.QueryString)
            Catch ex As Exception
                reply = "Failed To execute: " & ex.Message
            End Try
            If reply Is Nothing Then
                context.Response.StatusCode = 404
                reply = "Not Found"
            End If
            Dim bytes = Text.Encoding.UTF8.GetBytes(reply)
            context.Response.OutputStream.Write(bytes, 0, bytes.Length)
            context.Response.Close()
        Loop
    End Sub

    'segments: "/", "{version}/", "NAME.php".
    Private Function Answer(segments As String(), query As Specialized.NameValueCollection) As String
        If segments.Length <> 3 Then Return Nothing
        Dim version = segments(1).TrimEnd("/"c)
        Dim name = segments(2).Split("_"c, "."c)(0)
        If name = "CountResult" Then Return "Welcome to the benchmarking server."

        Using conn As New MySqlConnection(Configuration.ConfigurationManager.AppSettings("ConnectString"))
            conn.Open()
            Dim user = query("User")
            Dim check = CheckPassword(conn, user, query("Pw"))
            If name = "CkPw" OrElse Not check.StartsWith("Check Passed.") Then Return check
            Select Case name
                Case "DeleteResult"
                    Dim deleted = ResultColumns.Keys.Sum(Function(key) Command(conn, $"DELETE FROM M{version}{key} WHERE cMVIID = @User", user).ExecuteNonQuery())
                    Return If(deleted > 0, $"{deleted} records deleted.", "No records found to delete.")
                Case "Result"
                    Return WriteResults(conn, version, user, query("Query"))
            End Select
        End Using
        Return Nothing
    End Function

    Private Function CheckPassword(conn As MySqlConnection, user As String, password As String) As String
        Using reader = Command(conn, "SELECT cPassword, dExpires < CURDATE() AS lExpired, cSpecialGroups FROM members WHERE cMVIID = @User", user).ExecuteReader()
            If Not reader.Read() OrElse reader.GetString("cPassword") <> password Then Return "Check Failed."
            If reader.GetBoolean("lExpired") Then Return "Account Expired"
            Return "Check Passed. Special Groups " & reader.GetString("cSpecialGroups").ToUpper
        End Using
    End Function

    'The hospices that meet the program's condition, run as given, are the member's peers.
    Private Function WriteResults(conn As MySqlConnection, version As String, user As String, condition As String) As String
        Dim peers = "FROM hospices WHERE cMVIID <> @User " & condition
        Dim count = CInt(Command(conn, "SELECT COUNT(*) " & peers, user).ExecuteScalar())
        If count = 0 Then Return "No records met the query."

        For Each table In ResultColumns
            Dim keys = If(table.Key = String.Empty, "cMVIID, cNORRIRAId", "cMVIID")
            Dim values = If(table.Key = String.Empty, "@User, @User", "@User")
            Dim columns = String.Join(", ", table.Value)
            Dim model = String.Join(", ", table.Value.Select(Function(c) If(c.StartsWith("c") OrElse c.EndsWith("Count"), "NULL", $"AVG({c})")))
            Dim insert = $"INSERT INTO M{version}{table.Key} ({keys}, cPassWd, {columns}) SELECT {values}, "
            'The member's own row, its peers (not in the model table), and the model row last.
            Command(conn, insert & $"@N, {columns} FROM hospices WHERE cMVIID = @User", user, count).ExecuteNonQuery()
            If table.Key <> "M" Then
                Command(conn, insert & $"@N + ROW_NUMBER() OVER (ORDER BY cMVIID), {columns} " & peers, user, count).ExecuteNonQuery()
            End If
            Command(conn, insert & $"2 * @N + 1, {model} " & peers, user, count).ExecuteNonQuery()
        Next table
        Return $"1 User record added. {count} Dtl record added. 1 Model record added."
    End Function

    Private Function Command(conn As MySqlConnection, sql As String, user As String, Optional count As Integer = 0) As MySqlCommand
        Dim cmd As New MySqlCommand(sql, conn)
        cmd.Parameters.AddWithValue("@User", user)
        cmd.Parameters.AddWithValue("@N", count)
        Return cmd
    End Function
End Module
