Public Class GenFunction

    ' Sends a request without a signed-in user to the sign-in page and ends it.
    Public Sub CheckSession()
        Dim context As HttpContext = HttpContext.Current
        If Len(context.Session("UserCode")) <= 0 Then
            context.Response.Redirect("~/Login.aspx?ReturnUrl=" & HttpUtility.UrlEncode(context.Request.RawUrl), True)
        End If
    End Sub

    ' Runs the script in the browser once the page, or a partial postback, has rendered; each call its own key, in call order.
    Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal addScriptTags As Boolean)
        Dim count As Integer = CInt(If(page.Items("RunScript"), 0)) + 1
        page.Items("RunScript") = count
        ScriptManager.RegisterStartupScript(page, page.GetType(), "RunScript" & count, script, addScriptTags)
    End Sub

    Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal source As String, ByVal detail As String)
        Dim logFile As String = HttpContext.Current.Server.MapPath(ConfigurationManager.AppSettings("LogFile"))
        Directory.CreateDirectory(Path.GetDirectoryName(logFile))
        File.AppendAllText(logFile, Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & message & " " & source & " " & detail & vbCrLf & If(ex Is Nothing, "", ex.ToString & vbCrLf))
    End Sub

    Public Function ConvertToDate(ByVal text As String, ByRef result As Date, ByVal format As String) As Boolean
        Return Date.TryParseExact(text, format, CultureInfo.InvariantCulture, DateTimeStyles.None, result)
    End Function

    Public Function GetDateString(ByVal value As Date, ByVal format As String) As String
        Return value.ToString(format, CultureInfo.InvariantCulture)
    End Function

End Class
