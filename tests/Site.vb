''' <summary>A browser on the started site: keeps its session cookie, posts the page's form back as a browser does,
''' and reads the answer; with the database of the site for the rows other parts of the program write.</summary>
Public Class Site
    Private ReadOnly cookies As New CookieContainer
    Public Property Html As String
    Public Property Path As String

    ''' <summary>Signs in through the stand-in as a user whose shifts and bills are first removed.</summary>
    Public Shared Function SignIn(ByVal sName As String, ByVal sCode As String, Optional ByVal sQuery As String = "&HoCode=H1") As Site
        Sql("DELETE FROM user_cash_close_shift WHERE us_code = @p0", sCode)
        Sql("DELETE FROM bills WHERE us_code = @p0", sCode)
        Dim site As New Site
        site.Open("/Login.aspx?UserName=" & sName & "&UserCode=" & sCode & sQuery)
        Return site
    End Function

    Public Shared Function Sql(ByVal sText As String, ByVal ParamArray values() As Object) As Object
        Using con As New NpgsqlConnection("Host=127.0.0.1;Database=cas;Username=cas;Password=cas"), cmd As New NpgsqlCommand(sText, con)
            con.Open()
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, values(i))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Public Function Open(ByVal sPath As String, Optional ByVal form As Dictionary(Of String, String) = Nothing) As String
        Dim request As HttpWebRequest = WebRequest.Create("http://127.0.0.1:8080" & sPath)
        request.CookieContainer = cookies
        If form IsNot Nothing Then
            request.Method = "POST"
            request.ContentType = "application/x-www-form-urlencoded"
            Using writer As New StreamWriter(request.GetRequestStream())
                writer.Write(String.Join("&", form.Select(Function(f) f.Key & "=" & Uri.EscapeDataString(f.Value))))
            End Using
        End If
        Using response As WebResponse = request.GetResponse(), reader As New StreamReader(response.GetResponseStream())
            Path = response.ResponseUri.PathAndQuery
            Html = reader.ReadToEnd()
        End Using
        Return Html
    End Function

    ''' <summary>Posts the form with its enabled fields and the given name, value pairs, as a click would.</summary>
    Public Function PostBack(ByVal ParamArray fields() As String) As String
        Dim form As New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(Html, "<input ([^>]*)>")
            If Not input.Value.Contains("disabled=") AndAlso Not input.Value.Contains("type=""submit""") Then
                form(Attribute(input.Value, "name")) = Attribute(input.Value, "value")
            End If
        Next
        For i As Integer = 0 To fields.Length - 1 Step 2
            form(fields(i)) = fields(i + 1)
        Next
        Return Open(Path, form)
    End Function

    Public Shared Function Attribute(ByVal sTag As String, ByVal sName As String) As String
        Return WebUtility.HtmlDecode(Regex.Match(sTag, " " & sName & "=""([^""]*)""").Groups(1).Value)
    End Function

    Public Function Input(ByVal sId As String) As String
        Return Regex.Match(Html, "<input [^>]*id=""" & sId & """[^>]*>").Value
    End Function

    ''' <summary>The message of the last ShowError call that the answer makes.</summary>
    Public Function Message() As String
        Dim calls As MatchCollection = Regex.Matches(Html, "ShowError\('\w+','([^']*)'\)")
        Return If(calls.Count = 0, "", calls(calls.Count - 1).Groups(1).Value)
    End Function

    ''' <summary>The cells of the grid's shift rows.</summary>
    Public Function Rows() As List(Of String())
        Return (From row As Match In Regex.Matches(Html, "<tr[^>]*>(.*?)</tr>", RegexOptions.Singleline)
                Let cells = (From cell As Match In Regex.Matches(row.Groups(1).Value, "<td[^>]*>(.*?)</td>", RegexOptions.Singleline)
                             Select cell.Groups(1).Value.Trim()).ToArray()
                Where cells.Length = 7 Select cells).ToList()
    End Function
End Class
