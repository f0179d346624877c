Imports System.Globalization
Imports System.Web.UI

Namespace Cylaza.Mediware.CAS.Core
    Public Class GenFunction
        'Appends the message and the exception to the log file named by the setting "LogFile" (relative to the site's folder).
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal userName As String, ByVal formName As String)
            ' If "LogFile" holds an absolute path, Path.Combine returns that path unchanged
            ' instead of placing it under the site folder.
            Dim path As String = System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ConfigurationManager.AppSettings("LogFile"))
            Directory.CreateDirectory(System.IO.Path.GetDirectoryName(path))
            ' ex must not be Nothing, because ex.ToString() is written on the line after the
            ' message.
            File.AppendAllText(path, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " | " & formName & " | " & userName & " | " & message & Environment.NewLine & ex.ToString() & Environment.NewLine)
        End Sub

        ''' <summary>
        ''' The final True makes ScriptManager add the script tags itself. addScriptTag only wraps
        ''' the script in a jQuery ready handler, so it runs once the page has loaded.
        ''' </summary>
        Public Sub RunScript(ByVal page As Page, ByVal [Script] As String, Optional ByVal addScriptTag As Boolean = False)
            If addScriptTag Then
                [Script] = "$(document).ready(function() {   " + [Script] + "});"
            End If
            ' The key joins the time to the second with a random number, so several blocks
            ' registered in one postback do not share a key.
            ScriptManager.RegisterClientScriptBlock(page, page.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), [Script], True)
        End Sub

        Public Function ConvertToDate(ByVal text As String, ByRef result As Date, ByVal format As String) As Boolean
            ' The text must match format exactly. For example, "11/10/2026" with "dd/MM/yyyy"
            ' gives 11 October, while "2026-10-11" fails and returns False.
            Return Date.TryParseExact(text, format, CultureInfo.InvariantCulture, DateTimeStyles.None, result)
        End Function

        Public Function GetDateString(ByVal value As Date, ByVal format As String) As String
            ' The invariant culture keeps "/" as the separator in formats such as dd/MM/yyyy,
            ' whatever culture the server uses.
            Return value.ToString(format, CultureInfo.InvariantCulture)
        End Function
    End Class
End Namespace
