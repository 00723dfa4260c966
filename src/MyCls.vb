''' <summary>
''' Fetches web pages and pulls values out of them for the form. GetBody makes a blocking GET
''' through the MSXML2.XMLHTTP COM object and decodes the reply, and the lookup functions build a
''' query address, pass it to GetBody and cut fields out of the text by searching for fixed markers
''' around them. MidUrl reduces an address to its host and GetIP resolves a host through DNS. The
''' class keeps no fields, so each call stands on its own.
''' </summary>
Public Class MyCls
    ''' <summary>
    ''' Drops the scheme and everything from the first "/": with the scheme gone, "host/a/b" has its
    ''' first "/" at 4 and becomes "host". A "/" at index 0 fails the &gt; 0 test and is left in
    ''' place.
    ''' </summary>
    Function MidUrl(ByVal URL As String) As String
        URL = Replace(URL, "http://", "")
        URL = Replace(URL, "https://", "")
        Dim RightPosit = URL.IndexOf("/")
        If RightPosit > 0 Then URL = URL.Substring(0, RightPosit)
        Return URL
    End Function
    ''' <summary>
    ''' Returns the first address DNS gives, or the same message when none comes back or the lookup
    ''' throws.
    ''' </summary>
    Function GetIP(ByVal URL As String) As String
        Try
            Dim ips As Net.IPAddress() = Net.Dns.GetHostAddresses(URL)
            If ips.Length > 0 Then
                Return ips(0).ToString()
            End If
            Return "无法解析域名"
        Catch ex As Exception
            Return "无法解析域名"
        End Try
    End Function
    ''' <summary>
    ''' Decodes with the system default code page and lower-cases that text only to find a UTF-8
    ''' charset declaration in any letter case; if found, the bytes are decoded again as UTF-8,
    ''' otherwise the lower-cased text is returned, so markers searched in such pages must be lower
    ''' case.
    ''' </summary>
    Private Function ByteToStr(ByVal Dat() As Byte) As String
        Dim Body As String
        Body = LCase(System.Text.Encoding.Default.GetString(Dat))
        If InStr(Body, "charset=utf-8") > 0 Then Body = System.Text.Encoding.GetEncoding("UTF-8").GetString(Dat)
        Return Body
    End Function
    Private Function UTF_8(ByVal Dat() As Byte) As String
        Return System.Text.Encoding.GetEncoding("UTF-8").GetString(Dat)
    End Function
    ''' <summary>
    ''' Makes a blocking GET (False in Open) and returns the decoded body only for status 200; any
    ''' other status reaches the end with no Return, so the result is Nothing, which Whios tests
    ''' for.
    ''' </summary>
    Function GetBody(ByVal URL As String) As String
        On Error Resume Next
        Dim Http
        Http = CreateObject("MSXML2.XMLHTTP")
        Http.Open("GET", URL, False)
        Http.setRequestHeader("If-Modified-Since", "0")
        Http.Send("")
        If Http.status = 200 Then
            ' Replies from these two addresses are always decoded as UTF-8, whatever charset they
            ' declare.
            If InStr(URL, "http://zz.webtools.example/ajax/ajax.php?type") > 0 Or InStr(URL, "http://tool.zbole.com/baidu/") > 0 Then
                Return UTF_8(Http.ResponseBody)
            Else
                Return ByteToStr(Http.ResponseBody)
            End If
        End If
        Http = Nothing
    End Function

    Function GetPR(ByVal URL As String) As String
        Return GetBody("http://zz.webtools.example/ajax/ajax.php?type=1&domain=" & URL)
    End Function
    Function SoGoPR(ByVal URL As String) As String
        Return GetBody("http://zz.webtools.example/ajax/ajax.php?type=5&domain=" & URL)
    End Function
    '域名Whois查询
    Public Function Whios(ByVal url As String) As String
        ' Fields in the reply are split by a separator string or by "<br />"; both become "#"
        ' before the split, and the first seven fields get labels in order, any later field none.
        ' For "a<br />b" the lines are "域名：a" and "Whois服务：b".
        Dim rs As String = "无法查询"
        Dim ba As String()

        Dim a As Integer
        Dim b As String
        b = GetBody("http://zz.webtools.example/ajax/ajax.php?type=10&domain=" & url)
        ' A failed request gives Nothing, and the lookup could not be made.
        If b Is Nothing Then Return rs
        b = b.Replace("|-_solvofen_-|", "#")
        b = b.Replace("<br />", "#")
        ba = b.Split("#"c)
        b = ""
        For a = 0 To UBound(ba)
            Select Case a
                Case 0
                    ba(a) = "域名：" & ba(a)
                Case 1
                    ba(a) = "Whois服务：" & ba(a)
                Case 2
                    ba(a) = "域名状态：" & ba(a)
                Case 3
                    ba(a) = "注册时间：" & ba(a)
                Case 4
                    ba(a) = "到期时间：" & ba(a)
                Case 5
                    ba(a) = "注册邮箱：" & ba(a)
                Case 6
                    ba(a) = "域名年龄：" & ba(a) & vbCrLf
            End Select
            b = b & ba(a) & vbCrLf
        Next
        ' A missing second field, or a "-" in it, means the lookup found nothing, so the built text
        ' is dropped.
        If UBound(ba) < 1 OrElse InStr(ba(1), "-") > 0 Then Return "该域名无法查询"
        Return b
    End Function
    '反向链接
    Public Function Link(ByVal url As String) As String
        On Error Resume Next
        Dim i As Integer
        ' Keeps, from each record of the reply, the text after "url":", so each output line is the
        ' address, two spaces and the title: the record {"url":"x","title":"T"} gives
        ' x","title":"T, which becomes "x  T".
        Dim r As String = GetBody("http://zz.webtools.example/ajax/ajax.php?type=16&domain=" & url)
        Dim ba As Integer
        Dim bb As Integer
        ba = r.IndexOf("[")
        bb = r.IndexOf("]")
        r = r.Substring(ba, bb - ba)
        ' The two-character record end is swapped for one character so Split(Char) can cut on it;
        ' the loop's UBound - 1 bound drops the piece after the last record, and pieces of five
        ' characters or fewer are skipped.
        r = r.Replace("""}", "剑")
        Dim s As String() = r.Split("剑"c)
        Dim r2 As String = ""
        For i = 0 To UBound(s) - 1
            If s(i).Length > 5 Then
                ba = s(i).IndexOf("""url"":""") + 7
                r2 = r2 & s(i).Substring(ba, s(i).Length - ba) & vbCrLf
            End If
        Next
        r2 = r2.Replace(""",""title"":""", "  ")
        Return r2
    End Function
    ''' <summary>
    ''' Returns twelve counts as strings, two queries for each of six search sources. Each number is
    ''' taken between a start marker, skipped by adding its length, and the next end marker; commas
    ''' are removed and Val reads it. For "找到相关结果数1,234个", place1 moves 7 past the marker, giving
    ''' "1,234", then "1234".
    ''' </summary>
    Public Function FL_Link(ByVal url As String) As String()
        On Error Resume Next
        Dim Vale(11) As String
        Dim s As String = GetBody("http://www.baidu.com/s?wd=site%3A" & url)
        Dim place1 As Integer = s.IndexOf("找到相关结果数") + 7
        Dim place2 As Integer = s.IndexOf("个", place1)
        s = s.Substring(place1, place2 - place1)
        s = s.Replace(",", "")
        Vale(0) = Val(s)


        s = GetBody("http://www.baidu.com/s?cl=3&wd=domain:" & url)
        place1 = s.IndexOf("找到相关结果约") + 7
        place2 = s.IndexOf("个", place1)
        s = s.Substring(place1, place2 - place1)
        s = s.Replace(",", "")
        Vale(1) = Val(s)


        s = GetBody("http://cn.bing.com/search?q=site%3A" & url)
        place1 = s.IndexOf("条结果(共") + 5
        place2 = s.IndexOf("条)")
        s = s.Substring(place1, place2 - place1)
        s = s.Replace(",", "")
        Vale(2) = Val(s)


        s = GetBody("http://cn.bing.com/search?q=link:" & url)
        place1 = s.IndexOf("(共 ") + 3
        place2 = s.IndexOf(" 条)", place1)
        s = s.Substring(place1, place2 - place1)
        s = s.Replace(",", "")
        Vale(3) = Val(s)

        s = GetBody("http://www.google.com.hk/search?hl=zh-CN&q=site%3A" & url)
        place1 = s.IndexOf("找到约 ") + 4
        place2 = s.IndexOf(" 条", place1)
        s = s.Substring(place1, place2 - place1)
        s = s.Replace(",", "")
        Vale(4) = Val(s)

        s = GetBody("http://www.google.com.hk/search?hl=zh-CN&q=link:" & url)
        place1 = s.IndexOf("获得 ") + 3
        place2 = s.IndexOf(" 条结果", place1)
        s = s.Substring(place1, place2 - place1)
        s = s.Replace(",", "")
        Vale(5) = Val(s)

        s = GetBody("http://www.soso.com/q?w=site%3A" & url)
        place1 = s.IndexOf("搜索到约") + 4
        place2 = s.IndexOf("项结果", place1)
        s = s.Substring(place1, place2 - place1)
        s = s.Replace(",", "")
        Vale(6) = Val(s)

        s = GetBody("http://www.soso.com/q?w=link:" & url)
        place1 = s.IndexOf("搜索到约") + 4
        place2 = s.IndexOf("项结果", place1)
        s = s.Substring(place1, place2 - place1)
        s = s.Replace(",", "")
        Vale(7) = Val(s)

        s = GetBody("http://sitemap.cn.yahoo.com/search?p=" & url)
        ' A lower-case marker matches whichever way ByteToStr decoded the page.
        place1 = s.IndexOf("<strong>") + 8
        place2 = s.IndexOf("</strong>", place1)
        s = s.Substring(place1, place2 - place1)
        s = s.Replace(",", "")
        Vale(8) = Val(s)


        s = GetBody("http://sitemap.cn.yahoo.com/search?p=" & url & "&bwm=i")
        place1 = s.IndexOf("<strong>") + 8
        place2 = s.IndexOf("</strong>", place1)
        s = s.Substring(place1, place2 - place1)
        s = s.Replace(",", "")
        Vale(9) = Val(s)

        s = GetBody("http://www.youdao.com/search?q=site:" & url)
        place1 = s.IndexOf("共约") + 2
        place2 = s.IndexOf("条结果", place1)
        s = s.Substring(place1, place2 - place1)
        s = s.Replace(",", "")
        Vale(10) = Val(s)

        s = GetBody("http://www.youdao.com/search?q=link:" & url)
        place1 = s.IndexOf("共约") + 2
        place2 = s.IndexOf("条结果", place1)
        s = s.Substring(place1, place2 - place1)
        ' The count may be in units of 万 (ten thousand): "3.5万" is 35000.
        s = s.Replace(",", "")
        ' Val reads only the leading number, so "3.5万" yields 3.5 and the InStr check on s
        ' supplies the factor.
        Vale(11) = Val(s) * If(InStr(s, "万") > 0, 10000, 1)

        Return Vale
    End Function
End Class
