''' <summary>The jobs of the page, each through the started site (README's test command starts it).</summary>
Public Class PageTests
    Private Const PagePath As String = "/Collection/UserCashCloseShift.aspx"

    ''' <summary>
    ''' Counts the matches of a pattern, used to check that opening and closing tags pair up.
    ''' </summary>
    Private Shared Function Count(ByVal sHtml As String, ByVal sPattern As String) As Integer
        Return Regex.Matches(sHtml, sPattern).Count
    End Function

    <Fact>
    Public Sub OpenPage_ShowsTheDatabaseDateAndTheUser()
        Dim site As Site = Site.SignIn("ANNA", "T1")
        Assert.Equal(PagePath, site.Path)
        ' The date box must parse in the invariant culture and fall within the minute before the
        ' database's localtimestamp(0), which is read after the page. This ties the shown time to
        ' the database clock.
        Dim shown As Date = Date.ParseExact(Site.Attribute(site.Input("txtFDate"), "value"), "dd/MM/yyyy hh:mm:ss tt", Globalization.CultureInfo.InvariantCulture)
        Dim databaseNow As Date = Site.Sql("SELECT localtimestamp(0)")
        Assert.InRange(shown, databaseNow.AddMinutes(-1), databaseNow)
        Assert.Contains("disabled=""disabled""", site.Input("txtUserName"))
        Assert.Equal("ANNA", Site.Attribute(site.Input("txtUserName"), "value"))
        Assert.DoesNotContain("disabled=", site.Input("btnProcess"))
        Assert.Contains("src=""../javascript/jquery/jquery.min.js""", site.Html)
        Assert.Contains("function ShowError(type, message)", site.Html)
        Assert.Contains("<div id=""divMessage"">", site.Html)
        For Each sTag As String In {"div", "table", "tr", "td"}
            ' The space-or-> guard keeps a pattern such as <tr from also counting longer tag names
            ' such as <track.
            Assert.Equal(Count(site.Html, "<" & sTag & "[ >]"), Count(site.Html, "</" & sTag & ">"))
        Next
    End Sub

    <Fact>
    Public Sub OpenPage_WithAnOpenShift_DisablesOpen()
        Dim site As Site = Site.SignIn("ANNA", "T1")
        ' The row is written straight to the database; reopening the page then makes it reread the
        ' user's latest shift.
        Site.Sql("INSERT INTO user_cash_close_shift (mh_code, us_code, ucc_status, ucd_stdate) VALUES ('H1', @p0, 'O', localtimestamp)", "T1")
        site.Open(PagePath)
        Assert.Equal("Shift Already Opened.", site.Message())
        Assert.Contains("disabled=""disabled""", site.Input("btnProcess"))

        ' Moving the start back two days turns the same open shift into an overdue close. The
        ' expected text uses the test host's date minus two days, so both clocks must agree on the
        ' day.
        Site.Sql("UPDATE user_cash_close_shift SET ucd_stdate = localtimestamp - interval '2 days' WHERE us_code = @p0", "T1")
        site.Open(PagePath)
        Assert.Equal("Cash Close Not Done On " & Date.Now.AddDays(-2).ToString("dd/MM/yyyy"), site.Message())
        Assert.Contains("disabled=""disabled""", site.Input("btnProcess"))
    End Sub

    <Fact>
    Public Sub Open_StoresOneOpenShiftWithTheShownDate()
        Dim site As Site = Site.SignIn("BEN", "T2", "&HoCode=H7")
        ' A second Site has its own cookie container. It is therefore a separate session for the
        ' same user, holding a page rendered before any shift exists.
        Dim otherTab As New Site
        otherTab.Open("/Login.aspx?UserName=BEN&UserCode=T2&HoCode=H7")
        Dim shown As String = Site.Attribute(site.Input("txtFDate"), "value")
        ' hidUserName is posted as T9, yet the row is checked under T2 with H7 from the sign-in.
        site.PostBack("btnProcess", "Open", "hidUserName", "T9")
        Assert.Equal("Shift Opened.", site.Message())
        ' The stored start, formatted the same way as the box, must equal the shown text, so the
        ' displayed time is what gets saved.
        Assert.Equal("H7 O " & shown, Site.Sql("SELECT mh_code || ' ' || ucc_status || ' ' || to_char(ucd_stdate, 'DD/MM/YYYY HH:MI:SS AM') FROM user_cash_close_shift WHERE us_code = @p0", "T2"))

        ' The stale tab still has Open enabled, so the open-shift check must happen on the click
        ' itself; the row count stays at 1.
        otherTab.PostBack("btnProcess", "Open")
        Assert.Equal("Shift Already Opened.", otherTab.Message())
        Assert.Equal(1L, Site.Sql("SELECT count(*) FROM user_cash_close_shift WHERE us_code = @p0", "T2"))
    End Sub

    <Fact>
    Public Sub Open_WithoutAUserName_AsksForTheUser()
        Dim site As Site = Site.SignIn("NORTENIX", "T3")
        Assert.DoesNotContain("disabled=", site.Input("txtUserName"))
        ' An empty user name must be refused before any insert, leaving no row for T3.
        site.PostBack("btnProcess", "Open", "txtUserName", "")
        Assert.Equal("Please Choose The User.", site.Message())
        Assert.Equal(0L, Site.Sql("SELECT count(*) FROM user_cash_close_shift WHERE us_code = @p0", "T3"))
    End Sub

    <Fact>
    Public Sub PreviousShifts_ListsTheShiftsWithTheBillsWithinEach()
        Dim site As Site = Site.SignIn("CARA", "T4")
        ' Setting __EVENTTARGET to btnSearch imitates the search postback. With no shifts, the
        ' page reports No Data found, shows no rows and leaves the footer out.
        site.PostBack("__EVENTTARGET", "btnSearch")
        Assert.Equal("No Data found", site.Message())
        Assert.Empty(site.Rows())
        Assert.DoesNotContain("id=""divFooterTools""", site.Html)

        ' Creates a closed shift that started three days ago, ran eight hours and was closed at
        ' 150, plus an open shift begun an hour ago.
        Site.Sql("INSERT INTO user_cash_close_shift (mh_code, us_code, ucc_status, ucd_stdate, ucd_eddate, ucc_date, ucc_amount) VALUES" &
                 " ('H1', @p0, 'C', localtimestamp - interval '3 days', localtimestamp - interval '3 days' + interval '8 hours', localtimestamp - interval '2 days', 150)," &
                 " ('H1', @p0, 'O', localtimestamp - interval '1 hour', NULL, NULL, NULL)", "T4")
        ' Bills of 100 and 50.25 fall inside the closed shift and 999 falls after its end. A bill
        ' of 20 falls inside the open shift, and 7 belongs to T5.
        Site.Sql("INSERT INTO bills (mh_code, us_code, bill_date, bill_amount) VALUES ('H1', @p0, localtimestamp - interval '3 days' + interval '1 hour', 100)," &
                 " ('H1', @p0, localtimestamp - interval '3 days' + interval '7 hours', 50.25), ('H1', @p0, localtimestamp - interval '2 days', 999)," &
                 " ('H1', @p0, localtimestamp - interval '30 minutes', 20), ('H1', 'T5', localtimestamp - interval '30 minutes', 7)", "T4")
        ' Posting T5 in hidUserName does not change whose shifts are listed; T5's bill of 7 stays
        ' out.
        site.PostBack("__EVENTTARGET", "btnSearch", "hidUserName", "T5")
        Dim rows As List(Of String()) = site.Rows()
        Assert.Equal(2, rows.Count)
        ' Row 1 is the newest, the open shift: blank end date, close date and close amount show as
        ' &nbsp;, and the amount is 20.00. Column 1, the varying start, is skipped.
        Assert.Equal({"1", "&nbsp;", "&nbsp;", "20.00", "&nbsp;", "<span class='Openspan'>Open</span>"}, rows(0).Where(Function(c, i) i <> 1))
        ' 100 + 50.25 = 150.25, and the close amount is 150.00.
        Assert.Equal({"2", "150.25", "150.00", "<span class='Closespan'>Close</span>"}, {rows(1)(0), rows(1)(4), rows(1)(5), rows(1)(6)})
        Assert.Matches("^\d\d/\d\d/\d{4} \d\d:\d\d:\d\d [AP]M$", rows(1)(2))
        Assert.Matches("id=""divFooterTools""[^>]*>\s*<span id=""lbltitle"" class=""lbltitle"">Previous Cash Close Shifts of CARA</span>", site.Html)

        ' Days=2 in the query string keeps only shifts begun within two days, so only the open
        ' shift, numbered 1, remains.
        site.Open(PagePath & "?Days=2")
        site.PostBack("__EVENTTARGET", "btnSearch")
        Assert.Equal({"1"}, site.Rows().Select(Function(r) r(0)))
    End Sub

    <Fact>
    Public Sub PreviousShifts_PagesByFifteen()
        Dim site As Site = Site.SignIn("EDDA", "T6")
        ' Seventeen closed shifts, one per day back, fill a first page of 15.
        Site.Sql("INSERT INTO user_cash_close_shift (mh_code, us_code, ucc_status, ucd_stdate) SELECT 'H1', @p0, 'C', localtimestamp - i * interval '1 day' FROM generate_series(1, 17) i", "T6")
        site.PostBack("__EVENTTARGET", "btnSearch")
        Assert.Equal(15, site.Rows().Count)
        ' Page$2 sent to grdList is the grid's pager postback. Row numbers continue across pages
        ' as 16 and 17.
        site.PostBack("__EVENTTARGET", "grdList", "__EVENTARGUMENT", "Page$2")
        Assert.Equal({"16", "17"}, site.Rows().Select(Function(r) r(0)))
    End Sub

    <Fact>
    Public Sub Clear_ResetsTheDateAndUserAndEmptiesTheGrid()
        Dim site As Site = Site.SignIn("NORTENIX", "T3")
        Site.Sql("INSERT INTO user_cash_close_shift (mh_code, us_code, ucc_status, ucd_stdate) VALUES ('H1', @p0, 'C', localtimestamp - interval '1 day')", "T3")
        site.PostBack("__EVENTTARGET", "btnSearch")
        Assert.Single(site.Rows())
        ' After Clear, the posted name ZED and the blank date are replaced by the signed-in user
        ' and a full date and time.
        site.PostBack("__EVENTTARGET", "btn_clear", "txtUserName", "ZED", "txtFDate", "")
        Assert.Empty(site.Rows())
        Assert.Equal("NORTENIX", Site.Attribute(site.Input("txtUserName"), "value"))
        Assert.Matches("^\d\d/\d\d/\d{4} \d\d:\d\d:\d\d [AP]M$", Site.Attribute(site.Input("txtFDate"), "value"))
    End Sub

    <Fact>
    Public Sub OpenPage_WithoutSigningIn_GoesToTheSignInPage()
        Dim site As New Site
        site.Open(PagePath)
        ' Without a UserCode in the session, the redirect is followed, so the final path is the
        ' sign-in page.
        Assert.Equal("/Login.aspx", site.Path)
    End Sub

    <Fact>
    Public Sub Open_Failing_IsLoggedAndSaysFailedToSave()
        ' Resolved from the test output folder to the log file that AddToLogFile appends to.
        Dim logFile As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../src/App_Data/ErrorLog.txt")
        ' The empty third argument signs in without any HoCode, and Open is then expected to fail.
        Dim site As Site = Site.SignIn("FINN", "T7", "")
        ' Counting before and after tolerates earlier failures already in the log; exactly one new
        ' btnProcess_Click line must appear.
        Dim logged As Integer = If(File.Exists(logFile), File.ReadAllLines(logFile).Count(Function(l) l.Contains("Method : btnProcess_Click")), 0)
        site.PostBack("btnProcess", "Open")
        Assert.Equal("Failed to Save.", site.Message())
        Assert.Equal(logged + 1, File.ReadAllLines(logFile).Count(Function(l) l.Contains("Method : btnProcess_Click")))
        Assert.Equal(0L, Site.Sql("SELECT count(*) FROM user_cash_close_shift WHERE us_code = @p0", "T7"))
    End Sub
End Class
