''' <summary>
''' Stand-in for the hospital system's sign-in service, which is not part of this page. It takes a
''' user code, with no password check, stores it as Session("UserCode") and returns to the page
''' named in ReturnUrl.
''' </summary>
Public Class SignIn
    Implements IHttpHandler, SessionState.IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim returnUrl As String = If(context.Request("ReturnUrl"), "")
        If Not returnUrl.StartsWith("/") Then returnUrl = "~/"
        Dim userCode As String = Trim(context.Request.Form("UserCode"))
        If userCode <> "" Then
            context.Session("UserCode") = userCode
            context.Response.Redirect(returnUrl)
        End If
        context.Response.ContentType = "text/html"
        context.Response.Write("<!DOCTYPE html><html><head><title>Sign in</title></head><body><form method=""post"">" &
            "<input type=""hidden"" name=""ReturnUrl"" value=""" & HttpUtility.HtmlAttributeEncode(returnUrl) & """ />" &
            "<label>User code <input type=""text"" name=""UserCode"" id=""UserCode"" /></label> " &
            "<input type=""submit"" id=""btSignIn"" value=""Sign in"" /></form></body></html>")
    End Sub
End Class
