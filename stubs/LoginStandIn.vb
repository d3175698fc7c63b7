' STAND-IN: the sign-in service of the larger program is not part of this project. This plain form,
' served at ~/Login.aspx, puts the user, outlet and head office codes into the session as UserCode,
' IndentOutletCode and HoCode and returns to the page that sent the browser here. It checks no password.
Imports System.Web
Imports System.Web.SessionState

Public Class LoginStandIn
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim returnUrl As String = If(context.Request("ReturnUrl"), "")
        If Not returnUrl.StartsWith("/") OrElse returnUrl.StartsWith("//") Then returnUrl = VirtualPathUtility.ToAbsolute("~/")
        If context.Request.HttpMethod = "POST" AndAlso Len(context.Request.Form("UserCode")) > 0 Then
            context.Session("UserCode") = context.Request.Form("UserCode")
            context.Session("IndentOutletCode") = context.Request.Form("IndentOutletCode")
            context.Session("HoCode") = context.Request.Form("HoCode")
            context.Response.Redirect(returnUrl, False)
            Return
        End If
        context.Response.ContentType = "text/html"
        context.Response.Write("<!DOCTYPE html><html><head><title>Sign in (stand-in)</title></head><body>" &
            "<h3>Sign in (stand-in: no password is checked)</h3><form method=""post"">" &
            "<input type=""hidden"" name=""ReturnUrl"" value=""" & HttpUtility.HtmlAttributeEncode(returnUrl) & """ />" &
            "<p><label>User code <input name=""UserCode"" /></label></p>" &
            "<p><label>Outlet code <input name=""IndentOutletCode"" /></label></p>" &
            "<p><label>Head office code <input name=""HoCode"" /></label></p>" &
            "<p><input type=""submit"" value=""Sign in"" /></p></form></body></html>")
    End Sub
End Class
