' STAND-IN for the larger program's sign-in page, which is not part of this project. It signs in
' whoever types a user code: no password, no user table. Mapped to /Login.aspx in web.config.
Imports System.Web.SessionState

Public Class LoginStub
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' GET shows a one-field form; POST stores the user code in Session("uId") and goes back to
    ''' the ReturnUrl.
    ''' </summary>
    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim returnUrl As String = If(context.Request.QueryString("ReturnUrl"), "/Insurance/BillSettlement.aspx")
        Dim userCode As String = context.Request.Form("uId")
        If context.Request.HttpMethod = "POST" AndAlso Not String.IsNullOrWhiteSpace(userCode) Then
            context.Session("uId") = userCode.Trim()
            context.Response.Redirect(returnUrl, False)
            Return
        End If
        context.Response.ContentType = "text/html"
        context.Response.Write("<!DOCTYPE html><html><head><title>Sign in (stand-in)</title></head><body>" &
            "<form method=""post"" action=""/Login.aspx?ReturnUrl=" & HttpUtility.UrlEncode(returnUrl) & """>" &
            "<label>User code <input name=""uId"" autofocus></label> <button type=""submit"">Sign in</button></form></body></html>")
    End Sub
End Class
