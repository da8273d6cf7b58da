Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Web
Imports MySqlConnector

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the running page as a browser does: signs in through the stand-in, reads the form's
''' inputs (disabled ones are not posted, checkboxes only when ticked) and posts them back with
''' __EVENTTARGET, keeping the session cookie.
''' </summary>
Public Class PageClient
    ''' <summary>
    ''' An environment variable lets the tests target another host; otherwise they use the local
    ''' port.
    ''' </summary>
    Public Shared ReadOnly BaseUrl As String = If(Environment.GetEnvironmentVariable("BILL_URL"), "http://127.0.0.1:8080")
    Public Const PagePath As String = "/Insurance/BillSettlement.aspx"
    Private ReadOnly _http As HttpClient
    Private _action As String
    Public Property Html As String
    Public ReadOnly Property Fields As New Dictionary(Of String, String)

    Public Sub New()
        ' Redirects are not followed, so tests can assert a 302 and its Location. The cookie
        ' container keeps the session cookie, and with it the sign-in, across requests.
        _http = New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer(), .AllowAutoRedirect = False})
    End Sub

    ''' <summary>
    ''' A path that already starts with "http", such as the resolved form action, is used as it is.
    ''' Without a form the request is a GET; with one it is a URL-encoded POST. Both block on
    ''' Result.
    ''' </summary>
    Public Function Send(ByVal path As String, Optional ByVal form As Dictionary(Of String, String) = Nothing) As HttpResponseMessage
        Dim url As String = If(path.StartsWith("http"), path, BaseUrl & path)
        If form Is Nothing Then Return _http.GetAsync(url).Result
        Return _http.PostAsync(url, New FormUrlEncodedContent(form)).Result
    End Function

    Public Sub SignIn(Optional ByVal user As String = "ADMIN")
        ' The sign-in reply must be a redirect, so a failed sign-in shows up here rather than in a
        ' later assertion.
        Dim response As HttpResponseMessage = Send("/Login.aspx?ReturnUrl=" & HttpUtility.UrlEncode(PagePath), New Dictionary(Of String, String) From {{"uId", user}})
        Assert.Equal(HttpStatusCode.Found, response.StatusCode)
    End Sub

    Public Function Open(Optional ByVal query As String = "") As PageClient
        ' The full page URL is passed so that a relative form action can be resolved against it.
        Return Read(Send(PagePath & query), BaseUrl & PagePath & query)
    End Function

    ''' <summary>Posts the form back; values are name, value pairs that replace the read ones.</summary>
    Public Function Post(ByVal target As String, ByVal ParamArray values As String()) As PageClient
        ' Each post goes to the action of the last page read, and the reply replaces Html and
        ' Fields.
        Return Read(Send(_action, PostData(target, values)), _action)
    End Function

    Public Function PostData(ByVal target As String, ByVal ParamArray values As String()) As Dictionary(Of String, String)
        ' Copies Fields, so the overrides below leave the values read from the page unchanged.
        Dim form As New Dictionary(Of String, String)(Fields)
        form("__EVENTTARGET") = target
        form("__EVENTARGUMENT") = ""
        ' Values come in name, value pairs, and an odd count throws when values(i + 1) is read. A
        ' repeated name keeps its last value.
        For i As Integer = 0 To values.Length - 1 Step 2
            form(values(i)) = values(i + 1)
        Next
        Return form
    End Function

    Public ReadOnly Property Action As String
        Get
            Return _action
        End Get
    End Property

    Private Function Read(ByVal response As HttpResponseMessage, ByVal url As String) As PageClient
        Html = response.Content.ReadAsStringAsync().Result
        ' Fails with the status and the body, so the server's error page appears in the test
        ' output.
        Assert.True(response.StatusCode = HttpStatusCode.OK, CStr(response.StatusCode) & " " & Html)
        ' Cleared so that a field missing from the new page is not posted again.
        Fields.Clear()
        For Each input As Match In Regex.Matches(Html, "<input\b[^>]*>")
            Dim a As Dictionary(Of String, String) = Attributes(input.Value)
            ' An input without a type counts as text.
            Dim type As String = If(a.ContainsKey("type"), a("type").ToLowerInvariant(), "text")
            ' Skipped the way a browser skips them: no name, disabled, or a button type. A button
            ' is sent only when clicked, which the caller passes through values.
            If Not a.ContainsKey("name") OrElse a.ContainsKey("disabled") OrElse {"button", "submit", "image"}.Contains(type) Then Continue For
            If type = "checkbox" Then
                ' Unchecked boxes are left out entirely, and checked ones are sent as "on".
                If a.ContainsKey("checked") Then Fields(a("name")) = "on"
            Else
                ' A later input with the same name replaces the earlier one.
                Fields(a("name")) = If(a.ContainsKey("value"), a("value"), "")
            End If
        Next
        For Each area As Match In Regex.Matches(Html, "<textarea\b([^>]*)>(.*?)</textarea>", RegexOptions.Singleline)
            Dim a As Dictionary(Of String, String) = Attributes(area.Groups(1).Value)
            ' The single line break right after the opening tag is dropped before the text is
            ' decoded.
            If Not a.ContainsKey("disabled") Then Fields(a("name")) = HttpUtility.HtmlDecode(Regex.Replace(area.Groups(2).Value, "^\r?\n", ""))
        Next
        ' The action is HTML-decoded, which turns &amp; back into &, and resolved against the page
        ' URL. If no action is found, the empty match resolves to the page URL itself.
        _action = New Uri(New Uri(url), HttpUtility.HtmlDecode(Regex.Match(Html, "<form[^>]*action=""([^""]*)""").Groups(1).Value)).ToString()
        Return Me
    End Function

    Private Shared Function Attributes(ByVal tag As String) As Dictionary(Of String, String)
        Dim result As New Dictionary(Of String, String)
        ' Only name="value" pairs in double quotes are read, so a bare disabled or checked
        ' attribute is not seen. Names are lower-cased and values decoded.
        For Each m As Match In Regex.Matches(tag, "([\w:$-]+)=""([^""]*)""")
            result(m.Groups(1).Value.ToLowerInvariant()) = HttpUtility.HtmlDecode(m.Groups(2).Value)
        Next
        Return result
    End Function

    ''' <summary>The messages the page shows through ShowError, as "Kind: text".</summary>
    Public Function Messages() As List(Of String)
        ' Matches ShowError calls in the page script; message text that contains a single quote
        ' would not match.
        Return Regex.Matches(Html, "ShowError\('(\w+)',\s*'([^']*)'\)").Cast(Of Match)().Select(Function(m) m.Groups(1).Value & ": " & m.Groups(2).Value).ToList()
    End Function

    Public Function Has(ByVal id As String) As Boolean
        ' Requires an exact id attribute, anywhere in the markup.
        Return Html.Contains("id=""" & id & """")
    End Function

    Public Function Value(ByVal id As String) As String
        ' Only an input tag counts. Returns Nothing when there is none, and "" when the input has
        ' no value attribute.
        Dim input As Match = Regex.Match(Html, "<input[^>]*\bid=""" & id & """[^>]*>")
        If Not input.Success Then Return Nothing
        Dim a As Dictionary(Of String, String) = Attributes(input.Value)
        Return If(a.ContainsKey("value"), a("value"), "")
    End Function

    ''' <summary>The text of the element with that id, tags removed and trimmed.</summary>
    Public Function Text(ByVal id As String) As String
        ' The backreference makes the closing tag match the opening one. The lazy match stops at
        ' the first such closing tag, so a nested element of the same kind cuts the text short.
        Dim element As Match = Regex.Match(Html, "<(\w+)[^>]*\bid=""" & id & """[^>]*>(.*?)</\1>", RegexOptions.Singleline)
        Return If(element.Success, HttpUtility.HtmlDecode(Regex.Replace(element.Groups(2).Value, "<[^>]+>", "")).Trim(), Nothing)
    End Function

    ''' <summary>The texts of the cells of the grid with that id, row by row.</summary>
    Public Function Grid(ByVal id As String) As List(Of String)
        ' A missing table yields an empty match and so an empty list; a row without td cells gives
        ' "".
        Dim table As Match = Regex.Match(Html, "<table[^>]*\bid=""" & id & """.*?</table>", RegexOptions.Singleline)
        Return Regex.Matches(table.Value, "<tr[^>]*>(.*?)</tr>", RegexOptions.Singleline).Cast(Of Match)().Select(
            Function(row) String.Join("|", Regex.Matches(row.Groups(1).Value, "<td[^>]*>(.*?)</td>", RegexOptions.Singleline).Cast(Of Match)().Select(
                Function(cell) HttpUtility.HtmlDecode(Regex.Replace(cell.Groups(1).Value, "<[^>]+>", "")).Trim()))).ToList()
    End Function
End Class

''' <summary>The test database: reset to tests/seed.sql before each test, and read back.</summary>
Public Module TestDb
    ''' <summary>
    ''' Uses an environment variable when set, and otherwise a local server on port 3307.
    ''' </summary>
    Private ReadOnly ConnectionString As String = If(Environment.GetEnvironmentVariable("BILL_DB"),
        "Server=127.0.0.1;Port=3307;Database=billsettlement;User ID=billsettlement;Password=billsettlement")

    Public Sub Reset()
        ' Clears the tables in this order, resets the decimals to 2 (Job01 sets 3), then runs
        ' seed.sql in the same batch.
        Execute("DELETE FROM bill_lock; DELETE FROM settlement; DELETE FROM receipt; DELETE FROM bill; DELETE FROM customer;" &
                " DELETE FROM rejection_category; UPDATE hospital_setting SET hs_decimal = 2;" &
                File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "seed.sql")))
    End Sub

    Public Sub Execute(ByVal sql As String)
        Using connection As New MySqlConnection(ConnectionString)
            connection.Open()
            ' One command may hold several statements, as the one Reset sends does.
            Call New MySqlCommand(sql, connection).ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>The first row of the query, its values joined with "|".</summary>
    Public Function Row(ByVal sql As String) As String
        Using connection As New MySqlConnection(ConnectionString)
            connection.Open()
            Using reader As MySqlDataReader = New MySqlCommand(sql, connection).ExecuteReader()
                ' Returns Nothing when the query has no rows, which Job08 relies on to see an
                ' empty lock table.
                If Not reader.Read() Then Return Nothing
                ' The invariant culture keeps the decimal point, so amounts read back as, for
                ' example, "700.00".
                Return String.Join("|", Enumerable.Range(0, reader.FieldCount).Select(Function(i) Convert.ToString(reader(i), System.Globalization.CultureInfo.InvariantCulture)))
            End Using
        End Using
    End Function
End Module
