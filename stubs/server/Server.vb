' Stand-in for the web services that the program asks (filing, whois, PR, search engines, ranks,
' deletion lists, weight, Alexa, IP location, the ad list and any site's home page), none of which
' can be reached here. It listens on 127.0.0.1 and is set as the program's http_proxy, so every
' request arrives with its absolute URL. Each answer has the shape the program parses, with values
' computed from the request: the same input gives the same answer. Names under the reserved
' .invalid domain get the "nothing found" answer.
' Usage: mono server.exe PORT

Module Server

    Sub Main(ByVal Args() As String)
        Dim Listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, CInt(Args(0)))
        Listener.Start()
        Do
            Dim Client As Net.Sockets.TcpClient = Listener.AcceptTcpClient()
            Threading.ThreadPool.QueueUserWorkItem(Sub() Serve(Client))
        Loop
    End Sub

    Private Sub Serve(ByVal Client As Net.Sockets.TcpClient)
        Try
            Using Client
                Dim Stream As Net.Sockets.NetworkStream = Client.GetStream()
                Dim Head As New IO.MemoryStream
                Do Until Head.Length > 3 AndAlso BitConverter.ToInt32(Head.GetBuffer(), CInt(Head.Length) - 4) = &HA0D0A0D
                    Dim B As Integer = Stream.ReadByte()
                    If B < 0 Then Exit Sub
                    Head.WriteByte(CByte(B))
                Loop
                Dim Lines() As String = Split(Text.Encoding.UTF8.GetString(Head.ToArray()), vbCrLf)
                Dim Request() As String = Lines(0).Split(" "c)
                Dim Host As String = "", Length As Integer = 0
                For Each Line As String In Lines
                    Dim Colon As Integer = Line.IndexOf(":")
                    If Colon < 0 Then Continue For
                    Dim Value As String = Line.Substring(Colon + 1).Trim()
                    Select Case LCase(Line.Substring(0, Colon))
                        Case "host" : Host = Value
                        ' Only a body announced by Content-Length is read. A request sent with
                        ' chunked Transfer-Encoding, which any HTTP/1.1 recipient must be able to
                        ' parse, leaves Length at 0 here, so its body is neither read nor added to
                        ' the query.
                        Case "content-length" : Length = CInt(Value)
                        Case "expect" : Stream.Write(Text.Encoding.ASCII.GetBytes("HTTP/1.1 100 Continue" & vbCrLf & vbCrLf), 0, 25)
                    End Select
                Next
                Dim Body(Length - 1) As Byte
                Dim Got As Integer = 0
                Do While Got < Length
                    Dim N As Integer = Stream.Read(Body, Got, Length - Got)
                    If N = 0 Then Exit Do
                    Got += N
                Loop
                Dim Url As New Uri(If(Request(1).StartsWith("/"), "http://" & Host & Request(1), Request(1)))
                Dim Query As String = Url.Query.TrimStart("?"c)
                If Length > 0 Then Query &= "&" & Text.Encoding.ASCII.GetString(Body)
                Dim ContentType As String = "text/html; charset=utf-8"
                Dim Answer As String = Reply(Url, Query, ContentType)
                Console.WriteLine(Request(0) & " " & Url.AbsoluteUri)
                Dim Status As String = If(Answer Is Nothing, "404 Not Found", "200 OK")
                Dim Dat() As Byte = Text.Encoding.UTF8.GetBytes(If(Answer, "Not Found"))
                ' Every answer closes the connection after one response, unlike an HTTP/1.1
                ' server's default of keeping the connection open for further requests.
                Dim Header As String = "HTTP/1.1 " & Status & vbCrLf & "Content-Type: " & ContentType & vbCrLf & _
                    "Content-Length: " & Dat.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf
                Stream.Write(Text.Encoding.ASCII.GetBytes(Header), 0, Header.Length)
                Stream.Write(Dat, 0, Dat.Length)
            End Using
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
        End Try
    End Sub

    ''' <summary>The answer for one request, by host and path; Nothing for a path no service has.</summary>
    Private Function Reply(ByVal Url As Uri, ByVal Query As String, ByRef ContentType As String) As String
        Dim Path As String = Url.AbsolutePath
        ' Names under the reserved .test domain stand for a service that fails: it answers 404.
        If Text.RegularExpressions.Regex.IsMatch(Uri.UnescapeDataString(Path & "?" & Query), "\.test\b") Then Return Nothing
        Select Case Url.Host
            Case "icp.siter.cn"
                Return Filing(Param(Query, "icp"))
            Case "zz.webtools.example"
                Dim Domain As String = Param(Query, "domain")
                Select Case Param(Query, "type")
                    Case "1" : Return CStr(PR(Domain))
                    Case "5" : Return CStr(Num("sogou" & Domain, 101))
                    Case "10" : Return Whois(Domain)
                    Case "16" : Return Links(Domain)
                End Select
            Case "tool.webtools.example"
                If Path = "/dels/dels.php" Then Return Deletion(Param(Query, "domain"))
                Return Home(Url.Host)
            Case "domain.webmasterhome.cn"
                Return DeletedList(Path)
            Case "www.baidu.com"
                Return Baidu(Param(Query, "wd"))
            Case "www.google.com.hk"
                Dim Q As String = Param(Query, "q")
                If Param(Query, "client") = "navclient-auto" Then
                    ' The toolbar's plain answer carries no charset, so the program lowercases it.
                    ContentType = "text/plain"
                    Return "Rank_1:1:" & PR(Q.Substring(Q.IndexOf(":") + 1))
                End If
                If Q.StartsWith("link:") Then Return Page(Q, "获得 " & Count("google", Q) & " 条结果")
                Return Page(Q, "找到约 " & Count("google", Q) & " 条结果")
            Case "cn.bing.com"
                Dim Q As String = Param(Query, "q")
                Return Page(Q, "<span class=""sb_count"">1-10 条结果(共 " & Count("bing", Q) & " 条)</span>")
            Case "www.soso.com"
                Dim W As String = Param(Query, "w")
                Return Page(W, "搜索到约" & Count("soso", W) & "项结果")
            Case "sitemap.cn.yahoo.com"
                Dim P As String = Param(Query, "p") & If(Param(Query, "bwm") = "i", " inlinks", "")
                Return Page(P, "共有<strong>" & Count("yahoo", P) & "</strong>个结果")
            Case "www.youdao.com"
                Dim Q As String = Param(Query, "q")
                ' Backlink counts of ten thousand and more are shown in units of 万, as "12.3万".
                Dim N As String = Count("youdao", Q)
                Dim Found As Double = Val(N.Replace(",", ""))
                If Q.StartsWith("link:") AndAlso Found >= 10000 Then N = Format(Found / 10000, "#,##0.#") & "万"
                Return Page(Q, "共约" & N & "条结果")
            Case "pr.chaxun.la"
                Return Chaxun(Param(Query, "q"))
            Case "tool.webmaster-helper.example"
                If Path = "/keys/keys.php" Then Return KeywordRank(Param(Query, "keys"), Param(Query, "domain"))
                Return Home(Url.Host)
            Case "www.ip138.com"
                Return Location(Param(Query, "ip"))
            Case "www.123cha.com"
                If Path.StartsWith("/alexa/") Then Return Alexa(Path.Substring(7))
                Return Home(Url.Host)
            Case "tool.zbole.com"
                Dim Domain As String = Path.Replace("/baidu/", "").Trim("/"c)
                Return Page(Domain & "的百度权重为" & Num("weight" & Domain, 10) & "-站长工具", Domain)
            Case "www.webtools.example"
                If Path = "/ad.txt" Then
                    ContentType = "text/plain; charset=utf-8"
                    Return String.Join(vbCrLf, Ads) & vbCrLf
                End If
                If Path = "/ad2.html" Then
                    Dim Html As String = "<h1>合作伙伴</h1>"
                    For Each Ad As String In Ads
                        Dim Part() As String = Ad.Split(" "c)
                        Html &= "<p><a href=""" & Part(1) & """>" & Part(0) & "</a></p>"
                    Next
                    Return Page("合作伙伴", Html)
                End If
                Return Home(Url.Host)
        End Select
        Return Home(Url.Host)
    End Function

    ''' <summary>The ad list, one "title address" a line: the program's own partner sites.</summary>
    Private ReadOnly Ads() As String = {"站长工具大全 http://tool.webtools.example/", "哈客站长论坛 http://bbs.webtools.example/", _
        "友情链接交换平台 http://link.webmaster-helper.example/", "网站首页 http://www.webtools.example/"}

    ''' <summary>The value of one name in a query string, percent-decoded as UTF-8; "" when absent.</summary>
    Private Function Param(ByVal Query As String, ByVal Name As String) As String
        For Each Pair As String In Query.Split("&"c)
            If Pair.StartsWith(Name & "=") Then Return Uri.UnescapeDataString(Pair.Substring(Name.Length + 1))
        Next
        Return ""
    End Function

    ''' <summary>A number from 0 to Max - 1 that depends only on Key.</summary>
    Private Function Num(ByVal Key As String, ByVal Max As Integer) As Integer
        Using Hash As Security.Cryptography.MD5 = Security.Cryptography.MD5.Create()
            Return CInt(BitConverter.ToUInt32(Hash.ComputeHash(Text.Encoding.UTF8.GetBytes(Key)), 0) Mod Max)
        End Using
    End Function

    Private Function Missing(ByVal Domain As String) As Boolean
        Return Domain.ToLower().EndsWith(".invalid")
    End Function

    ''' <summary>A made-up domain name of two syllables, fixed by Key.</summary>
    Private Function Name(ByVal Key As String) As String
        Dim Syllables() As String = {"ba", "bo", "da", "di", "fa", "fei", "gao", "hai", "hua", "jia", "jin", "kai", "lan", "le", "li", _
            "long", "ma", "mei", "ning", "pu", "qi", "rui", "sheng", "tian", "wei", "xin", "yang", "yun", "zhi", "zhong"}
        Return Syllables(Num(Key & "a", Syllables.Length)) & Syllables(Num(Key & "b", Syllables.Length))
    End Function

    Private Function Page(ByVal Title As String, ByVal Body As String) As String
        Return "<html><head><meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">" & vbCrLf & _
            "<title>" & Title & "</title></head>" & vbCrLf & "<body>" & vbCrLf & Body & vbCrLf & "</body></html>"
    End Function

    Private Function PR(ByVal Domain As String) As Integer
        If Missing(Domain) Then Return 0
        Return Num("pr" & Domain, 11)
    End Function

    ''' <summary>A search engine's result count for "site:x", "link:x", "domain:x" or a bare domain.</summary>
    Private Function Count(ByVal Engine As String, ByVal Query As String) As String
        If Missing(Query.Replace(" inlinks", "")) Then Return "0"
        Return Format(Num(Engine & Query, 2000000), "#,##0")
    End Function

    ''' <summary>Registration and expiry date of a domain.</summary>
    Private Function Registered(ByVal Domain As String) As Date
        Return New Date(1999, 1, 1).AddDays(Num("reg" & Domain, 7000))
    End Function

    Private Function Expires(ByVal Domain As String) As Date
        Dim Reg As Date = Registered(Domain)
        Return Reg.AddYears(Today.Year - Reg.Year + Num("exp" & Domain, 3))
    End Function

    Private Function Filing(ByVal Domain As String) As String
        If Missing(Domain) Then Return Page("备案查询", "<p>没有符合条件的记录</p>")
        Dim Site As String = Name(Domain)
        Dim Values() As String = {Site & "网络科技有限公司", If(Num("kind" & Domain, 2) = 0, "企业", "个人"), _
            "京ICP备" & (10000000 + Num("icp" & Domain, 89999999)) & "号", Site & "网", If(Domain.StartsWith("www."), Domain, "www." & Domain), _
            Format(Registered(Domain).AddDays(30), "yyyy-MM-dd")}
        Dim Heads() As String = {"主办单位名称", "主办单位性质", "网站备案/许可证号", "网站名称", "网站首页网址", "审核时间"}
        ' Each cell is a line of its own, escaped for document.write: the program reads the text
        ' between the last \> of a line and the next tag.
        Dim Lines As New List(Of String)
        Lines.Add("<html><head><meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8""></head><body>")
        Lines.Add("document.write(""<table class=\""icp\"">"");")
        Lines.Add("document.write(""<tr>"");")
        For Each Head As String In Heads
            Lines.Add("document.write(""<td\>" & Head & "</td>"");")
        Next
        Lines.Add("document.write(""</tr><tr>"");")
        For Each Value As String In Values
            Lines.Add("document.write(""<td align=\""center\""\>" & Value & "</td>"");")
        Next
        Lines.Add("document.write(""</tr></table>"");")
        Lines.Add("</body></html>")
        Return String.Join(vbCrLf, Lines.ToArray())
    End Function

    Private Function Whois(ByVal Domain As String) As String
        If Missing(Domain) Then Return Domain & "<br />-<br />-<br />-<br />-<br />-<br />-"
        If Not Domain.Contains(".") Then Return "查询的域名格式不正确"
        Dim Server As String = If(Domain.EndsWith(".cn"), "whois.cnnic.cn", "whois.internic.net")
        Dim Reg As Date = Registered(Domain)
        Return Domain & "<br />" & Server & "<br />clientTransferProhibited<br />" & Format(Reg, "yyyy-MM-dd") & "<br />" & _
            Format(Expires(Domain), "yyyy-MM-dd") & "<br />admin@" & Domain & "<br />" & (Today.Year - Reg.Year) & "年"
    End Function

    ''' <summary>The friend links found on a site's home page, as a JSON list of url and title.</summary>
    Private Function Links(ByVal Domain As String) As String
        Dim Items As New List(Of String)
        If Not Missing(Domain) Then
            For I As Integer = 1 To 2 + Num("links" & Domain, 5)
                Dim Site As String = Name(Domain & I)
                Items.Add("{""url"":""www." & Site & ".com"",""title"":""" & Site & "网""}")
            Next
        End If
        Return "{""domain"":""" & Domain & """,""links"":[" & String.Join(",", Items.ToArray()) & "]}"
    End Function

    Private Function Deletion(ByVal Domain As String) As String
        Dim Result As String
        If Missing(Domain) Then
            Result = "没有查询到" & Domain & "的删除信息"
        Else
            Dim Expiry As Date = Expires(Domain)
            Result = "域名：" & Domain & "<br/>" & vbCrLf & "注册时间：" & Format(Registered(Domain), "yyyy-MM-dd") & "<br/>" & vbCrLf & _
                "到期时间：" & Format(Expiry, "yyyy-MM-dd") & "<br/>" & vbCrLf & "删除时间：" & Format(Expiry.AddDays(75), "yyyy-MM-dd") & "<br/>"
        End If
        Return Page("域名删除时间查询", "<div id=""result"" class=""div_whois"">" & Result & "</div>")
    End Function

    ''' <summary>/com/DATE.asp: the international names deleted that day, a line each; /cn/DATE.asp: the .cn ones in brackets.</summary>
    Private Function DeletedList(ByVal Path As String) As String
        Dim Part() As String = Path.Trim("/"c).Replace(".asp", "").Split("/"c)
        Dim Day As Date
        If Part.Length <> 2 OrElse Not Date.TryParseExact(Part(1), "yyyy-MM-dd", Nothing, Globalization.DateTimeStyles.None, Day) Then Return Nothing
        Dim Tlds() As String = If(Part(0) = "cn", New String() {".cn", ".com.cn", ".net.cn"}, New String() {".com", ".com", ".net", ".org"})
        Dim List As String = ""
        For I As Integer = 0 To 9 + Num(Path, 20)
            Dim Domain As String = Name(Path & I) & Num(Path & I, 100) & Tlds(I Mod Tlds.Length)
            List &= If(Part(0) = "cn", "[" & Domain & "]", Domain & vbCrLf)
        Next
        Return Page(Part(1), "<pre><strong>" & Part(1) & "删除的域名</strong><br>" & List & "</pre>")
    End Function

    ''' <summary>A result count for site: and domain: searches, else a results page with related searches.</summary>
    Private Function Baidu(ByVal Words As String) As String
        If Words.StartsWith("site:") Then Return Page(Words, "百度为您找到相关结果数" & Count("baidu", Words) & "个")
        If Words.StartsWith("domain:") Then Return Page(Words, "百度为您找到相关结果约" & Count("baidu", Words) & "个")
        Dim Results As String = ""
        Dim Suffix() As String = {"是什么", "官网", "下载", "教程", "价格", "排名", "大全", "怎么样", "图片", "视频"}
        For I As Integer = 1 To 10 + Num(Words, 11)
            Dim Site As String = "www." & Name(Words & I) & ".com"
            Results &= "<h3 class=""t""><a href=""http://" & Site & "/""target=""_blank"">" & "<em>" & Words & "</em>" & _
                Suffix(Num(Words & I, Suffix.Length)) & " - " & Site & "</a></h3>" & _
                "<span class=""g"">" & Site & "</span> <a href=""http://cache.baidu.com/c?u=" & Site & """ target=""_blank"" class=""m"">百度快照</a>" & vbCrLf
        Next
        Dim Related As String = ""
        For I As Integer = 0 To 4
            Dim Term As String = Words & Suffix((Num(Words, Suffix.Length) + I) Mod Suffix.Length)
            Related &= "<th><a href=""/s?wd=" & Uri.EscapeDataString(Term) & """>" & Term & "</a></th>"
        Next
        Return Page(Words & "_百度搜索", Results & "<div id=""rs""><table cellpadding=""0""><tr><th rowspan=""2"" class=""tt"">相关搜索</th>" & _
            Related & "</tr></table></div>" & "<p id=""page""><a href=""/s?wd=" & Uri.EscapeDataString(Words) & "&pn=10"">下一页</a></p>")
    End Function

    ''' <summary>The batch PR page: a toolbar link per domain, the domain being the first word of each line.</summary>
    Private Function Chaxun(ByVal Query As String) As String
        Dim Rows As String = ""
        For Each Line As String In Query.Split(New Char() {ChrW(13), ChrW(10)}, StringSplitOptions.RemoveEmptyEntries)
            Dim Domain As String = Line.Trim().Split(" "c)(0)
            If Domain = "" Then Continue For
            Rows &= "<tr><td>" & Domain & "</td><td><a href=""http://toolbarqueries.google.com/tbr?client=navclient-auto&features=Rank&ch=" & _
                (6000000000L + Num("ch" & Domain, 999999999)) & "&q=info:" & Domain & """ target=""_blank"">查看PR</a></td></tr>" & vbCrLf
        Next
        Return Page("PR查询", "<table>" & vbCrLf & Rows & "</table>")
    End Function

    Private Function KeywordRank(ByVal Keyword As String, ByVal Domain As String) As String
        If Missing(Domain) Then Return Page("关键词排名", "<p>" & Domain & "在百度前100名中没有找到【" & Keyword & "】</p>")
        Return Page("关键词排名", "<p>" & Domain & "的关键词【" & Keyword & "】在百度排名第<font color=red> " & _
            (1 + Num(Keyword & "|" & Domain, 100)) & " </font>位</p>")
    End Function

    Private Function Location(ByVal IP As String) As String
        Dim Address As Net.IPAddress = Nothing
        Dim Place As String
        If Not Net.IPAddress.TryParse(IP, Address) Then
            Place = "无效的IP地址"
        ElseIf Net.IPAddress.IsLoopback(Address) Then
            Place = "本机地址"
        Else
            Dim Places() As String = {"北京市 电信", "上海市 联通", "广东省广州市 电信", "浙江省杭州市 电信", "江苏省南京市 联通", "四川省成都市 移动"}
            Place = Places(Num(IP, Places.Length))
        End If
        Return Page(IP, "<ul class=""ul1""><li>本站主数据：" & Place & "</li><li>参考数据：" & Place & "</li></ul>")
    End Function

    ''' <summary>Six Alexa rows of eight cells (rank and change for the day, week, month and three months) and a traffic row.</summary>
    Private Function Alexa(ByVal Domain As String) As String
        If Missing(Domain) Then Return Page(Domain & " Alexa", "<p>没有" & Domain & "的Alexa数据</p>")
        Dim Labels() As String = {"流量统合排名", "到访量排名", "访问人数/每百万", "访问页数/每百万", "页面访问排名", "平均浏览页面"}
        Dim Rows As String = ""
        For Row As Integer = 0 To 5
            Rows &= "<tr><td align='center' bgColor=#f6f6f6>" & Labels(Row) & "</td>"
            For Period As Integer = 0 To 3
                Dim Key As String = Domain & Row & Period
                Dim Value As String = If(Row = 2 Or Row = 3 Or Row = 5, Format(Num(Key, 10000) / 100, "0.00"), Format(1000 + Num(Key, 900000), "#,##0"))
                Dim Change As Integer = Num("change" & Key, 2001) - 1000
                ' An unchanged value leaves its cell empty.
                Rows &= "<td align='center'>" & Value & "</td><td align='center'>" & If(Change = 0, "", Format(Change, "+0;-0")) & "</td>"
            Next
            Rows &= "</tr>" & vbCrLf
        Next
        Dim Traffic As String = "<tr bgColor=#ffffff align=center>"
        For Each Kind As String In New String() {"wip", "wpv", "mip", "mpv"}
            Traffic &= "<td>" & Format(Num(Kind & Domain, 500000), "#,##0") & "</td>"
        Next
        Return Page(Domain & " Alexa", "<table>" & vbCrLf & Rows & Traffic & "</tr>" & vbCrLf & "</table>")
    End Function

    ''' <summary>A site's home page, with paragraphs of text picked by its host name.</summary>
    Private Function Home(ByVal Host As String) As String
        Dim Sentences() As String = {"我们提供网站建设和网站优化服务。", "关键词排名是网站推广的重要指标。", "欢迎交换友情链接，共同提高网站权重。", _
            "原创内容更容易被搜索引擎收录。", "站长工具帮助您了解网站的收录和反链。", "合理的关键词密度有利于网站排名。"}
        Dim Text As String = "<h1>" & Host & "</h1>" & vbCrLf
        For I As Integer = 1 To 3 + Num(Host, 6)
            Text &= "<p>" & Sentences(Num(Host & I, Sentences.Length)) & "</p>" & vbCrLf
        Next
        Return Page(Host, "<script>var site = '" & Host & "';</script>" & vbCrLf & Text)
    End Function
End Module
