Imports System.Globalization
Imports System.IO

''' <summary>
''' Shared page helpers: the session check, the error log, date parsing, the client address and
''' client script registration.
''' </summary>
Public Class GenFunction

    ''' <summary>
    ''' A request without a signed-in user goes to the sign-in page, which sends it back here.
    ''' </summary>
    Public Sub CheckSession()
        Dim context As HttpContext = HttpContext.Current
        If context.Session("uId") Is Nothing Then
            context.Response.Redirect("/Login.aspx?ReturnUrl=" & HttpUtility.UrlEncode(context.Request.RawUrl))
        End If
    End Sub

    ''' <summary>
    ''' Appends the message and the exception to App_Data/ErrorLog.txt.
    ''' </summary>
    Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, Optional ByVal source As String = "", Optional ByVal detail As String = "")
        Dim folder As String = Path.Combine(HttpRuntime.AppDomainAppPath, "App_Data")
        Directory.CreateDirectory(folder)
        File.AppendAllText(Path.Combine(folder, "ErrorLog.txt"), DateTime.Now.ToString("s") & " " & message & " " & source & " " & detail & Environment.NewLine & ex.ToString() & Environment.NewLine)
    End Sub

    ''' <summary>
    ''' Parses text in the given format; text that does not fit leaves the date as it was.
    ''' </summary>
    Public Sub ConvertToDate(ByVal text As String, ByRef value As Date, ByVal format As String)
        Dim parsed As Date
        If Date.TryParseExact(text, format, CultureInfo.CurrentCulture, DateTimeStyles.None, parsed) Then
            value = parsed
        End If
    End Sub

    Public Function GetClientIPAddress() As String
        Return HttpContext.Current.Request.UserHostAddress
    End Function

    ''' <summary>
    ''' Registers a client script on the page, wrapped in script tags when addScriptTag is set.
    ''' </summary>
    Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal addScriptTag As Boolean)
        ScriptManager.RegisterClientScriptBlock(page, page.GetType(), Guid.NewGuid().ToString(), script, addScriptTag)
    End Sub
End Class
