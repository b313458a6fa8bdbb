' Stand-in for the hospital's sign-in, which is not part of this project and is not rebuilt here.
' Mapped at /Login.aspx by src/web.config. Given UserCode and HoCode it keeps them in the Session, as the
' real sign-in does for the pages, and sends the user back to ReturnUrl; given neither, it asks for both.
Imports System.Web
Imports System.Web.SessionState

Public Class Login
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim request As HttpRequest = context.Request
        Dim returnUrl As String = If(request("ReturnUrl"), "")
        If Not returnUrl.StartsWith("/") Then returnUrl = "~/Insurance/InsuranceClosing.aspx"
        If Not String.IsNullOrEmpty(request("UserCode")) AndAlso Not String.IsNullOrEmpty(request("HoCode")) Then
            context.Session("UserCode") = request("UserCode")
            context.Session("HoCode") = request("HoCode")
            context.Response.Redirect(returnUrl, False)
            Return
        End If
        context.Response.ContentType = "text/html"
        context.Response.Write("<!DOCTYPE html><html><head><title>Sign in</title></head><body><form method=""post"">" &
            "<input type=""hidden"" name=""ReturnUrl"" value=""" & HttpUtility.HtmlAttributeEncode(returnUrl) & """ />" &
            "<p><label>User code <input name=""UserCode"" /></label></p>" &
            "<p><label>Hospital code <input name=""HoCode"" /></label></p>" &
            "<p><button type=""submit"">Sign in</button></p></form></body></html>")
    End Sub
End Class
