Imports System.Text.RegularExpressions

Public Class PageScriptTests
    ''' <summary>
    ''' Every script the served page references loads, and the functions the server code calls
    ''' are defined in what is served.
    ''' </summary>
    <Fact>
    Public Sub ServedPage_LoadsItsScriptsAndDefinesWhatTheServerCalls()
        Dim page As PageClient = JobTests.OpenPage()
        Dim served As String = page.Html
        Dim sources As List(Of String) = Regex.Matches(page.Html, "<script[^>]*src=""([^""]+)""").Cast(Of Match)().Select(Function(m) Web.HttpUtility.HtmlDecode(m.Groups(1).Value)).ToList()
        Assert.Contains("../jqueryui/js/jquery.js", sources)
        For Each source As String In sources
            Dim response As HttpResponseMessage = page.Send(New Uri(New Uri(PageClient.BaseUrl & PageClient.PagePath), source).ToString())
            Assert.True(response.StatusCode = HttpStatusCode.OK, source)
            served &= response.Content.ReadAsStringAsync().Result
        Next
        For Each name As String In {"ShowError", "SetDecimal", "decimalOnly", "ValidAlphabet", "toUpper", "NewCal"}
            Assert.Matches("function " & name & "\s*\(", served)
        Next
    End Sub
End Class
