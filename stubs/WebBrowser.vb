' Stand-in for the WebBrowser control that the keyword-density job (Button16) creates with
' New WebBrowser: Mono has no browser engine here, so this class takes its place off Windows.
' Navigate fetches the page over HTTP and Document.Body.InnerText gives its text without tags.

Public Class WebBrowser
    Inherits System.ComponentModel.Component
    Public Class Element
        Public InnerText As String
    End Class

    Public Class Page
        Public Body As New Element
    End Class

    Public Document As Page
    Public ReadyState As WebBrowserReadyState = WebBrowserReadyState.Uninitialized

    Public Sub Navigate(ByVal URL As String)
        If URL.IndexOf("://") < 0 Then URL = "http://" & URL
        Dim Html As String
        Try
            Dim Client As New Net.WebClient
            Client.Encoding = System.Text.Encoding.UTF8
            Html = Client.DownloadString(URL)
        Catch ex As Net.WebException
            ' A browser shows an error page and completes all the same.
            Html = ex.Message
        End Try
        Dim Match As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(Html, "<body[^>]*>(.*)</body>", Text.RegularExpressions.RegexOptions.Singleline Or Text.RegularExpressions.RegexOptions.IgnoreCase)
        If Match.Success Then Html = Match.Groups(1).Value
        Html = Text.RegularExpressions.Regex.Replace(Html, "<(script|style)[^>]*>.*?</\1>|<[^>]*>", "", Text.RegularExpressions.RegexOptions.Singleline Or Text.RegularExpressions.RegexOptions.IgnoreCase)
        Document = New Page
        Document.Body.InnerText = Net.WebUtility.HtmlDecode(Html).Trim()
        ReadyState = WebBrowserReadyState.Complete
    End Sub
End Class
