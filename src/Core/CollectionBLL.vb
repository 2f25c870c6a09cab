Namespace Cylaza.Sysatro.CAS.Core
    ''' <summary>The cash collection data of the page, on the PostgreSQL database of Web.config's connection string "CAS".</summary>
    Public Class CollectionBLL
        ''' <summary>
        ''' Quoted PostgreSQL to_char pattern, quotes included, spliced into the SQL text. HH is the
        ''' 12-hour hour and AM prints AM or PM, so the text matches .NET's dd/MM/yyyy hh:mm:ss tt.
        ''' </summary>
        Private Const DateTimeFormat As String = "'DD/MM/YYYY HH:MI:SS AM'"

        ''' <summary>
        ''' Returns an already opened connection. The caller owns it and must dispose it, as the
        ''' Using blocks below do.
        ''' </summary>
        Private Function OpenConnection() As NpgsqlConnection
            Dim con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("CAS").ConnectionString)
            con.Open()
            Return con
        End Function

        Private Function GetTable(ByVal sSql As String, ByVal ParamArray arrParams() As NpgsqlParameter) As DataTable
            Dim dt_Table As New DataTable
            ' Connection, command and adapter are all disposed before returning, so the filled
            ' table stands on its own.
            Using con As NpgsqlConnection = OpenConnection(), cmd As New NpgsqlCommand(sSql, con)
                cmd.Parameters.AddRange(arrParams)
                Using adapter As New NpgsqlDataAdapter(cmd)
                    adapter.Fill(dt_Table)
                End Using
            End Using
            Return dt_Table
        End Function

        ''' <summary>The database server's date and time, as dd/MM/yyyy hh:mm:ss tt.</summary>
        Public Function GetSysdate() As String
            ' The query has no FROM clause, so exactly one row comes back. The time is the
            ' database server's clock.
            Return GetTable("SELECT to_char(now(), " & DateTimeFormat & ")").Rows(0)(0)
        End Function

        Public Function Get_UserCashCloseShift(ByVal sUserCode As String) As DataTable
            ' Newest start first, so row 0 is the user's latest shift. StartDate carries the date
            ' without the time.
            Return GetTable("SELECT ucc_status, to_char(ucd_stdate, 'DD/MM/YYYY') AS ""StartDate"" FROM user_cash_close_shift" &
                            " WHERE us_code = @us_code ORDER BY ucd_stdate DESC", New NpgsqlParameter("us_code", sUserCode))
        End Function

        ''' <summary>The user's shifts, newest first, with the bills summed within each; only those of the last sDays days when sDays is a number.</summary>
        Public Function GetUserCashCloseBills(ByVal sUserCode As String, ByVal sDays As String) As DataTable
            ' Amount sums the user's bills from the shift's start to its end, or to now() while
            ' the shift has no end; a shift without bills shows 0. Example: bills of 100 and 50.25
            ' inside an eight-hour closed shift, plus 999 a day after it ends, give 150.25.
            Dim sSql As String = "SELECT to_char(s.ucd_stdate, " & DateTimeFormat & ") AS ""STDATE""," &
                " coalesce(to_char(s.ucd_eddate, " & DateTimeFormat & "), '') AS ""EDDATE""," &
                " coalesce(to_char(s.ucc_date, " & DateTimeFormat & "), '') AS ""dDate""," &
                " (SELECT coalesce(sum(b.bill_amount), 0) FROM bills b WHERE b.us_code = s.us_code" &
                "   AND b.bill_date >= s.ucd_stdate AND b.bill_date <= coalesce(s.ucd_eddate, now())) AS ""Amount""," &
                " s.ucc_amount AS ""CashCloseAmt""," &
                " CASE s.ucc_status WHEN 'O' THEN 'Open' ELSE 'Close' END AS ""UCC_STATUS""" &
                " FROM user_cash_close_shift s WHERE s.us_code = @us_code"
            Dim iDays As Integer
            ' An empty, Nothing or non-numeric sDays lists every shift. With 2, a shift begun an
            ' hour ago stays and one begun three days ago drops out.
            If Integer.TryParse(sDays, iDays) Then
                sSql &= " AND s.ucd_stdate >= now() - @days * interval '1 day'"
            End If
            ' days is always sent, holding 0 when sDays did not parse, but only the filtered SQL
            ' refers to it.
            Return GetTable(sSql & " ORDER BY s.ucd_stdate DESC", New NpgsqlParameter("us_code", sUserCode), New NpgsqlParameter("days", iDays))
        End Function

        ''' <summary>Stores the shift with the given status; True when the row is in.</summary>
        Public Function UserCashCloseShift_Open(ByVal objShift As Domain.UserCashCloseShift, ByVal sStatus As String) As Boolean
            ' Only these four columns are written, so end date, close date and close amount keep
            ' the table's defaults. Database errors surface as exceptions, and True means exactly
            ' one row went in.
            Using con As NpgsqlConnection = OpenConnection(),
                  cmd As New NpgsqlCommand("INSERT INTO user_cash_close_shift (mh_code, us_code, ucc_status, ucd_stdate) VALUES (@mh_code, @us_code, @ucc_status, @ucd_stdate)", con)
                cmd.Parameters.AddWithValue("mh_code", objShift.CashClose_mh_code)
                cmd.Parameters.AddWithValue("us_code", objShift.CashClose_us_code)
                cmd.Parameters.AddWithValue("ucc_status", sStatus)
                cmd.Parameters.AddWithValue("ucd_stdate", objShift.CashClose_ucd_stdate)
                Return cmd.ExecuteNonQuery() = 1
            End Using
        End Function
    End Class
End Namespace
