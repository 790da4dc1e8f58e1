' Stand-in for the application's sign-in, which is not part of this project: a plain form that puts
' a user code, hospital code and store counter into the session keys that the real sign-in sets, then goes
' on to the page that sent the user here (ReturnUrl), else to the PO Conversion page. It checks no password.
Public Class SignIn
    Implements IHttpHandler, System.Web.SessionState.IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        If context.Request.HttpMethod = "POST" Then
            context.Session("UserCode") = context.Request.Form("UserCode")
            context.Session("HoCode") = context.Request.Form("HoCode")
            context.Session("StoreCounter") = context.Request.Form("StoreCounter")
            Dim returnUrl As String = context.Request.QueryString("ReturnUrl")
            context.Response.Redirect(If(returnUrl IsNot Nothing AndAlso returnUrl.StartsWith("/") AndAlso Not returnUrl.StartsWith("//"), returnUrl, "~/PharmacyStore/POconversion.aspx"), False)
            Return
        End If
        context.Response.ContentType = "text/html"
        context.Response.Write("<!DOCTYPE html><html><head><title>Sign in</title></head><body><form method=""post"">" &
            "<p><label>User code <input name=""UserCode"" required></label></p>" &
            "<p><label>Hospital code <input name=""HoCode"" required></label></p>" &
            "<p><label>Store counter <input name=""StoreCounter"" required></label></p>" &
            "<p><input type=""submit"" value=""Sign in""></p></form></body></html>")
    End Sub

End Class
