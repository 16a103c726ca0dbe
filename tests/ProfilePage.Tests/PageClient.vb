Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions

''' <summary>Drives the profile page through nginx as a browser does: signs in through the stand-in, then posts the form back.</summary>
Public Class PageClient

    Public Const Site As String = "http://127.0.0.1:8090"
    Private ReadOnly http As New HttpClient(New HttpClientHandler() With {.CookieContainer = New CookieContainer()})

    Public Property Html As String

    Public Sub New(user As String, Optional ho As String = "HO1")
        Html = http.GetStringAsync($"{Site}/PP/SignIn.aspx?user={user}&ho={ho}").Result
    End Sub

    ''' <summary>Posts the form as it stands, with the given fields changed, raising the event of target.</summary>
    Public Sub Postback(target As String, ParamArray changes As String())
        Dim form As New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(Html, "<input [^>]*>")
            Dim type As String = Attribute(input.Value, "type").ToLowerInvariant()
            Dim name As String = Attribute(input.Value, "name")
            If name = "" OrElse input.Value.Contains("disabled=") OrElse {"button", "submit", "image"}.Contains(type) Then Continue For
            If type = "checkbox" AndAlso Not input.Value.Contains("checked=") Then Continue For
            form(name) = If(type = "checkbox", "on", WebUtility.HtmlDecode(Attribute(input.Value, "value")))
        Next
        For Each list As Match In Regex.Matches(Html, "<select name=""([^""]+)""[^>]*>(.*?)</select>", RegexOptions.Singleline)
            Dim selected As Match = Regex.Match(list.Groups(2).Value, "<option selected=""selected"" value=""([^""]*)""")
            If Not selected.Success Then selected = Regex.Match(list.Groups(2).Value, "<option value=""([^""]*)""")
            form(list.Groups(1).Value) = WebUtility.HtmlDecode(selected.Groups(1).Value)
        Next
        form("__EVENTTARGET") = target
        For i As Integer = 0 To changes.Length - 1 Step 2
            If changes(i + 1) Is Nothing Then form.Remove(changes(i)) Else form(changes(i)) = changes(i + 1)
        Next
        Dim answer As HttpResponseMessage = http.PostAsync($"{Site}/PP/UserProfile.aspx", New FormUrlEncodedContent(form)).Result
        Html = answer.Content.ReadAsStringAsync().Result
        Assert.Equal(HttpStatusCode.OK, answer.StatusCode)
    End Sub

    ''' <summary>The text inside the element of that id, Nothing when the page does not render it.</summary>
    Public Function Text(id As String) As String
        Dim element As Match = Regex.Match(Html, $"<(\w+)[^>]* id=""{id}""[^>]*>(.*?)</\1>", RegexOptions.Singleline)
        Return If(element.Success, WebUtility.HtmlDecode(Regex.Replace(element.Groups(2).Value, "<[^>]*>", "")).Trim(), Nothing)
    End Function

    ''' <summary>The value of the input of that id, or the selected value of the list of that id.</summary>
    Public Function Value(id As String) As String
        Dim input As Match = Regex.Match(Html, $"<input [^>]*id=""{id}""[^>]*>")
        If input.Success Then Return WebUtility.HtmlDecode(Attribute(input.Value, "value"))
        Dim list As Match = Regex.Match(Html, $"<select [^>]*id=""{id}""[^>]*>(.*?)</select>", RegexOptions.Singleline)
        Return Regex.Match(list.Groups(1).Value, "<option selected=""selected"" value=""([^""]*)""").Groups(1).Value
    End Function

    ''' <summary>The option texts of the list of that id, without its first "--Select" entry.</summary>
    Public Function Options(id As String) As List(Of String)
        Dim list As Match = Regex.Match(Html, $"<select [^>]*id=""{id}""[^>]*>(.*?)</select>", RegexOptions.Singleline)
        Return Regex.Matches(list.Groups(1).Value, "<option[^>]*>([^<]*)</option>").Select(Function(o) WebUtility.HtmlDecode(o.Groups(1).Value)).Skip(1).ToList()
    End Function

    Public Function Style(id As String) As String
        Return Attribute(Regex.Match(Html, $"<\w+ [^>]*id=""{id}""[^>]*>").Value, "style")
    End Function

    Public Function Checked(id As String) As Boolean
        Return Regex.Match(Html, $"<input [^>]*id=""{id}""[^>]*>").Value.Contains("checked=")
    End Function

    Public Function Shows(id As String) As Boolean
        Return Html.Contains($"id=""{id}""")
    End Function

    ''' <summary>The scripts that the page runs on load (RunScript).</summary>
    Public Function Runs(script As String) As Boolean
        Return Regex.IsMatch(Html, "<script type=""text/javascript"">\s*//<!\[CDATA\[\s*" & Regex.Escape(script))
    End Function

    Private Shared Function Attribute(tag As String, name As String) As String
        Return Regex.Match(tag, $"\s{name}=""([^""]*)""", RegexOptions.IgnoreCase).Groups(1).Value
    End Function

End Class
