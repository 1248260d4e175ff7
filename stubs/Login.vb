' Stand-in for the hospital's sign-in, which is not part of this project. Its form puts HoCode, UserCode
' and UserName into the session and returns to ReturnUrl; it checks no password.
Imports System.Web
Imports System.Web.SessionState

Public Class Login
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim returnUrl As String = If(context.Request("ReturnUrl"), "")
        If Not returnUrl.StartsWith("/") Then returnUrl = "/"
        If context.Request.HttpMethod = "POST" Then
            context.Session("HoCode") = context.Request.Form("HoCode")
            context.Session("UserCode") = context.Request.Form("UserCode")
            context.Session("UserName") = context.Request.Form("UserName")
            context.Response.Redirect(returnUrl, False)
            Return
        End If
        context.Response.ContentType = "text/html"
        context.Response.Write("<!DOCTYPE html><html><head><title>Sign in</title></head><body><h3>Sign in (stand-in)</h3>" &
            "<form method=""post"" action=""Login.aspx?ReturnUrl=" & HttpUtility.HtmlAttributeEncode(HttpUtility.UrlEncode(returnUrl)) & """>" &
            "<p>Hospital <input name=""HoCode"" value=""HO1"" /></p><p>User code <input name=""UserCode"" value=""ADMIN"" /></p>" &
            "<p>User name <input name=""UserName"" value=""Administrator"" /></p><p><input type=""submit"" value=""Sign in"" /></p></form></body></html>")
    End Sub

End Class
