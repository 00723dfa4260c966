''' <summary>
''' Exercises the site-lookup panels: the site overview with its whois part, friend-link checks,
''' batch PR, keyword rank with related searches, index and backlink counts, a site's keyword rank,
''' keyword density and site weight. Each test shows its panel with a menu button, types inputs,
''' posts the lookup click and polls the panel's status box, then checks figures by pattern because
''' the services return changing numbers. The Youdao backlink figure is fetched separately by
''' YoudaoLinks and compared with the program's, and one test routes requests through Gate to hold a
''' lookup open while another finishes.
''' </summary>
<Collection("Program")>
Public Class LookupTests
    ''' <summary>The backlink count that Youdao's page shows for Domain, read as a user reads it: 万 is ten thousand.</summary>
    Private Shared Function YoudaoLinks(ByVal Domain As String) As String
        ' The page is decoded as UTF-8 so the Chinese result phrase can be matched.
        Dim Page As String = New Net.WebClient With {.Encoding = Text.Encoding.UTF8}.DownloadString("http://www.youdao.com/search?q=link:" & Domain)
        Dim Shown As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(Page, "共约([\d,.]+)(万?)条结果")
        ' Commas are removed and a trailing 万 multiplies by 10000: 1.2万 gives 12000 and 3,456
        ' gives 3456; if the phrase is missing, group 1 is empty and CDbl throws, failing the
        ' test.
        Return CStr(CDbl(Shown.Groups(1).Value.Replace(",", "")) * If(Shown.Groups(2).Value = "万", 10000, 1))
    End Function

    <Fact>
    Public Sub SiteOverviewGathersEveryFigureAndExportsThem()
        Dim W As New Window
        W.Click(W.F.Button1)
        W.Type(W.F.TextBox38, "http://www.example.com/index.html")
        W.Click(W.F.Button34)
        W.WaitStatus(W.F.TextBox37, "查询完成...")
        ' The input box is rewritten to the bare host, without scheme or path.
        Assert.Equal("www.example.com", W.Read(W.F.TextBox38))
        Assert.Matches("^谷歌PR：\d+$", W.Read(W.F.TextBox39))
        Assert.Matches("^搜狗评级：\d+$", W.Read(W.F.TextBox40))
        ' The expected text is for a name that does not resolve, and the next line reports an
        ' invalid IP as a result.
        Assert.Equal("IP地址：无法解析域名", W.Read(W.F.TextBox41))
        Assert.Equal("物理地址：无效的IP地址", W.Read(W.F.TextBox42))
        Dim Alexa As String()() = Cells(W.F.ListView6)
        ' Six Alexa rows, each carrying its label in column 1 and ten cells in all.
        Assert.Equal({"流量统合排名", "到访量排名", "访问人数/每百万", "访问页数/每百万", "页面访问排名", "平均浏览页面"}, Alexa.Select(Function(Row) Row(1)))
        Assert.All(Alexa, Sub(Row) Assert.Equal(10, Row.Length))
        Assert.Matches("^[\d,]+$", Alexa(0)(2))
        Assert.Matches("^近一周日均IP量：[\d,]+\r\n\r\n近一周日均PV量：[\d,]+\r\n", W.Read(W.F.TextBox43))
        Assert.StartsWith("域名：www.example.com" & vbCrLf, W.Read(W.F.TextBox44))
        ' Exactly one row is expected; each cell after the first is an indexed/backlink pair.
        Dim Counts As String() = Cells(W.F.ListView7).Single()
        Assert.All(Counts.Skip(1), Sub(Pair) Assert.Matches("^\d+/\d+$", Pair))
        ' Column 6 holds the Youdao pair, so its backlink half must equal the count read from
        ' Youdao's own page.
        Assert.EndsWith("/" & YoudaoLinks("www.example.com"), Counts(6))

        Dim Text As String = W.Export(W.F.Button35)
        Assert.StartsWith("域名： www.example.com" & vbCrLf, Text)
        Assert.Contains("1、流量统合排名    当日排名：" & Alexa(0)(2) & "    排名变化：", Text)
        Assert.Contains("有道 收录/反链：" & Counts(6), Text)
    End Sub

    <Fact>
    Public Sub SiteOverviewSaysWhenTheWhoisRecordCannotBeHad()
        Dim W As New Window
        W.Click(W.F.Button1)
        ' The stand-in's services fail for .test names; its whois has no fields for a name without a dot.
        W.Type(W.F.TextBox38, "www.example.test")
        W.Click(W.F.Button34)
        ' Button34 is also awaited, so this lookup has fully ended before the next name is typed
        ' and queried.
        W.WaitStatus(W.F.TextBox37, "该网站没有提交Alexa信息,无法查询...", W.F.Button34)
        Assert.Equal("无法查询", W.Read(W.F.TextBox44))
        W.Type(W.F.TextBox38, "localhost")
        W.Click(W.F.Button34)
        W.WaitStatus(W.F.TextBox37, "查询完成...", W.F.Button34)
        ' A name without a dot lets the lookup complete, but the whois box reports the domain as
        ' not queryable.
        Assert.Equal("该域名无法查询", W.Read(W.F.TextBox44))
    End Sub

    <Fact>
    Public Sub FriendLinkCheckListsEachLinkWithItsPR()
        Dim W As New Window
        W.Click(W.F.Button2)
        W.Type(W.F.TextBox20, "http://www.example.com/")
        ' The batch PR result box is read first so the test can show the link check writes only
        ' into its own box.
        Dim BatchResult As String = W.Read(W.F.TextBox18)
        W.Click(W.F.Button29)
        W.WaitStatus(W.F.TextBox21, "检查完成")
        Dim Lines() As String = W.Read(W.F.TextBox16).Split(New String() {vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        Dim Links = Lines.Where(Function(L) L.StartsWith("URL："))
        Assert.True(Links.Count() >= 2)
        Assert.All(Links, Sub(L) Assert.Matches("^URL：www\.[a-z]+\.com   PR值：\d+$", L))
        Assert.Equal(BatchResult, W.Read(W.F.TextBox18))
    End Sub

    <Fact>
    Public Sub BatchPRFinishingDuringALinkCheckKeepsToItsOwnBox()
        Dim W As New Window
        ' The link check's PR query is held back until the batch query has finished.
        Using Gate As New Gate(Function(Url) Url.StartsWith("http://pr.chaxun.la/") And Not Url.Contains("example.net"))
            W.Click(W.F.Button2)
            W.Type(W.F.TextBox20, "www.example.com")
            W.Click(W.F.Button29)
            ' Waiting on Holding makes sure the link check is blocked in its PR request before the
            ' batch query starts.
            Gate.Holding.WaitOne()
            W.Click(W.F.Button3)
            W.Type(W.F.RichTextBox1, "www.example.net")
            W.Click(W.F.Button27)
            W.WaitStatus(W.F.TextBox19, "查询完成", W.F.Button27)
            ' The batch box holds only the example.net line, so the blocked link check has written
            ' nothing there.
            Assert.Matches("^URL：www.example.net   PR值：\d+\r\n", W.Read(W.F.TextBox18))
            Gate.Release()
            ' After Release the held request is answered and the link check finishes; leaving the
            ' Using block restores the previous proxy.
            W.WaitStatus(W.F.TextBox21, "检查完成", W.F.Button29)
            Assert.Matches("^URL：www\.[a-z]+\.com   PR值：", W.Read(W.F.TextBox16))
        End Using
    End Sub

    <Fact>
    Public Sub BatchPRGivesEachDomainItsPRAndClears()
        Dim W As New Window
        W.Click(W.F.Button3)
        ' Lines are separated by vbLf; the second line's scheme and path are reduced to its host.
        W.Type(W.F.RichTextBox1, "www.example.com" & vbLf & "http://www.example.org/a.html" & vbLf)
        W.Click(W.F.Button27)
        W.WaitStatus(W.F.TextBox19, "查询完成")
        Dim Result As String = W.Read(W.F.TextBox18)
        Assert.Matches("^URL：www.example.com   PR值：\d+\r\n-+\r\nURL：www.example.org   PR值：\d+\r\n-+\r\n$", Result)
        ' The clear click is posted, but Read's Invoke is queued behind it on the UI thread, so
        ' the box is already empty when read.
        W.Click(W.F.Button28)
        Assert.Equal("", W.Read(W.F.RichTextBox1))
    End Sub

    <Fact>
    Public Sub BaiduKeywordRankListsTitlesAndRelatedKeywordsSelectsAndExports()
        Dim W As New Window
        W.Click(W.F.Button4)
        W.Type(W.F.TextBox15, "手机")
        W.Click(W.F.Button25)
        W.WaitStatus(W.F.TextBox17, "查询完成")
        Dim Titles As String()() = Cells(W.F.ListView1)
        Assert.True(Titles.Length >= 10)
        For I As Integer = 0 To Titles.Length - 1
            ' Column 1 numbers the results from 1 in order, and column 2 holds the title.
            Assert.Equal(CStr(I + 1), Titles(I)(1))
            Assert.Matches("^手机\S+ - www\.[a-z]+\.com$", Titles(I)(2))
        Next
        Dim Related As String() = Run(Function() W.F.CheckedListBox2.Items.Cast(Of String).ToArray())
        ' The five related searches of the keyword, then the five of each of them.
        Assert.Equal(30, Related.Length)
        Assert.All(Related, Sub(K) Assert.Matches("^手机\S+$", K))
        ' CheckBox3 checks every related keyword; CheckBox4 then unchecks them all and clears
        ' CheckBox3.
        Run(Sub() W.F.CheckBox3.Checked = True)
        Assert.Equal(Related.Length, Run(Function() W.F.CheckedListBox2.CheckedItems.Count))
        Run(Sub() W.F.CheckBox4.Checked = True)
        Assert.Equal(0, Run(Function() W.F.CheckedListBox2.CheckedItems.Count))
        Assert.False(Run(Function() W.F.CheckBox3.Checked))

        Run(Sub() W.F.CheckBox3.Checked = True)
        Dim Text As String = W.Export(W.F.Button26)
        ' Splitting on the marker gives one more piece than it occurs, so 30 keywords give 31
        ' pieces.
        Assert.Equal(Related.Length, Split(Text, "相关热门关键词：").Length - 1)
        Assert.Contains("百度排序：1    关键词：" & Titles(0)(2) & vbCrLf, Text)
    End Sub

    <Fact>
    Public Sub IndexAndBacklinkCountsOnSixEnginesExportAndClear()
        Dim W As New Window
        W.Click(W.F.Button7)
        W.Type(W.F.TextBox31, "http://www.example.com/")
        W.Click(W.F.Button31)
        W.WaitStatus(W.F.TextBox32, "查询完成")
        ' Both lists hold one row: number, domain, then one count per engine, at least one of
        ' which is not zero.
        For Each List As ListView In {W.F.ListView4, W.F.ListView5}
            Dim Row As String() = Cells(List).Single()
            Assert.Equal({"1", "www.example.com"}, Row.Take(2))
            Assert.All(Row.Skip(2), Sub(N) Assert.Matches("^\d+$", N))
            Assert.Contains(Row.Skip(2), Function(N) N <> "0")
        Next
        ' Column 7 of the backlink list is the Youdao count.
        Assert.Equal(YoudaoLinks("www.example.com"), Cells(W.F.ListView5)(0)(7))
        Dim Text As String = W.Export(W.F.Button32)
        Assert.StartsWith("1  查询域名：www.example.com  百度收录：" & Cells(W.F.ListView4)(0)(2) & "  必应收录：", Text)
        Assert.Contains("有道反链：" & Cells(W.F.ListView5)(0)(7) & vbCrLf, Text)
        W.Click(W.F.Button30)
        Assert.Equal(0, Run(Function() W.F.ListView4.Items.Count + W.F.ListView5.Items.Count))
    End Sub

    <Fact>
    Public Sub SiteKeywordRankOrNotInTheFirstHundred()
        Dim W As New Window
        W.Click(W.F.Button8)
        W.Type(W.F.TextBox34, "www.sample-site.example")
        W.Click(W.F.Button33)
        W.WaitStatus(W.F.TextBox35, "查询完成")
        Assert.Matches("^百度排名第\d+位$", W.Read(W.F.TextBox36))
        W.Type(W.F.TextBox34, "www.sample-site.invalid")
        W.Click(W.F.Button33)
        W.WaitStatus(W.F.TextBox35, "查询完成")
        ' A site not found in the first hundred results gets this text instead of a rank.
        Assert.Equal("百度排名100位没有出现", W.Read(W.F.TextBox36))
        ' The rank service fails for .test names on the stand-in.
        W.Type(W.F.TextBox34, "www.sample-site.test")
        W.Click(W.F.Button33)
        W.WaitStatus(W.F.TextBox35, "查询完成")
        Assert.Equal("查询失败", W.Read(W.F.TextBox36))
    End Sub

    <Fact>
    Public Sub KeywordDensityOfAHomePage()
        Dim W As New Window
        W.Click(W.F.Button9)
        W.Type(W.F.TextBox12, "http://www.example.org/")
        W.Type(W.F.TextBox13, "网站")
        W.Click(W.F.Button16)
        W.WaitStatus(W.F.TextBox14, "查询完成")
        Dim Result As String = W.Read(W.F.TextBox11)
        Dim Found As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(Result, "^页面文本总长度：(\d+)字符\r\n\r\n关键字符长度：2字符\r\n\r\n关键字出现频率：(\d+)次")
        Assert.True(Found.Success, Result)
        Dim Hits As Integer = CInt(Found.Groups(2).Value)
        Assert.True(Hits > 0)
        ' Density is keyword length times hits over page length: with 2 characters, 5 hits and
        ' 1000 characters, 10/1000 shows as 1.00%.
        Assert.Contains("密度结果计算：" & Format(2 * Hits / CInt(Found.Groups(1).Value), "0.00%"), Result)
    End Sub

    <Fact>
    Public Sub BaiduWeightOfADomain()
        Dim W As New Window
        W.Click(W.F.Button17)
        W.Type(W.F.TextBox48, "http://www.example.com/")
        W.Click(W.F.Button37)
        ' No status is awaited: the posted click runs before Read's Invoke, so the label is
        ' already set by the click handler itself.
        Assert.Matches("^百度权重：\d+$", W.Read(W.F.Label34))
        Assert.Equal("www.example.com", W.Read(W.F.TextBox48))
        ' An https address is reduced to its host as well.
        W.Type(W.F.TextBox48, "https://www.example.org/")
        W.Click(W.F.Button37)
        Assert.Matches("^百度权重：\d+$", W.Read(W.F.Label34))
        Assert.Equal("www.example.org", W.Read(W.F.TextBox48))
    End Sub
End Class
