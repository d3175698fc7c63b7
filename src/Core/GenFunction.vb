Imports System.Globalization
Imports System.IO
Imports System.Web
Imports System.Web.UI

Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>
    ''' The screens' common helpers: the session check, dates, client scripts and the log.
    ''' </summary>
    Public Class GenFunction
        Private Shared _scriptCount As Integer

        ''' <summary>
        ''' With no signed-in user in the session, sends the browser to sign in and back here.
        ''' </summary>
        Public Sub CheckSession()
            Dim context As HttpContext = HttpContext.Current
            If Len(context.Session("UserCode")) = 0 Then
                context.Response.Redirect("~/Login.aspx?ReturnUrl=" & HttpUtility.UrlEncode(context.Request.RawUrl))
            End If
        End Sub

        Public Function GetDateString(ByVal value As DateTime, ByVal format As String) As String
            Return value.ToString(format, CultureInfo.InvariantCulture)
        End Function

        Public Function ConvertToDate(ByVal text As String, ByRef value As DateTime, ByVal format As String) As Boolean
            Return DateTime.TryParseExact(text, format, CultureInfo.InvariantCulture, DateTimeStyles.None, value)
        End Function

        ''' <summary>
        ''' Runs the script in the browser after this response, full postback or UpdatePanel partial
        ''' one. With once True, the same script registered again in the same response runs once;
        ''' with False, every call runs. Each script ends with its own semicolon and line, since Mono
        ''' writes the startup scripts one after another into one script block.
        ''' </summary>
        Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal once As Boolean)
            Dim key As String = If(once, script, script & Threading.Interlocked.Increment(_scriptCount))
            ScriptManager.RegisterStartupScript(page, page.GetType(), key, script & ";" & vbLf, True)
        End Sub

        ''' <summary>
        ''' Appends the message and the exception to the site's log, App_Data/Log.txt. Never throws.
        ''' </summary>
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal source As String, ByVal detail As String)
            Try
                Dim folder As String = Hosting.HostingEnvironment.MapPath("~/App_Data")
                Directory.CreateDirectory(folder)
                File.AppendAllText(Path.Combine(folder, "Log.txt"), DateTime.Now.ToString("s") & " " & message & " " & source & " " & detail & Environment.NewLine & Convert.ToString(ex) & Environment.NewLine)
            Catch
            End Try
        End Sub
    End Class
End Namespace
