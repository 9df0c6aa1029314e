' STAND-IN: not the hospital system's sign-in, which this module does not hold. It checks no password:
' it takes the user, hospital and outlet codes, puts them into the session as UserCode, HoCode and
' OutletCode, and sends the browser back to ReturnUrl, the page it came from.
Imports System.Web
Imports System.Web.SessionState

Public Class SignIn
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim returnUrl As String = context.Request("ReturnUrl")
        If context.Request.HttpMethod = "POST" Then
            context.Session("UserCode") = context.Request.Form("UserCode")
            context.Session("HoCode") = context.Request.Form("HoCode")
            context.Session("OutletCode") = context.Request.Form("OutletCode")
            context.Response.Redirect(returnUrl)
            Return
        End If
        context.Response.ContentType = "text/html"
        context.Response.Write("<!DOCTYPE html><html><head><title>Sign in (stand-in)</title></head><body>" &
            "<h3>Sign in (stand-in for the hospital system)</h3><form method=""post"">" &
            "<p><label>User code <input name=""UserCode"" value=""N001""></label></p>" &
            "<p><label>Hospital code <input name=""HoCode"" value=""H01""></label></p>" &
            "<p><label>Outlet code <input name=""OutletCode"" value=""OU01""></label></p>" &
            "<input type=""hidden"" name=""ReturnUrl"" value=""" & HttpUtility.HtmlAttributeEncode(returnUrl) & """>" &
            "<input type=""submit"" value=""Sign in""></form></body></html>")
    End Sub

End Class
