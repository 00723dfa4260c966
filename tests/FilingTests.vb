''' <summary>
''' Checks the filing panel: a batch query over a list of domains, a single query, importing a list
''' from a file, and refusing an empty list. Domains go into TextBox6 one per line, queries start
''' with posted clicks, and results are read from ListView3 once TextBox2 shows the finished text.
''' Rows come back from Cells as arrays of sub-item texts in column order, so index 6 is the
''' home-page address.
''' </summary>
<Collection("Program")>
Public Class FilingTests
    <Fact>
    Public Sub BatchQueryListsEachFiledDomainLeavesOutUnfiledAndExports()
        Dim W As New Window
        W.Click(W.F.Button10)
        W.Type(W.F.TextBox6, "example.com" & vbCrLf & "example.invalid" & vbCrLf & "www.example.org" & vbCrLf)
        W.Click(W.F.Button23)
        W.WaitStatus(W.F.TextBox2, "查询完成")
        Dim Rows As String()() = Cells(W.F.ListView3)
        ' Three domains were given but only two rows come back, because the .invalid name gets no
        ' row.
        Assert.Equal(2, Rows.Length)
        Assert.Equal("1", Rows(0)(1))
        Assert.EndsWith("网络科技有限公司", Rows(0)(2))
        Assert.Contains(Rows(0)(3), {"企业", "个人"})
        Assert.Matches("^京ICP备\d+号$", Rows(0)(4))
        Assert.Equal("www.example.com", Rows(0)(6))
        Assert.Matches("^\d{4}-\d\d-\d\d$", Rows(0)(7))
        Assert.Equal("www.example.org", Rows(1)(6))

        ' Export first checks the failing save to the unwritable path, then saves to a new file
        ' and returns its text.
        Dim Text As String = W.Export(W.F.Button13)
        Assert.Contains("序列：2" & vbCrLf, Text)
        Assert.Contains("备案号：" & Rows(0)(4) & vbCrLf, Text)
        Assert.Contains("首页网址：www.example.org" & vbCrLf, Text)
    End Sub

    <Fact>
    Public Sub SingleQueryShowsTheDomainsFilingAndKeepsTheList()
        Dim W As New Window
        W.Click(W.F.Button10)
        W.Type(W.F.TextBox6, "abc.example" & vbCrLf)
        ' The single query reads TextBox1; the list in TextBox6 is set only so the test can show
        ' it is left as typed.
        W.Type(W.F.TextBox1, "http://www.Example.com/index.html")
        W.Click(W.F.Button21)
        W.WaitStatus(W.F.TextBox2, "查询完成")
        Assert.Equal({"序号", "序列", "主办单位", "性质", "备案号", "网站名称", "首页网址", "审核时间"}, Run(Function() W.F.ListView3.Columns.Cast(Of ColumnHeader).Select(Function(C) C.Text).ToArray()))
        Assert.Equal(View.Details, Run(Function() W.F.ListView3.View))
        Assert.Equal(1, Run(Function() W.F.ListView3.Items.Count))
        Assert.Equal("www.example.com", Run(Function() W.F.ListView3.Items(0).SubItems(6).Text))
        Assert.Equal("abc.example" & vbCrLf, W.Read(W.F.TextBox6))
    End Sub

    <Fact>
    Public Sub ImportReadsOneDomainALine()
        Dim Path As String = NewFile()
        IO.File.WriteAllText(Path, "www.example.com" & vbCrLf & "http://example.org/path" & vbCrLf)
        Dim W As New Window
        W.Click(W.F.Button10)
        W.Type(W.F.TextBox6, "")
        W.Click(W.F.Button22)
        Choose(W.F.OpenFileDialog1, Path)
        WaitFor(Function() W.Read(W.F.TextBox6) <> "")
        ' Each line keeps only the host, so the scheme and path of the second line are dropped,
        ' and the text ends with one extra empty line.
        Assert.Equal("www.example.com" & vbCrLf & "example.org" & vbCrLf & vbCrLf, W.Read(W.F.TextBox6))
    End Sub

    <Fact>
    Public Sub BatchQueryOfAnEmptyListSaysSo()
        Dim W As New Window
        W.Click(W.F.Button10)
        W.Type(W.F.TextBox6, "")
        ' The status is read before the click so the test can show that the refusal leaves it
        ' unchanged.
        Dim Status As String = W.Read(W.F.TextBox2)
        W.Click(W.F.Button23)
        Assert.Equal("空域名列表，不能查询！", Answer())
        Assert.Equal(Status, W.Read(W.F.TextBox2))
    End Sub
End Class
