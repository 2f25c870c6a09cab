' Sign-in stand-in: the larger program's sign-in is not rebuilt here. Served at ~/Login.aspx, it keeps
' UserName, UserCode and HoCode from its query string in the session, showing a plain form for them when
' UserName or UserCode is missing, and sends the browser on to the page. No password, no user table.
Public Class Login
    Implements IHttpHandler, SessionState.IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim query As Specialized.NameValueCollection = context.Request.QueryString
        If query("UserName") = "" Or query("UserCode") = "" Then
            context.Response.Write("<!DOCTYPE html><html><head><title>Sign in</title></head><body><form method=""get"">" &
                "UserName <input name=""UserName"" /> UserCode <input name=""UserCode"" /> HoCode <input name=""HoCode"" />" &
                " <input type=""submit"" value=""Sign in"" /></form></body></html>")
            Return
        End If
        For Each sName As String In {"UserName", "UserCode", "HoCode"}
            context.Session(sName) = query(sName)
        Next
        context.Response.Redirect("~/Collection/UserCashCloseShift.aspx")
    End Sub
End Class
