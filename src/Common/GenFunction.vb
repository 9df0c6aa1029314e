Imports System.Globalization
Imports System.IO
Imports System.Web
Imports System.Web.Configuration
Imports System.Web.Hosting
Imports System.Web.UI

''' <summary>Helpers the nursing-station pages share: session check, client scripts, dates and the error log.</summary>
Public Class GenFunction

    ''' <summary>Sends the browser to the sign-in page, with the way back, when no user is signed in.</summary>
    Public Sub CheckSession()
        Dim context As HttpContext = HttpContext.Current
        If String.IsNullOrEmpty(CType(context.Session("UserCode"), String)) Then
            Dim signInUrl As String = VirtualPathUtility.ToAbsolute(WebConfigurationManager.AppSettings("SignInUrl"))
            context.Response.Redirect(signInUrl & "?ReturnUrl=" & HttpUtility.UrlEncode(context.Request.RawUrl))
        End If
    End Sub

    ''' <summary>Runs the script in the browser once the page, or the UpdatePanel's partial answer, arrives;
    ''' afterLoad waits for the document to be ready first.</summary>
    Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal afterLoad As Boolean)
        If afterLoad Then script = "$(function () { " & script & " });"
        ScriptManager.RegisterStartupScript(page, page.GetType(), Guid.NewGuid().ToString(), script, True)
    End Sub

    ''' <summary>Reads a date written in the given format; false when it is not one.</summary>
    Public Function ConvertToDate(ByVal value As Object, ByRef result As DateTime, ByVal format As String) As Boolean
        Return DateTime.TryParseExact(Convert.ToString(value, CultureInfo.InvariantCulture), format, CultureInfo.InvariantCulture, DateTimeStyles.None, result)
    End Function

    Public Function GetDateString(ByVal value As Object, ByVal format As String) As String
        Return CDate(value).ToString(format, CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Appends the message and the exception to the log file that web.config names.</summary>
    Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal userCode As String, ByVal source As String)
        Dim logFile As String = HostingEnvironment.MapPath(WebConfigurationManager.AppSettings("LogFile"))
        Directory.CreateDirectory(Path.GetDirectoryName(logFile))
        File.AppendAllText(logFile, String.Format("{0:yyyy-MM-dd HH:mm:ss} {1} {2} {3}{4}{5}{4}", DateTime.Now, userCode, source, message, Environment.NewLine, ex))
    End Sub

End Class
