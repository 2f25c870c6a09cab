Namespace Cylaza.Sysatro.CAS.Core
    Public Class GenFunction
        ''' <summary>Sends the browser to the sign-in page when no user is signed in.</summary>
        Public Sub CheckSession()
            If HttpContext.Current.Session("UserCode") Is Nothing Then
                HttpContext.Current.Response.Redirect("~/Login.aspx")
            End If
        End Sub

        Public Function ConvertToDate(ByVal sText As String, ByRef dResult As Date, ByVal sFormat As String) As Boolean
            Return Date.TryParseExact(sText, sFormat, CultureInfo.InvariantCulture, DateTimeStyles.None, dResult)
        End Function

        ''' <summary>Appends a dated line to the site's log file, App_Data/ErrorLog.txt.</summary>
        Public Sub AddToLogFile(ByVal sMessage As String, ByVal ex As Exception, ByVal sInfo1 As String, ByVal sInfo2 As String)
            Dim sLine As String = Date.Now.ToString("dd/MM/yyyy HH:mm:ss") & " " & sMessage & " " & ex.ToString()
            For Each sInfo As String In {sInfo1, sInfo2}
                If sInfo <> "" Then sLine &= " " & sInfo
            Next
            File.AppendAllText(Hosting.HostingEnvironment.MapPath("~/App_Data/ErrorLog.txt"), sLine & Environment.NewLine)
        End Sub
    End Class
End Namespace
