Imports System.IO

''' <summary>
''' Serves the page's literal markup from BillSettlement.aspx.txt, embedded in App.dll. The
''' generated page class calls both members through Me; Mono reads a page's string resource only
''' from a native resource of its own layout, so these two take the place of the framework's.
''' </summary>
Partial Class Insurance_BillSettlement
    Inherits System.Web.UI.Page

    Private Shared _pageText As String

    Protected Shadows Function ReadStringResource() As Object
        If _pageText Is Nothing Then
            Using reader As New StreamReader(GetType(Insurance_BillSettlement).Assembly.GetManifestResourceStream("BillSettlement.aspx.txt"))
                _pageText = reader.ReadToEnd()
            End Using
        End If
        Return _pageText
    End Function

    ''' <summary>
    ''' Mono indents the closing tag of a multi-line TextBox with a tab, which the browser posts
    ''' back as the box's text; a writer with no indent string keeps the remarks box empty.
    ''' </summary>
    Protected Overrides Function CreateHtmlTextWriter(ByVal tw As TextWriter) As HtmlTextWriter
        Return New HtmlTextWriter(tw, "")
    End Function

    Protected Shadows Function CreateResourceBasedLiteralControl(ByVal offset As Integer, ByVal size As Integer, ByVal fAsciiOnly As Boolean) As LiteralControl
        Return New LiteralControl(CStr(ReadStringResource()).Substring(offset, size))
    End Function
End Class
