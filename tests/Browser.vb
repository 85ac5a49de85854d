Imports System.Net
Imports System.Net.Http

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Uses the started site over HTTP as a browser would: keeps cookies, follows redirects,
''' and posts a page's form back with its view state, event validation and event target.
''' </summary>
Public Class Browser
    Public Const Root As String = "http://127.0.0.1:8080/"
    Private ReadOnly client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()})
    Public Property Html As String
    Public Property Url As Uri

    Public Function Open(path As String) As String
        Return Load(client.GetAsync(Root & path).Result)
    End Function

    ''' <summary>Posts the form back through target (a control's id or UniqueID), with the
    ''' fields given as pairs of id and value.</summary>
    Public Function Post(target As String, ParamArray values() As String) As String
        Dim fields As New Dictionary(Of String, String)
        For Each tag As Match In Regex.Matches(Html, "<input [^>]*>")
            Dim type = Attr(tag.Value, "type")
            If type = "submit" OrElse (type = "checkbox" AndAlso Not tag.Value.Contains("checked")) Then Continue For
            fields(Attr(tag.Value, "name")) = If(Attr(tag.Value, "value"), If(type = "checkbox", "on", ""))
        Next
        For Each sel As Match In Regex.Matches(Html, "<select name=""([^""]*)""[\s\S]*?</select>")
            Dim chosen = Regex.Match(sel.Value, "<option selected=""selected"" value=""([^""]*)""")
            If Not chosen.Success Then chosen = Regex.Match(sel.Value, "<option[^>]* value=""([^""]*)""")
            fields(sel.Groups(1).Value) = WebUtility.HtmlDecode(chosen.Groups(1).Value)
        Next
        For Each area As Match In Regex.Matches(Html, "<textarea [^>]*name=""([^""]*)""[^>]*>([^<]*)</textarea>")
            fields(area.Groups(1).Value) = WebUtility.HtmlDecode(area.Groups(2).Value).TrimStart(ChrW(10))
        Next
        For i = 0 To values.Length - 1 Step 2
            fields(FullName(fields.Keys, values(i))) = values(i + 1)
        Next
        Dim button = Regex.Match(Html, "<input type=""submit"" name=""([^""]*\$)?" & Regex.Escape(target) & """ value=""([^""]*)""")
        If button.Success Then
            fields(button.Groups(1).Value & target) = WebUtility.HtmlDecode(button.Groups(2).Value)
        Else
            fields("__EVENTTARGET") = Regex.Match(Html, "__doPostBack\(&#39;(([^&]*\$)?" & Regex.Escape(target) & ")&#39;").Groups(1).Value
        End If
        Dim action = WebUtility.HtmlDecode(Regex.Match(Html, "<form [^>]*action=""([^""]*)""").Groups(1).Value)
        Return Load(client.PostAsync(New Uri(Url, action), New FormUrlEncodedContent(fields)).Result)
    End Function

    ''' <summary>The text of the element with this id, or with a ClientID ending in _id.</summary>
    Public Function Text(id As String) As String
        Dim m = Regex.Match(Html, "<(\w+) id=""(\w*_)?" & id & """[^>]*>(.*?)</\1>", RegexOptions.Singleline)
        Return If(m.Success, WebUtility.HtmlDecode(m.Groups(3).Value).Trim(), Nothing)
    End Function

    Public ReadOnly Property Page As String
        Get
            Return Url.AbsolutePath.TrimStart("/"c)
        End Get
    End Property

    Private Function Load(response As HttpResponseMessage) As String
        Url = response.RequestMessage.RequestUri
        Html = response.Content.ReadAsStringAsync().Result
        Return Html
    End Function

    Private Shared Function FullName(names As IEnumerable(Of String), id As String) As String
        Return If(names.FirstOrDefault(Function(n) n = id OrElse n.EndsWith("$" & id)), id)
    End Function

    Private Shared Function Attr(tag As String, name As String) As String
        Dim m = Regex.Match(tag, "\s" & name & "=""([^""]*)""")
        Return If(m.Success, WebUtility.HtmlDecode(m.Groups(1).Value), Nothing)
    End Function

    ''' <summary>Logs in on login.aspx; the browser is left on the page that follows.</summary>
    Public Shared Function SignedIn(phone As String, password As String) As Browser
        Dim b As New Browser()
        b.Open("login.aspx")
        b.Post("linkLogin", "textPhone", phone, "textPass", password)
        Return b
    End Function

    Public Shared Function Admin() As Browser
        Return SignedIn(Seed.AdminPhone, Seed.AdminPass)
    End Function
End Class
