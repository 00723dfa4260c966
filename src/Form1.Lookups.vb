' Handlers for one form's lookup tabs: keyword export, batch rank checks, link checks, text
' encodings and hashes, index and backlink counts, keyword position, a combined site report and a
' synonym list. Each network lookup starts on a new thread from a button handler, which disables
' that button. The worker fetches pages through MyCls, cuts numbers out of the HTML between fixed
' marker strings, writes them to text boxes or list views, and then re-enables the button. PR is
' shared by the batch button and by YL, and the BZ field decides where its output goes.
Imports System.Text
Imports System.Threading
Imports System
Imports System.Drawing.Color
Imports System.Windows.Forms
Imports System.Security.Cryptography

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ticking selects every keyword in CheckedListBox2 and clears CheckBox4, so the two boxes act
    ''' as select-all and select-none. Unticking changes no items.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked Then
            CheckBox4.Checked = False
            For LO% = 0 To CheckedListBox2.Items.Count - 1
                CheckedListBox2.SetItemChecked(LO%, True)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Mirror of CheckBox3: ticking unchecks every item and clears CheckBox3. Clearing the other
    ''' box fires its handler, which does nothing because it only acts when ticked.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        If CheckBox4.Checked Then
            CheckBox3.Checked = False
            For LO% = 0 To CheckedListBox2.Items.Count - 1
                CheckedListBox2.SetItemChecked(LO%, False)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Writes the checked related keywords, then every ranking row of ListView1 (rank in column 1,
    ''' keyword in column 2), one per line, to a text file the user picks. Nothing happens when the
    ''' keyword list is empty.
    ''' </summary>
    Private Sub Button26_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button26.Click
        On Error Resume Next
        If CheckedListBox2.Items.Count > 0 Then
            SaveFileDialog1.Filter = "txt文档 (*.txt)|*.txt|所有文件 (*.*)|*.*"
            SaveFileDialog1.RestoreDirectory = True
            '该参数可以记录最后一次保存的目录路径，以后打开此对话框的时候默认总是显示上次用户最后一次所在的目录，而不是原先缺省的第一个目录。
            SaveFileDialog1.Title = "保存"
            ' The preset name is compared after the dialog closes. A cancel leaves FileName at
            ' this bare name, while a confirmed choice gives a full path, so the equality test
            ' below detects the cancel.
            SaveFileDialog1.FileName = "百度关键词.txt"
            '定义保存默认文件名
            SaveFileDialog1.ShowDialog()
            '显示对话框
            If SaveFileDialog1.FileName = "百度关键词.txt" Then Exit Sub
            ' OpenMode.Output creates or overwrites the file. File number 1 is also used by the
            ' other export, so it is closed before the result message.
            FileOpen(1, SaveFileDialog1.FileName, OpenMode.Output)
            For i% = 0 To CheckedListBox2.Items.Count - 1
                ' Only ticked keywords are written, while all ListView1 rows below are written.
                If CheckedListBox2.GetItemChecked(i%) = True Then
                    Print(1, "相关热门关键词：" & CheckedListBox2.Items.Item(i%) & vbCrLf)
                End If
            Next
            For i% = 0 To ListView1.Items.Count - 1
                Print(1, "百度排序：" & ListView1.Items.Item(i%).SubItems(1).Text & "    关键词：" & ListView1.Items.Item(i%).SubItems(2).Text & vbCrLf)
            Next
            FileClose(1)
            ' Any failed line above, from opening the file to the last row, leaves Err set.
            If Err.Number <> 0 Then MsgBox("未能导出到""" & SaveFileDialog1.FileName & """", MsgBoxStyle.OkOnly, "提示") : Exit Sub
            MsgBox("已经成功导出到""" & SaveFileDialog1.FileName & """", MsgBoxStyle.OkOnly, "提示")
        End If
    End Sub

    Private Sub Button28_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button28.Click
        RichTextBox1.Text = ""
    End Sub

    ''' <summary>
    ''' Needs more than six characters of URL text. The query runs on a new thread so the form stays
    ''' responsive, and the button stays disabled until PR finishes.
    ''' </summary>
    Private Sub Button27_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button27.Click
        If RichTextBox1.Text.Length <= 6 Then Exit Sub
        TextBox18.Text = ""
        TextBox19.Text = "正在查询,请耐心等候..."
        Dim TD1 As New System.Threading.Thread(AddressOf PR)
        TD1.Start()
        Button27.Enabled = False
    End Sub

    ''' <summary>
    ''' Looks up a ranking value for each URL line in RichTextBox1. It joins the normalized URLs
    ''' into one request and takes every "Rank&amp;ch=" token, up to its closing quote, from the
    ''' reply. It then fetches each token's value and appends a URL/value block. Output goes to
    ''' TextBox16 when called from YL (BZ = "YL") and to TextBox18 otherwise.
    ''' </summary>
    Private Sub PR()
        On Error Resume Next
        Dim MyCls1 As New MyCls
        Dim kaishi As Integer, jieshu As Integer, jili As Integer, pagecontent As String
        Dim ed_xx As String = ""
        For i As Integer = 0 To RichTextBox1.Lines.Length - 1
            ' Lines of two characters or fewer are skipped. The rest are normalized by MidUrl and
            ' joined with the URL-encoded CRLF "%0D%0A", so all URLs travel in one query string.
            If RichTextBox1.Lines(i).Length > 2 Then
                ed_xx &= MyCls1.MidUrl(RichTextBox1.Lines(i)) & "%0D%0A"
            End If
        Next
        ' Drops the separator after the last URL: for "a%0D%0Ab%0D%0A", LastIndexOf finds the last
        ' separator's start, leaving "a%0D%0Ab".
        ed_xx = ed_xx.Substring(0, ed_xx.LastIndexOf("%0D%0A"))
        ed_xx = MyCls1.GetBody("http://pr.chaxun.la/?q=" & ed_xx)
        ' Keeps only the stretch from the first "Rank&ch=" to the first space after the last one.
        ' The +8 skips that 8-character marker, so the space search starts inside the last token.
        kaishi = ed_xx.IndexOf("Rank&ch=")
        jili = ed_xx.LastIndexOf("Rank&ch=") + 8
        jieshu = ed_xx.IndexOf(" ", jili)
        ed_xx = ed_xx.Substring(kaishi, jieshu - kaishi)
        kaishi = 1
        Dim strs As String, str As String, str1 As String
        ' i only bounds the loop. InStr is 1-based and returns 0 when no further marker exists,
        ' which is below i and ends the loop.
        For i As Integer = 1 To ed_xx.Length
            kaishi = InStr(kaishi, ed_xx, "Rank&ch=", CompareMethod.Text)
            If kaishi < i Then Exit For
            jieshu = InStr(kaishi + 8, ed_xx, """", CompareMethod.Text)
            ' InStr positions are 1-based, so kaishi - 1 converts to a Substring start. The token
            ' runs from the marker up to, but not including, the closing quote.
            str = ed_xx.Substring(kaishi - 1, jieshu - kaishi)
            ' The URL shown is everything after the first colon in the token.
            str1 = str.Substring(str.IndexOf(":") + 1, Len(str) - (str.IndexOf(":") + 1))
            ' Each token is sent whole as the features value to fetch its own rank.
            pagecontent = MyCls1.GetBody("http://www.google.com.hk/search?client=navclient-auto&googleip=O;937&ie=UTF-8&oe=UTF-8&features=" & str)
            ' A reply without a colon counts as rank 0. Otherwise the "rank_1:1:" prefix is
            ' stripped, so "rank_1:1:5" becomes "5".
            If pagecontent.IndexOf(":") < 0 Then pagecontent = "0"
            pagecontent = pagecontent.Replace("rank_1:1:", "")
            strs &= "URL：" & str1 & "   PR值：" & pagecontent & vbCrLf & "--------------------------------------------------------------------------------------" & vbCrLf
            ' The next search starts at this token's closing quote, so each token is read once.
            kaishi = jieshu
        Next
        ' From YL, the result goes to its own box and the generated URL list is cleared. Button27
        ' is re-enabled only on the other path, because only Button27_Click disables it.
        If BZ = "YL" Then
            TextBox16.Text = strs
            RichTextBox1.Text = ""
        Else
            TextBox18.Text = strs
            Button27.Enabled = True
        End If
        TextBox19.Text = "查询完成"
    End Sub

    ''' <summary>
    ''' Starts YL on a new thread once the site address has more than six characters. Button29 stays
    ''' disabled until YL ends.
    ''' </summary>
    Private Sub Button29_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button29.Click
        If TextBox20.Text.Length <= 6 Then Exit Sub
        Dim TD1 As New System.Threading.Thread(AddressOf YL)
        TD1.Start()
        TextBox21.Text = "正在检查友情连接..."
        TextBox16.Text = ""
        Button29.Enabled = False
    End Sub

    ''' <summary>
    ''' Normalizes the site address and puts the text returned by MyCls.Link into RichTextBox1. It
    ''' then reuses PR, which reads RichTextBox1 line by line, so the order of these steps matters.
    ''' </summary>
    Private Sub YL()
        On Error Resume Next
        Dim MyCls1 As New MyCls
        TextBox20.Text = MyCls1.MidUrl(TextBox20.Text)
        Dim yh As String = MyCls1.Link(TextBox20.Text)
        RichTextBox1.Text = yh
        ' BZ is set on this thread only, for the PR call below, and cleared after; a Button27 query
        ' on its own thread writes to TextBox18 meanwhile.
        BZ = "YL"
        PR()
        TextBox21.Text = "检查完成"
        BZ = ""
        Button29.Enabled = True
    End Sub

    ''' <summary>
    ''' Recomputes every encoding box on each edit: the GB2312 percent form, two hex forms,
    ''' per-character ANSI and Unicode codes, both MD5 digests and Base64 of the ANSI bytes. An
    ''' empty box clears them all.
    ''' </summary>
    Private Sub TextBox22_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox22.TextChanged
        On Error Resume Next
        Dim str2 As String
        Dim str4 As String
        If TextBox22.Text.Length > 0 Then
            Dim s As String = TextBox22.Text
            Dim b As String = GB2312(s)
            Dim str As String, str3 As String
            TextBox23.Text = b
            ' From the percent form, drop the leading "%" and add one at the end, so each byte is
            ' followed by "%". For "%AB%CD" this gives "AB%CD%", hence str3 "0xABCD" and str
            ' "0xAB00CD00".
            str = b.Substring(1, b.Length - 1) + "%"
            str3 = "0x" + str.Replace("%", "")
            str = "0x" + str.Replace("%", "00")
            TextBox24.Text = str
            For j As Integer = 1 To TextBox22.Text.Length
                ' Asc gives each character's code in the system code page and AscW its UTF-16 code
                ' unit. Both lists are space separated.
                str2 &= Asc(Mid(s, j, 1)) & " "
                str4 &= AscW(Mid(s, j, 1)) & " "
            Next
            TextBox25.Text = str2
            TextBox26.Text = str3
            U_16(s)
            U_32(s)
            TextBox29.Text = str4
            ' Base64 is taken over the default code page bytes, which CheckBox7 uses to decode
            ' back.
            Dim b1 As Byte() = System.Text.Encoding.Default.GetBytes(s)
            TextBox30.Text = Convert.ToBase64String(b1)
        Else
            TextBox23.Text = ""
            TextBox24.Text = ""
            TextBox25.Text = ""
            TextBox26.Text = ""
            TextBox27.Text = ""
            TextBox28.Text = ""
            TextBox29.Text = ""
            TextBox30.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Returns the MD5 of the text as lowercase hex. Code 16 keeps bytes 4 to 11, the middle 16 hex
    ''' digits of the 32-digit digest. Code 32, and any other value, gives all 16 bytes.
    ''' </summary>
    Private Function HASHMD5(strSource As String, Code As Int16) As String
        On Error Resume Next
        ' Hashed in the default code page, as the URL, ASC and Base64 boxes beside it encode.
        Dim ClearBytes() As Byte = System.Text.Encoding.Default.GetBytes(strSource)
        Dim hashedbyte() As Byte = CType(CryptoConfig.CreateFromName("MD5"), HashAlgorithm).ComputeHash(ClearBytes)
        HASHMD5 = ""
        Select Case Code
            Case 16
                For i As Integer = 4 To 11
                    ' Hex drops a leading zero, so PadLeft keeps every byte at two digits: byte 10
                    ' becomes "0a", not "a".
                    HASHMD5 = HASHMD5 & Hex(hashedbyte(i)).PadLeft(2, "0"c).ToLower
                Next
            Case 32
                For i As Integer = 0 To 15
                    HASHMD5 = HASHMD5 & Hex(hashedbyte(i)).PadLeft(2, "0"c).ToLower
                Next
            Case Else
                For i As Integer = 0 To 15
                    HASHMD5 = HASHMD5 & Hex(hashedbyte(i)).PadLeft(2, "0"c).ToLower
                Next
        End Select
    End Function

    ''' <summary>
    ''' Fills the 16-digit MD5 box, upper-cased when CheckBox6 is ticked.
    ''' </summary>
    Private Sub U_16(ByVal txt As String)
        If CheckBox6.Checked Then
            TextBox27.Text = UCase(HASHMD5(txt, 16))
        Else
            TextBox27.Text = HASHMD5(txt, 16)
        End If
    End Sub

    ''' <summary>
    ''' Fills the 32-digit box, upper-cased when CheckBox5 is ticked.
    ''' </summary>
    Private Sub U_32(ByVal txt As String)
        If CheckBox5.Checked Then
            TextBox28.Text = UCase(HASHMD5(txt, 32))
        Else
            TextBox28.Text = HASHMD5(txt, 32)
        End If
    End Sub

    ''' <summary>
    ''' Refreshes only the 32-digit digest when its case option changes, and only when there is text
    ''' to hash.
    ''' </summary>
    Private Sub CheckBox5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        If Not TextBox22.Text.Length > 0 Then Exit Sub
        U_32(TextBox22.Text)
    End Sub

    ''' <summary>
    ''' Same for the 16-digit digest.
    ''' </summary>
    Private Sub CheckBox6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox6.CheckedChanged
        If Not TextBox22.Text.Length > 0 Then Exit Sub
        U_16(TextBox22.Text)
    End Sub

    Private Sub CheckBox7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox7.CheckedChanged
        ' Ticking decodes with the same ANSI encoding used when encoding, and unticking encodes the
        ' text back. Text that is not valid Base64 makes FromBase64String throw.
        If Not CheckBox7.Checked Then TextBox30.Text = Convert.ToBase64String(System.Text.Encoding.Default.GetBytes(TextBox30.Text)) : Exit Sub
        Dim b2 As Byte() = Convert.FromBase64String(TextBox30.Text)
        TextBox30.Text = System.Text.Encoding.Default.GetString(b2)
    End Sub

    ''' <summary>
    ''' Starts FL on a new thread for a non-empty domain. Both the query and export buttons stay
    ''' disabled until FL ends, so an export cannot run while a row pair is half built.
    ''' </summary>
    Private Sub Button31_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button31.Click
        If TextBox31.Text.Length <= 0 Then Exit Sub
        Dim TD1 As New System.Threading.Thread(AddressOf FL)
        TD1.Start()
        Button31.Enabled = False
        Button32.Enabled = False
        TextBox32.Text = "正在查询,请耐心等待..."
    End Sub


    ''' <summary>
    ''' Builds two rows for one domain: index counts per search engine in ListView4 and backlink
    ''' counts in ListView5. Each count is fetched as a results page and cut out between a fixed
    ''' text before the number and one after it. It is then stripped of thousands commas and passed
    ''' through Val.
    ''' </summary>
    Private Sub FL()
        On Error Resume Next
        Dim MyCls1 As New MyCls
        Dim Item As New ListViewItem
        Dim Item2 As New ListViewItem
        Dim strs As String, endnum As Integer, startnum As Integer
        TextBox31.Text = MyCls1.MidUrl(TextBox31.Text)
        ' Row numbers are the list's count plus one, so each list numbers its rows 1, 2, 3 in
        ' order.
        Item.Text = ListView4.Items.Count + 1
        Item2.Text = ListView5.Items.Count + 1
        Item.SubItems.Add(TextBox31.Text)
        Item2.SubItems.Add(TextBox31.Text)

        '百度收录
        strs = MyCls1.GetBody("http://www.baidu.com/s?wd=site%3A" & TextBox31.Text)
        ' The +7 skips the 7-character lead text, so the number starts right after it, and the end
        ' marker is searched from there. For example, a lead at 100 gives startnum 107.
        startnum = strs.IndexOf("找到相关结果数") + 7
        endnum = strs.IndexOf("个", startnum)
        ' Removing commas matters because Val stops at the first non-numeric character:
        ' Val("1,234") is 1, while Val("1234") is 1234.
        strs = strs.Substring(startnum, endnum - startnum)
        strs = strs.Replace(",", "")
        Item.SubItems.Add(Val(strs))
        '必应收录
        strs = MyCls1.GetBody("http://cn.bing.com/search?q=site%3A" & TextBox31.Text)
        ' Here the end marker is searched from the start of the page rather than from startnum.
        ' The lead text is 5 characters.
        startnum = strs.IndexOf("条结果(共") + 5
        endnum = strs.IndexOf("条)")
        strs = strs.Substring(startnum, endnum - startnum)
        strs = strs.Replace(",", "")
        Item.SubItems.Add(Val(strs))
        '谷歌收录
        strs = MyCls1.GetBody("http://www.google.com.hk/search?hl=zh-CN&q=site%3A" & TextBox31.Text)
        ' The lead text is 4 characters, including its trailing space. The end marker starts with
        ' a space, so the number carries none.
        startnum = strs.IndexOf("找到约 ") + 4
        endnum = strs.IndexOf(" 条", startnum)
        strs = strs.Substring(startnum, endnum - startnum)
        strs = strs.Replace(",", "")
        Item.SubItems.Add(Val(strs))
        '搜搜收录
        strs = MyCls1.GetBody("http://www.soso.com/q?w=site%3A" & TextBox31.Text)
        startnum = strs.IndexOf("搜索到约") + 4
        endnum = strs.IndexOf("项结果", startnum)
        strs = strs.Substring(startnum, endnum - startnum)
        strs = strs.Replace(",", "")
        Item.SubItems.Add(Val(strs))
        '雅虎收录
        strs = MyCls1.GetBody("http://sitemap.cn.yahoo.com/search?p=" & TextBox31.Text)
        ' Takes the first bold element on the page as the count. The +8 skips "<strong>".
        startnum = strs.IndexOf("<strong>") + 8
        endnum = strs.IndexOf("</strong>", startnum)
        strs = strs.Substring(startnum, endnum - startnum)
        strs = strs.Replace(",", "")
        Item.SubItems.Add(Val(strs))

        '有道收录
        strs = MyCls1.GetBody("http://www.youdao.com/search?q=site:" & TextBox31.Text)
        ' The lead text is 2 characters.
        startnum = strs.IndexOf("共约") + 2
        endnum = strs.IndexOf("条结果", startnum)
        strs = strs.Substring(startnum, endnum - startnum)
        strs = strs.Replace(",", "")
        Item.SubItems.Add(Val(strs))

        ' The index row is added before the backlink queries run. The export later pairs row i of
        ' ListView4 with row i of ListView5.
        ListView4.Items.Add(Item)
        '百度反链
        strs = MyCls1.GetBody("http://www.baidu.com/s?cl=3&wd=domain:" & TextBox31.Text)
        ' Backlinks use the same cut-and-Val steps, with this engine's own 7-character lead text.
        startnum = strs.IndexOf("找到相关结果约") + 7
        endnum = strs.IndexOf("个", startnum)
        strs = strs.Substring(startnum, endnum - startnum)
        strs = strs.Replace(",", "")
        Item2.SubItems.Add(Val(strs))
        '必应反链
        strs = MyCls1.GetBody("http://cn.bing.com/search?q=link:" & TextBox31.Text)
        ' The lead "(共 " is 3 characters, including the space.
        startnum = strs.IndexOf("(共 ") + 3
        endnum = strs.IndexOf(" 条)", startnum)
        strs = strs.Substring(startnum, endnum - startnum)
        strs = strs.Replace(",", "")
        Item2.SubItems.Add(Val(strs))
        '谷歌反链
        strs = MyCls1.GetBody("http://www.google.com.hk/search?hl=zh-CN&q=link:" & TextBox31.Text)
        startnum = strs.IndexOf("获得 ") + 3
        endnum = strs.IndexOf(" 条结果", startnum)
        strs = strs.Substring(startnum, endnum - startnum)
        strs = strs.Replace(",", "")
        Item2.SubItems.Add(Val(strs))
        '搜搜反链
        strs = MyCls1.GetBody("http://www.soso.com/q?w=link:" & TextBox31.Text)
        startnum = strs.IndexOf("搜索到约") + 4
        endnum = strs.IndexOf("项结果", startnum)
        strs = strs.Substring(startnum, endnum - startnum)
        strs = strs.Replace(",", "")
        Item2.SubItems.Add(Val(strs))


        '雅虎反链
        strs = MyCls1.GetBody("http://sitemap.cn.yahoo.com/search?p=" & TextBox31.Text & "&bwm=i")
        startnum = strs.IndexOf("<strong>") + 8
        endnum = strs.IndexOf("</strong>", startnum)
        strs = strs.Substring(startnum, endnum - startnum)
        strs = strs.Replace(",", "")
        Item2.SubItems.Add(Val(strs))
        '有道反链
        strs = MyCls1.GetBody("http://www.youdao.com/search?q=link:" & TextBox31.Text)
        startnum = strs.IndexOf("共约") + 2
        endnum = strs.IndexOf("条结果", startnum)
        strs = strs.Substring(startnum, endnum - startnum)
        ' The count may be in units of 万 (ten thousand): "3.5万" is 35000.
        strs = strs.Replace(",", "")
        ' Val reads "3.5万" as 3.5 because it stops at 万, and InStr finding 万 supplies the factor
        ' 10000.
        Item2.SubItems.Add(Val(strs) * If(InStr(strs, "万") > 0, 10000, 1))


        ' The buttons are re-enabled only after both rows are added.
        ListView5.Items.Add(Item2)
        Button31.Enabled = True
        Button32.Enabled = True
        TextBox32.Text = "查询完成"


    End Sub

    ''' <summary>
    ''' Clears both lists together so their rows stay paired for export.
    ''' </summary>
    Private Sub Button30_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button30.Click
        ListView4.Items.Clear()
        ListView5.Items.Clear()
    End Sub

    ''' <summary>
    ''' Writes each index row followed by the backlink row at the same position, labelled per
    ''' engine. It reads ListView5 by ListView4's row index, relying on FL and Button30 keeping both
    ''' lists the same length.
    ''' </summary>
    Private Sub Button32_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button32.Click
        On Error Resume Next
        If ListView4.Items.Count > 0 Then
            SaveFileDialog1.Filter = "txt文档 (*.txt)|*.txt|所有文件 (*.*)|*.*"
            SaveFileDialog1.RestoreDirectory = True
            '该参数可以记录最后一次保存的目录路径，以后打开此对话框的时候默认总是显示上次用户最后一次所在的目录，而不是原先缺省的第一个目录。
            SaveFileDialog1.Title = "保存"
            SaveFileDialog1.FileName = "收录很反链.txt"
            '定义保存默认文件名
            SaveFileDialog1.ShowDialog()
            '显示对话框
            If SaveFileDialog1.FileName = "收录很反链.txt" Then Exit Sub
            FileOpen(1, SaveFileDialog1.FileName, OpenMode.Output)
            For i% = 0 To ListView4.Items.Count - 1
                Print(1, ListView4.Items.Item(i%).SubItems(0).Text & "  查询域名：" & ListView4.Items.Item(i%).SubItems(1).Text & "  百度收录：" & ListView4.Items.Item(i%).SubItems(2).Text & "  必应收录：" & ListView4.Items.Item(i%).SubItems(3).Text & "  谷歌收录：" & ListView4.Items.Item(i%).SubItems(4).Text & "  搜搜收录：" & ListView4.Items.Item(i%).SubItems(5).Text & "  雅虎收录：" & ListView4.Items.Item(i%).SubItems(6).Text & "  有道收录：" & ListView4.Items.Item(i%).SubItems(7).Text & vbCrLf)
                Print(1, ListView5.Items.Item(i%).SubItems(0).Text & "  查询域名：" & ListView5.Items.Item(i%).SubItems(1).Text & "  百度反链：" & ListView5.Items.Item(i%).SubItems(2).Text & "  必应反链：" & ListView5.Items.Item(i%).SubItems(3).Text & "  谷歌反链：" & ListView5.Items.Item(i%).SubItems(4).Text & "  搜搜反链：" & ListView5.Items.Item(i%).SubItems(5).Text & "  雅虎反链：" & ListView5.Items.Item(i%).SubItems(6).Text & "  有道反链：" & ListView5.Items.Item(i%).SubItems(7).Text & vbCrLf)
            Next
            FileClose(1)
            ' Any failed line above, from opening the file to the last row, leaves Err set.
            If Err.Number <> 0 Then MsgBox("未能导出到""" & SaveFileDialog1.FileName & """", MsgBoxStyle.OkOnly, "提示") : Exit Sub
            MsgBox("已经成功导出到""" & SaveFileDialog1.FileName & """", MsgBoxStyle.OkOnly, "提示")
        End If
    End Sub

    ''' <summary>
    ''' Needs a keyword and a domain longer than six characters. PM runs on its own thread and
    ''' re-enables the button itself.
    ''' </summary>
    Private Sub Button33_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button33.Click '查排名
        If TextBox33.Text.Length > 0 And TextBox34.Text.Length > 6 Then
            Dim TD1 As New System.Threading.Thread(AddressOf PM)
            TD1.Start()
            Button33.Enabled = False
            TextBox35.Text = "正在查询中..."
        End If
    End Sub

    ''' <summary>
    ''' Posts the keyword, encoded by GB2312, and the normalized domain to a ranking service as a
    ''' form. It then reads the position out of the reply HTML.
    ''' </summary>
    Private Sub PM()
        On Error Resume Next
        Dim MyCls1 As New MyCls
        Dim strs As String, startnum As Integer, endnum As Integer
        Dim Http As Object = CreateObject("MSXML2.ServerXMLHTTP")

        With Http
            ' Sets resolve, connect, send and receive timeouts of 15000 ms each. The False in Open
            ' makes Send block until the reply arrives, which is why this runs off the UI thread.
            .SetTimeOuts(15000, 15000, 15000, 15000)
            .Open("POST", "http://tool.webmaster-helper.example/keys/keys.php", False)
            .setRequestHeader("Accept", "text/html, application/xhtml+xml, */*")
            .setRequestHeader("Accept-Language", "zh-cn")
            .setRequestHeader("If-Modified-Since", "0")
            .setRequestHeader("Content-Type", "application/x-www-form-urlencoded")
            .Send("val=1&keys=" & GB2312(TextBox33.Text) & "&pn=0&domain=" & MyCls1.MidUrl(TextBox34.Text) & "&rn=100&btnS=%B2%E9%D1%AF")
            strs = ByteToStr(.ResponseBody)
        End With

        ' The +18 is the marker's length: one character, the 16-character font tag and a space. A
        ' missing marker gives -1 + 18 = 17, so only a found marker passes startnum > 18. A marker
        ' at 200 gives 218, and the rank runs from there to the next " </".
        startnum = strs.IndexOf("第<font color=red> ") + 18
        ' A request that fails or times out is reported as such, not as a missing rank.
        If Http.status <> 200 Then
            strs = "查询失败"
        ElseIf startnum > 18 Then
            endnum = strs.IndexOf(" </", startnum)
            strs = "百度排名第" & strs.Substring(startnum, endnum - startnum) & "位"
        Else
            ' A reply without the marker means the domain is not in the first 100 results,
            ' matching rn=100 in the request.
            strs = "百度排名100位没有出现"
        End If
        TextBox36.Text = strs

        Button33.Enabled = True
        TextBox35.Text = "查询完成"
        Http = Nothing
    End Sub


    Private Sub Button19_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button19.Click
        ' Process.Start with an address opens it in the default browser.
        System.Diagnostics.Process.Start("http://link.webmaster-helper.example/")
    End Sub


    ''' <summary>
    ''' Puts placeholders in the result boxes and runs ZH on its own thread. Button34 stays disabled
    ''' until ZH ends.
    ''' </summary>
    Private Sub Button34_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button34.Click '综合查询
        If TextBox38.Text.Length <= 0 Then Exit Sub
        Dim TD1 As New System.Threading.Thread(AddressOf ZH)
        TD1.Start()
        TextBox39.Text = "查询中..."
        TextBox40.Text = "查询中..."
        TextBox37.Text = "查询中..."
        TextBox44.Text = "查询中..."
        TextBox43.Text = "查询中..."
        Button34.Enabled = False
    End Sub

    ''' <summary>
    ''' Builds a combined report for one site: its IP and location, rank and rating values from
    ''' MyCls, Whios text, a traffic ranking table, visit figures and link counts. The traffic part
    ''' is parsed out of an HTML page and filled only when enough table text is found.
    ''' </summary>
    Private Sub ZH()
        On Error Resume Next
        Dim MyCls1 As New MyCls
        TextBox38.Text = MyCls1.MidUrl(TextBox38.Text)
        Dim strs As String, startnum As Integer, endnum As Integer, strs1 As String, ip As String
        ip = MyCls1.GetIP(TextBox38.Text)
        TextBox41.Text = "IP地址：" & ip
        ' The IP string is replaced by the lookup page for that IP. The location is the text of
        ' the first <li> element, with its prefix label removed.
        ip = MyCls1.GetBody("http://www.ip138.com/ips.asp?ip=" & ip)
        startnum = ip.IndexOf("<li>") + 4
        endnum = ip.IndexOf("</li>")
        ip = ip.Substring(startnum, endnum - startnum)
        ip = ip.Replace("本站主数据：", "")
        TextBox42.Text = "物理地址：" & ip
        TextBox39.Text = "谷歌PR：" & MyCls1.GetPR(TextBox38.Text)
        TextBox40.Text = "搜狗评级：" & MyCls1.SoGoPR(TextBox38.Text)
        strs = MyCls1.GetBody("http://www.123cha.com/alexa/" & TextBox38.Text)
        '-----------------------------------------------alexa
        Dim star1 As Integer, end1 As Integer, strs2 As String = ""
        ' Collects each row that starts with the grey cell marker, from the marker to the next
        ' "</tr>". Setting star1 = end1 moves the search forward row by row, and a -1 from IndexOf
        ' falls below i and ends the loop.
        star1 = 1
        For i As Integer = 1 To strs.Length
            star1 = strs.IndexOf("<td align='center' bgColor=#f6f6f6>", star1)
            If star1 < i Then Exit For
            end1 = strs.IndexOf("</tr>", star1)
            strs2 &= strs.Substring(star1, end1 - star1) & vbCrLf
            star1 = end1
        Next
        ' The white row holding the visit figures is appended last, after the grey rows.
        star1 = strs.IndexOf("<tr bgColor=#ffffff align=center>")
        end1 = strs.IndexOf("</tr>", star1)
        strs2 &= strs.Substring(star1, end1 - star1) & vbCrLf
        star1 = 1
        strs = ""
        ' An empty cell "'><" would yield no value and shift every later column, so it is filled
        ' with "-" first.
        strs2 = strs2.Replace("'><", "'>-<")
        TextBox44.Text = MyCls1.Whios(TextBox38.Text)
        ' At 72 characters or fewer, the table is treated as absent and only the no-data message
        ' is shown.
        If strs2.Length > 72 Then
            For i As Integer = 1 To strs2.Length
                ' Each value is the text between a "'>" and the next "<", collected with "#"
                ' separators. The +2 skips "'>".
                star1 = strs2.IndexOf("'>", star1) + 2
                If star1 < i Then Exit For
                end1 = strs2.IndexOf("<", star1)
                strs &= strs2.Substring(star1, end1 - star1) & "#"
                star1 = end1
            Next
            Dim arr() As String = strs.Split("#"c)
            TextBox31.Text = MyCls1.MidUrl(TextBox31.Text)
            Dim kk() As String = {"流量统合排名", "到访量排名", "访问人数/每百万", "访问页数/每百万", "页面访问排名", "平均浏览页面"}
            Dim tem As Integer, dt As System.Windows.Forms.ListViewItem
            ListView6.Items.Clear()
            ListView7.Items.Clear()
            tem = 0
            ' The values fill 6 labelled rows of 8 columns, read in order: row i takes arr(8i) to
            ' arr(8i+7), so the first 48 values are used.
            For i As Integer = 0 To 5
                dt = New System.Windows.Forms.ListViewItem
                dt.Text = ""
                dt.SubItems.Add(kk(i))
                For j As Integer = 0 To 7
                    dt.SubItems.Add(arr(j + tem))
                Next
                tem += 8
                ListView6.Items.Add(dt)
            Next
            ' The +33 skips the 33-character white-row marker. "</td>" becomes a one-character
            ' separator, so Split yields the cell texts, and the first four are shown.
            star1 = strs2.IndexOf("<tr bgColor=#ffffff align=center>") + 33
            strs2 = strs2.Substring(star1, strs2.Length - star1)
            strs2 = strs2.Replace("<td>", "")
            strs2 = strs2.Replace("</td>", "剑")
            Dim arr2() As String = strs2.Split("剑"c)
            strs1 = ""
            strs1 &= "近一周日均IP量：" & arr2(0) & vbCrLf & vbCrLf
            strs1 &= "近一周日均PV量：" & arr2(1) & vbCrLf & vbCrLf
            strs1 &= "近一月日均IP量：" & arr2(2) & vbCrLf & vbCrLf
            strs1 &= "近一月日均PV量：" & arr2(3) & vbCrLf
            TextBox43.Text = strs1
            ' FL_Link's first 12 entries are shown as six "a/b" pairs in one row: indexes 0 and 1,
            ' 2 and 3, and so on up to 10 and 11.
            Dim dd() As String = MyCls1.FL_Link(TextBox38.Text)
            dt = New System.Windows.Forms.ListViewItem
            dt.Text = ""
            For i As Integer = 0 To 10 Step 2
                dt.SubItems.Add(dd(i) & "/" & dd(i + 1))
            Next
            ListView7.Items.Add(dt)
            TextBox37.Text = "查询完成..."
        Else
            TextBox37.Text = "该网站没有提交Alexa信息,无法查询..."
        End If
        Button34.Enabled = True
    End Sub


    ''' <summary>
    ''' Ticking loads the embedded text resource into YC, one entry per line, and enables Button36.
    ''' Unticking only disables the button and keeps YC. Line breaks become "#" before splitting, so
    ''' a "#" inside a line also splits an entry.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked Then
            Dim strs As String = My.Resources.TextFile1
            strs = strs.Replace(vbCrLf, "#")
            YC = strs.Split("#"c)
            Button36.Enabled = True
            MsgBox("挂载同义词库成功！", MsgBoxStyle.OkOnly, "提示")
        Else
            Button36.Enabled = False
        End If
    End Sub
End Class
