Imports System.Collections.Specialized
Imports System.Net
Imports System.Text.RegularExpressions

''' <summary>
''' A browser's side of the site that the test command starts: a session cookie, and postbacks that send
''' the form's fields as the browser would, with __EVENTTARGET naming the control.
''' </summary>
Public Class Site
    Inherits WebClient

    Public Const Root As String = "http://127.0.0.1:8080"
    Private ReadOnly cookies As New CookieContainer()
    Public Property FollowRedirects As Boolean = True
    Public Property Location As String

    Public Shared Function SignedIn(userCode As String) As Site
        Dim site As New Site()
        site.UploadValues(Root & "/Login.aspx?ReturnUrl=%2FLogin.aspx", New NameValueCollection From {{"HoCode", "HO1"}, {"UserCode", userCode}, {"UserName", userCode}})
        Return site
    End Function

    Public Shared Function PageUrl(query As String) As String
        Return Root & "/EMR/AccidentRegWoundCertificate.aspx?" & query
    End Function

    Protected Overrides Function GetWebRequest(address As Uri) As WebRequest
        Dim request As HttpWebRequest = MyBase.GetWebRequest(address)
        request.CookieContainer = cookies
        request.AllowAutoRedirect = FollowRedirects
        Return request
    End Function

    Protected Overrides Function GetWebResponse(request As WebRequest) As WebResponse
        Dim response As WebResponse = MyBase.GetWebResponse(request)
        Location = response.Headers("Location")
        Return response
    End Function

    Public Function [Get](url As String) As String
        Return DownloadString(url)
    End Function

    ''' <summary>
    ''' Posts the form of html back to url, as a click on eventTarget, with fields changed or added.
    ''' </summary>
    Public Function PostBack(url As String, html As String, eventTarget As String, Optional fields As NameValueCollection = Nothing) As String
        Dim form As NameValueCollection = FormFields(html)
        form("__EVENTTARGET") = eventTarget
        form("__EVENTARGUMENT") = ""
        If fields IsNot Nothing Then
            For Each key As String In fields
                form(key) = fields(key)
            Next
        End If
        Return Text.Encoding.UTF8.GetString(UploadValues(url, form))
    End Function

    ''' <summary>
    ''' What a browser posts of the form: enabled inputs (radios and check boxes when checked) and text areas.
    ''' </summary>
    Public Shared Function FormFields(html As String) As NameValueCollection
        Dim form As New NameValueCollection()
        For Each input As Match In Regex.Matches(html, "<input\b[^>]*>", RegexOptions.IgnoreCase)
            Dim tag As String = input.Value
            Dim type As String = Attribute(tag, "type")
            If Attribute(tag, "name") Is Nothing OrElse Attribute(tag, "disabled") IsNot Nothing OrElse
               (type = "radio" AndAlso Attribute(tag, "checked") Is Nothing) OrElse type = "button" OrElse type = "image" Then Continue For
            form(Attribute(tag, "name")) = If(Attribute(tag, "value"), If(type = "radio", "on", ""))
        Next
        For Each area As Match In Regex.Matches(html, "<textarea\b([^>]*)>(.*?)</textarea>", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If Attribute(area.Groups(1).Value, "disabled") Is Nothing Then form(Attribute(area.Groups(1).Value, "name")) = WebUtility.HtmlDecode(area.Groups(2).Value).TrimStart(ChrW(10), ChrW(13))
        Next
        Return form
    End Function

    Public Shared Function Attribute(tag As String, name As String) As String
        Dim found As Match = Regex.Match(tag, "\s" & name & "(?:=""([^""]*)"")?[\s/>]", RegexOptions.IgnoreCase)
        Return If(found.Success, WebUtility.HtmlDecode(found.Groups(1).Value), Nothing)
    End Function

    ''' <summary>
    ''' The attributes of the element with the id, as one string.
    ''' </summary>
    Public Shared Function Element(html As String, id As String) As String
        Return Regex.Match(html, "<(?:input|textarea)\b[^>]*\sid=""" & id & """[^>]*>").Value
    End Function

    ''' <summary>
    ''' Whether the page runs the script that the code-behind registered with RunScript.
    ''' </summary>
    Public Shared Function Ran(html As String, script As String) As Boolean
        Return html.Contains("function() {   " & script & "});")
    End Function

    Public Shared Function ValueOf(html As String, id As String) As String
        Dim tag As String = Element(html, id)
        If tag.StartsWith("<textarea") Then Return WebUtility.HtmlDecode(Regex.Match(html, "id=""" & id & """[^>]*>(.*?)</textarea>", RegexOptions.Singleline).Groups(1).Value).Trim()
        Return If(Attribute(tag, "value"), "")
    End Function

End Class
