Imports System.Collections.Specialized
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>Goes through the pages as a browser does: keeps the session cookie and posts the
''' page's hidden fields back with what the user picked or typed.</summary>
Public Class Browser
    Inherits WebClient

    Private ReadOnly cookies As New CookieContainer()
    Private page As String

    Protected Overrides Function GetWebRequest(address As Uri) As WebRequest
        Dim request As HttpWebRequest = CType(MyBase.GetWebRequest(address), HttpWebRequest)
        request.CookieContainer = cookies
        Return request
    End Function

    Public Function Open(url As String) As String
        page = DownloadString(Serve.Url & url)
        Return page
    End Function

    Public Function Post(url As String, ParamArray fields() As String) As String
        Dim form As New NameValueCollection()
        For Each input As Match In Regex.Matches(page, "<input[^>]*type=""hidden""[^>]*>")
            form(Regex.Match(input.Value, "name=""([^""]*)""").Groups(1).Value) = WebUtility.HtmlDecode(Regex.Match(input.Value, "value=""([^""]*)""").Groups(1).Value)
        Next
        For i As Integer = 0 To fields.Length - 1 Step 2
            form(fields(i)) = fields(i + 1)
        Next
        page = Encoding.UTF8.GetString(UploadValues(Serve.Url & url, form))
        Return page
    End Function

    ''' <summary>What a Calendar posts back for a picked day: its days since 1 January 2000.</summary>
    Public Shared Function DayArgument(day As Date) As String
        Return (day - New Date(2000, 1, 1)).Days.ToString()
    End Function
End Class
