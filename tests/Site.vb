Imports System.Net
Imports System.Net.Http
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Web
Imports System.Web.Script.Serialization

''' <summary>A browser's session with the running site (SITE_URL): the last page it got,
''' full postbacks of that page's form, and the page method GetSaved called as JSON.</summary>
Public Class Site
    Public Const Page As String = "/PF/PFFormMaster.aspx"
    ''' <summary>
    ''' One client with a cookie container carries the session cookie from sign-in to every later
    ''' request, which keeps Session("UserCode") set.
    ''' </summary>
    Private ReadOnly _client As HttpClient
    Public Property Url As String
    Public Property Html As String

    Public Sub New()
        _client = New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()}) With {
            .BaseAddress = New Uri(If(Environment.GetEnvironmentVariable("SITE_URL"), "http://127.0.0.1:8080"))}
    End Sub

    ''' <summary>A session signed in through the sign-in stand-in, on the page it leads to.</summary>
    Public Shared Function SignedIn() As Site
        Dim site As New Site
        ' Sign-in stores the user code and redirects to the page. The client follows the redirect,
        ' so Html is the page itself.
        site.Open("/stubs/SignIn.ashx?UserCode=TESTER")
        Return site
    End Function

    Public Sub Open(path As String)
        Keep(_client.GetAsync(path).Result)
    End Sub

    ''' <summary>Posts the form as a browser does (its inputs and selected options) with
    ''' __EVENTTARGET and the changes ("name=value") applied.</summary>
    Public Sub PostBack(eventTarget As String, ParamArray changes() As String)
        Dim fields As New Dictionary(Of String, String)
        ' Buttons, submits and image inputs are skipped because a browser sends only the one that
        ' was clicked. Hidden fields such as the view state are carried over, so the server sees
        ' the page's state. A missing name or value is posted as "".
        For Each input As Match In Regex.Matches(Html, "<input[^>]*>")
            Dim type As String = Attribute(input.Value, "type")
            If type <> "button" AndAlso type <> "submit" AndAlso type <> "image" Then
                fields(Attribute(input.Value, "name")) = Attribute(input.Value, "value")
            End If
        Next
        ' Each list posts its first option marked selected, or else its first option, as a browser
        ' does; a list with no options posts nothing. The lazy .*? keeps each select separate
        ' across lines.
        For Each list As Match In Regex.Matches(Html, "<select[^>]*>.*?</select>", RegexOptions.Singleline)
            Dim options As MatchCollection = Regex.Matches(list.Value, "<option[^>]*>")
            Dim chosen As Match = options.Cast(Of Match)().FirstOrDefault(Function(o) o.Value.Contains("selected="))
            If options.Count > 0 Then fields(Attribute(list.Value, "name")) = Attribute(If(chosen, options(0)).Value, "value")
        Next
        ' The changes are applied after this, so a change may also override the event target or a
        ' value read from the page.
        fields("__EVENTTARGET") = eventTarget
        For Each change As String In changes
            Dim at As Integer = change.IndexOf("="c)
            ' Splitting at the first "=" lets a value contain "=". A change with no "=" makes
            ' IndexOf return -1, and Substring then throws.
            fields(change.Substring(0, at)) = change.Substring(at + 1)
        Next
        ' The post always goes to Page, whatever the last Url was.
        Keep(_client.PostAsync(Page, New FormUrlEncodedContent(fields)).Result)
    End Sub

    ''' <summary>POST PFFormMaster.aspx/GetSaved with {"paramData": {...}}; the answer's "d".</summary>
    Public Function GetSaved(formName As String, shortName As String, status As String, editLoad As String, ddlval As String) As Dictionary(Of String, String)
        ' UserCode is always "TESTER", the code that SignedIn uses.
        Dim paramData As New Dictionary(Of String, String) From {
            {"FormName", formName}, {"FormShortName", shortName}, {"FormStatus", status},
            {"UserCode", "TESTER"}, {"EditLoad", editLoad}, {"Ddlval", ddlval}}
        Dim serializer As New JavaScriptSerializer
        Dim body As New StringContent(serializer.Serialize(New Dictionary(Of String, Object) From {{"paramData", paramData}}),
                                      Encoding.UTF8, "application/json")
        Dim answer As String = _client.PostAsync(Page & "/GetSaved", body).Result.Content.ReadAsStringAsync().Result
        ' ASP.NET wraps a page method's result in "d". Here it must be an object with string
        ' values.
        Return serializer.Deserialize(Of Dictionary(Of String, Dictionary(Of String, String)))(answer)("d")
    End Function

    ''' <summary>The value of the option of the list whose text is given, or Nothing.</summary>
    Public Function ValueOf(list As String, text As String) As String
        ' The text is HTML-encoded before matching because option texts are written encoded; "A &
        ' B" is matched as "A &amp; B". The value attribute must come before the option text.
        Dim found As Match = Regex.Match(ListHtml(list), "<option[^>]*value=""([^""]*)""[^>]*>" & Regex.Escape(HttpUtility.HtmlEncode(text)) & "</option>")
        Return If(found.Success, found.Groups(1).Value, Nothing)
    End Function

    ''' <summary>The texts of a list's options.</summary>
    Public Function Options(list As String) As List(Of String)
        ' [^<]* takes the text up to the closing tag, which is then decoded.
        Return Regex.Matches(ListHtml(list), "<option[^>]*>([^<]*)</option>").Cast(Of Match)().
            Select(Function(o) HttpUtility.HtmlDecode(o.Groups(1).Value)).ToList()
    End Function

    Public Function Selected(list As String) As String
        ' When no option is marked selected, the match is empty and Attribute returns "".
        Return Attribute(Regex.Match(ListHtml(list), "<option[^>]*selected=[^>]*>").Value, "value")
    End Function

    ''' <summary>How many grid cells hold exactly this text.</summary>
    Public Function GridCells(text As String) As Integer
        ' Without a grdOptions table the grid text is "" and the count is 0.
        Dim grid As String = Regex.Match(Html, "<table[^>]*id=""grdOptions"".*?</table>", RegexOptions.Singleline).Value
        ' A cell must hold exactly the encoded text, so counting "Active" does not count
        ' "InActive" cells.
        Return Regex.Matches(grid, "<td[^>]*>" & Regex.Escape(HttpUtility.HtmlEncode(text)) & "</td>").Count
    End Function

    Private Function ListHtml(list As String) As String
        ' This matches only a select whose markup begins exactly with its name attribute. The list
        ' name is not escaped, so it is read as a pattern.
        Return Regex.Match(Html, "<select name=""" & list & """.*?</select>", RegexOptions.Singleline).Value
    End Function

    Private Shared Function Attribute(tag As String, name As String) As String
        ' The \s keeps, for example, "name" from matching inside a longer attribute name. A
        ' missing attribute gives "" because the failed group's value is empty.
        Return HttpUtility.HtmlDecode(Regex.Match(tag, "\s" & name & "=""([^""]*)""", RegexOptions.IgnoreCase).Groups(1).Value)
    End Function

    Private Sub Keep(response As HttpResponseMessage)
        ' RequestMessage is the last request sent after any redirects, so Url shows where the
        ' browser ended up.
        Url = response.RequestMessage.RequestUri.PathAndQuery
        Html = response.Content.ReadAsStringAsync().Result
    End Sub
End Class
