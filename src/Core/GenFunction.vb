Imports System.Globalization
Imports System.IO
Imports System.Web

Namespace Cylaza.Mediware.CAS.Core

    Public Class GenFunction

        ''' <summary>
        ''' Sends a request whose session has no signed-in user to the sign-in page, which returns to it.
        ''' </summary>
        Public Sub CheckSession()
            Dim context As HttpContext = HttpContext.Current
            If context.Session Is Nothing OrElse String.IsNullOrEmpty(CStr(context.Session("UserCode"))) Then
                context.Response.Redirect("~/Login.aspx?ReturnUrl=" & HttpUtility.UrlEncode(context.Request.RawUrl))
            End If
        End Sub

        ''' <summary>
        ''' Parses text in exactly the given format; where it does not parse, value stays as it was.
        ''' </summary>
        Public Function ConvertToDate(text As String, ByRef value As Date, format As String) As Boolean
            Dim parsed As Date
            If Not Date.TryParseExact(text, format, CultureInfo.InvariantCulture, DateTimeStyles.None, parsed) Then Return False
            value = parsed
            Return True
        End Function

        ''' <summary>
        ''' Appends a dated line with the message, the user and page where given, and the exception to
        ''' App_Data/ErrorLog.log.
        ''' </summary>
        Public Sub AddToLogFile(message As String, ex As Exception, userCode As String, pageName As String)
            Dim folder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "App_Data")
            Directory.CreateDirectory(folder)
            File.AppendAllText(Path.Combine(folder, "ErrorLog.log"), Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & message &
                If(userCode = "", "", " User : " & userCode) & If(pageName = "", "", " Page : " & pageName) & " " &
                If(ex Is Nothing, "", ex.ToString().Replace(Environment.NewLine, " | ")) & Environment.NewLine)
        End Sub

    End Class

End Namespace
