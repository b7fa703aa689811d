Imports System.Globalization
Imports System.IO
Imports System.Web
Imports System.Web.Configuration

Namespace Cylaza.Sysatro.CAS.Core

    ''' <summary>
    ''' General helpers shared by the nursing pages: date parsing and formatting, client scripts
    ''' and the error log.
    ''' </summary>
    Public Class GenFunction

        ''' <summary>
        ''' Parses text that must match the format exactly, in the invariant culture. Returns False,
        ''' and leaves the value at its default, when the text does not match.
        ''' </summary>
        Public Function ConvertToDate(ByVal text As String, ByRef value As DateTime, ByVal format As String) As Boolean
            Return DateTime.TryParseExact(text, format, CultureInfo.InvariantCulture, DateTimeStyles.None, value)
        End Function

        ''' <summary>
        ''' Formats a date value in the invariant culture; an empty or null value gives "".
        ''' </summary>
        Public Function GetDateString(ByVal value As Object, ByVal format As String) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            Return Convert.ToDateTime(value).ToString(format, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' Registers a script to run in the browser on this response, for full and partial
        ''' (UpdatePanel) postbacks alike. Each call gets its own key, so no call drops another.
        ''' With onReady the script waits for the document to be ready.
        ''' </summary>
        Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal onReady As Boolean)
            If onReady Then script = "$(function () { " & script & " });"
            ScriptManager.RegisterStartupScript(page, page.GetType(), "RunScript" & Guid.NewGuid().ToString("N"), script, True)
        End Sub

        ''' <summary>
        ''' Appends the message and the exception to the log file named by the LogFilePath setting.
        ''' </summary>
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal userCode As String, ByVal source As String)
            Dim path As String = WebConfigurationManager.AppSettings("LogFilePath")
            If String.IsNullOrEmpty(path) Then Return
            If HttpContext.Current IsNot Nothing AndAlso path.StartsWith("~") Then path = HttpContext.Current.Server.MapPath(path)
            File.AppendAllText(path, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & " " & message & " " & userCode & " " & source & Environment.NewLine & If(ex Is Nothing, "", ex.ToString() & Environment.NewLine))
        End Sub

    End Class

End Namespace
