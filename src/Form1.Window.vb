' Drives the main window of a domain-lookup tool: menu buttons pick which group box is shown, and
' each tool button fetches or reworks text and writes the outcome into the form's boxes, labels
' and list views. Button36 cuts the text in TextBox45 into short chunks and swaps each chunk for a
' random match from YC, while Button35 writes ListView6, ListView7 and several boxes to a text
' file. On load the form sets up list columns and starts a thread that fills AD; Timer2 polls
' until AD has more than one entry, then Timer3 scrolls the entries through LinkLabel1. Page
' fetching and trimming addresses to host names go through MyCls.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lines read as "chunk=replacement": Button36 looks for "chunk=" in each line and takes
    ''' everything after it.
    ''' </summary>
    Private YC() As String
    ''' <summary>
    ''' Filled by LoadAD on a background thread, one "title address" entry per line of the fetched
    ''' text.
    ''' </summary>
    Private AD() As String '广告
    ''' <summary>
    ''' Index of the AD entry shown in LinkLabel1; Timer3 moves it on and wraps it to 0 after the
    ''' last entry.
    ''' </summary>
    Private AD_i As Integer '广告

    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents ListView6 As System.Windows.Forms.ListView
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents ListView7 As System.Windows.Forms.ListView
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser

    ''' <summary>
    ''' Rewrites the text in TextBox45: spaces are stripped, new breaks go in every few characters,
    ''' each chunk is looked up in YC, and the spaced result is shown in TextBox46 and kept in
    ''' TextBox47 before the spaces are removed again.
    ''' </summary>
    Private Sub Button36_Click(sender As Object, e As EventArgs) Handles Button36.Click
        On Error Resume Next
        TextBox45.Text = TextBox45.Text.Replace(" ", "")
        Dim lastSpace As Integer
        Dim c As Integer
        Dim temp As String = TextBox45.Text
        Dim n As Integer
        Dim rnd As New Random
        Dim r As Integer
        ' Breaks are added until fewer than five characters follow the last space, each step r
        ' being 3, 4 or 5. For "abcdefgh", lastSpace is -1 and 8 + 1 = 9, so with r = 3 a space
        ' goes in at 3 ("abc defgh", c = 3); then 9 - 3 = 6, and with r = 4 one goes in at 7 ("abc
        ' def gh"); then 10 - 7 = 3 and the loop ends. Since c does not count added spaces, chunks
        ' after the first hold r - 1 characters.
        For n = 1 To temp.Length
            lastSpace = temp.LastIndexOf(" ")
            If temp.Length - lastSpace < 5 Then Exit For
            r = rnd.Next(3) + 3
            temp = temp.Insert(c + r, " ")
            c = c + r
        Next
        TextBox45.Text = temp
        Dim tryCount As Integer = 0
        ' Draws again, up to ten times, while the result matches the one kept from the previous
        ' click in TextBox47 or matches the input; after the tenth try the last draw stands.
        Do
            Dim sArr() As String
            '客户段文本
            Dim SHU As String = TextBox45.Text
            ' Empty chunks are left out: a break inserted at the very end of the text would otherwise
            ' give one, and "" & "=" is found in every library line.
            sArr = SHU.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            Dim svaddr, sv As String
            Dim Ifind, i, j As Integer
            svaddr = ""
            sv = ""
            Ifind = 0
            Dim Defsv As String = ""

            Dim List As New List(Of String)
            For i = 0 To UBound(sArr) '对客户段文本进行逐段取词
                Ifind = 0
                sv = ""
                List.Clear()
                For j = 0 To UBound(YC)
                    '进行库中检索
                    '匹配到的话进行随机取值存入
                    '没有匹配到的话直接跳过
                    Dim pos As Integer
                    ' InStr finds "chunk=" anywhere in a line, not only at its start. For the line
                    ' "fast=quick" and chunk "fast", pos is 1, then 1 + 4 + 1 = 6, and Mid from 6
                    ' gives "quick"; Mid cuts the too-long length to what remains.
                    pos = InStr(YC(j), sArr(i) & "=", CompareMethod.Binary)
                    If pos > 0 Then
                        pos = pos + sArr(i).Length + 1
                        List.Add(Mid(YC(j), pos, YC(j).Length))
                        Ifind = 1
                    End If
                Next
                ' The run's one generator: generators made in the same tick would repeat their picks.
                Dim iRn As Integer
                ' With no match, List is empty and List(0) raises an error; On Error Resume Next
                ' skips that assignment, sv stays "", and the Ifind check puts the chunk back
                ' unchanged.
                iRn = rnd.Next(List.Count)
                sv = List(iRn)
                If Ifind = 0 Then
                    sv = sArr(i)
                End If
                svaddr = svaddr & sv & " "
            Next
            TextBox46.Text = svaddr '插入处理后的数据
            tryCount = tryCount + 1
            If tryCount >= 10 Then Exit Do
        Loop While TextBox47.Text = TextBox46.Text Or TextBox46.Text = TextBox45.Text
        ' TextBox47 keeps the spaced result for the next click's comparison; only the two visible
        ' boxes lose their spaces.
        TextBox47.Text = TextBox46.Text
        TextBox46.Text = TextBox46.Text.Replace(" ", "")
        TextBox45.Text = TextBox45.Text.Replace(" ", "")
    End Sub

    ''' <summary>
    ''' Writes a report to a chosen file: the domain and four info boxes, one line per row of
    ''' ListView6, one block per row of ListView7, then TextBox43 and TextBox44. With ListView6
    ''' empty nothing happens.
    ''' </summary>
    Private Sub Button35_Click(sender As Object, e As EventArgs) Handles Button35.Click
        On Error Resume Next
        If ListView6.Items.Count > 0 Then

            SaveFileDialog1.Filter = "txt文档 (*.txt)|*.txt|所有文件 (*.*)|*.*"
            SaveFileDialog1.RestoreDirectory = True
            SaveFileDialog1.Title = "保存"
            SaveFileDialog1.FileName = "综合信息.txt"
            SaveFileDialog1.ShowDialog()
            ' A cancelled dialog leaves FileName at the default set above, so nothing is written.
            If SaveFileDialog1.FileName <> "综合信息.txt" Then
                Dim i, i2 As Integer
                ' Print writes no line end of its own, which is why every call appends vbCrLf;
                ' file number 1 stays open until FileClose below.
                FileOpen(1, SaveFileDialog1.FileName, OpenMode.Output)
                Print(1, "域名： " & TextBox38.Text & vbCrLf)
                Print(1, TextBox39.Text & "  " & TextBox40.Text & vbCrLf)
                Print(1, TextBox41.Text & "  " & TextBox42.Text & vbCrLf & vbCrLf)
                '关键词
                For i = 0 To ListView6.Items.Count - 1
                    ' Sub-items 1 to 9 match the ten columns set for ListView6 in Form1_Load;
                    ' sub-item 0 is the zero-width first column.
                    Print(1, (i + 1) & "、" & ListView6.Items(i).SubItems(1).Text & _
                          "    当日排名：" & ListView6.Items(i).SubItems(2).Text & _
                          "    排名变化：" & ListView6.Items(i).SubItems(3).Text & _
                           "    一周排名：" & ListView6.Items(i).SubItems(4).Text & _
                           "    排名变化：" & ListView6.Items(i).SubItems(5).Text & _
                           "    一月排名：" & ListView6.Items(i).SubItems(6).Text & _
                            "    排名变化：" & ListView6.Items(i).SubItems(7).Text & _
                         "    三月排名：" & ListView6.Items(i).SubItems(8).Text & _
                         "    排名变化：" & ListView6.Items(i).SubItems(9).Text & vbCrLf & vbCrLf)
                Next
                For i2 = 0 To ListView7.Items.Count - 1
                    Print(1, "百度 收录/反链：" & ListView7.Items(i2).SubItems(1).Text & _
                          vbCrLf & "必应 收录/反链：" & ListView7.Items(i2).SubItems(2).Text & _
                          vbCrLf & "谷歌 收录/反链：" & ListView7.Items(i2).SubItems(3).Text & _
                           vbCrLf & "搜搜 收录/反链：" & ListView7.Items(i2).SubItems(4).Text & _
                             vbCrLf & "雅虎 收录/反链：" & ListView7.Items(i2).SubItems(5).Text & _
                              vbCrLf & "有道 收录/反链：" & ListView7.Items(i2).SubItems(6).Text & vbCrLf & vbCrLf)

                Next
                Print(1, TextBox43.Text & vbCrLf)
                Print(1, TextBox44.Text & vbCrLf)
                FileClose(1)
                ' Any failed line above, from opening the file to the last row, leaves Err set.
                If Err.Number <> 0 Then MsgBox("未能导出到""" & SaveFileDialog1.FileName & """", , "提示") : Exit Sub
                MsgBox("已经成功导出到""" & SaveFileDialog1.FileName & """", , "提示")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Cuts the address in TextBox48 down to its host, writes that back, fetches the weight page
    ''' for the host and shows the score in Label34.
    ''' </summary>
    Private Sub Button37_Click(sender As Object, e As EventArgs) Handles Button37.Click
        On Error Resume Next
        Dim cls As MyCls = New MyCls
        TextBox48.Text = cls.MidUrl(TextBox48.Text)
        Dim body As String = cls.GetBody("http://tool.zbole.com/baidu/" & TextBox48.Text & "/") '不建议使用没结果再用别的搜索引擎
        ' InStr is 1-based and the marker is five characters long, so weightStart points just past
        ' it. The score is the text up to the next "-", so "百度权重为3-" gives "3".
        Dim weightStart As Integer = InStr(body, "百度权重为") + 5
        ' No marker, or no page at all, leaves weightStart at 5, and no weight is shown.
        If weightStart = 5 Then Label34.Text = "百度权重：-" : Exit Sub
        ' If no "-" follows, weightEnd is 0, Mid gets a negative length and raises an error, and
        ' Label34 keeps whatever it showed before.
        Dim weightEnd As Integer = InStr(weightStart, body, "-", CompareMethod.Text)
        Label34.Text = "百度权重：" & Mid(body, weightStart, weightEnd - weightStart)
    End Sub

    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        Process.Start("http://tool.webtools.example")
    End Sub

    ''' <summary>
    ''' Button20 is also handled by Menu_Click, so one click loads the page into WebBrowser1 and
    ''' shows panel 20.
    ''' </summary>
    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        WebBrowser1.Navigate("http://www.webtools.example/ad2.html")
    End Sub

    ''' <summary>
    ''' Polls until the background load has put at least two entries in AD (UBound above 0), then
    ''' hands the marquee to Timer3 and stops polling.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        If UBound(AD) > 0 Then
            Timer3.Start()
            Timer2.Stop()
            LinkLabel1.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Each tick moves LinkLabel1 one pixel right and sets its text to AD(AD_i); once Left passes
    ''' 780 it goes back to 6 and the next entry follows, with AD_i past UBound(AD) wrapping to 0.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next
        LinkLabel1.Text = AD(AD_i)
        LinkLabel1.Left = LinkLabel1.Left + 1
        If LinkLabel1.Left > 780 Then
            LinkLabel1.Left = 6
            AD_i = AD_i + 1
            If AD_i > UBound(AD) Then AD_i = 0
        End If
    End Sub

    ''' <summary>
    ''' Pointing at the link stops the scroll so it can be clicked; moving over the form starts it
    ''' again.
    ''' </summary>
    Private Sub LinkLabel1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles LinkLabel1.MouseMove
        Timer3.Stop()
    End Sub

    Private Sub Form1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        Timer3.Start()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        Dim s As String = LinkLabel1.Text
        Dim au As Integer = s.IndexOf(" ") + 1
        s = s.Substring(au, s.Length - au)
        Dim cls As MyCls = New MyCls
        s = cls.MidUrl(s)
        Process.Start("http://" & s)

        Timer3.Start()

    End Sub

    Private Sub Button38_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' The menu: each button shows the panel whose name ends in its number (GroupBox_n1 for
    ''' Button1, GroupBox_10 for Button10, GroupBo_12 for Button12) and hides the other panels.
    ''' </summary>
    Private Sub Menu_Click(sender As Object, e As EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, _
            Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click, Button12.Click, Button17.Click, Button20.Click
        ' "Button" is six characters, so Substring(6) leaves the number: "Button12" gives "12".
        Dim N As String = CType(sender, Button).Name.Substring(6)
        For Each Panel As Control In Controls
            ' Only controls whose names fit "GroupBo*_*" are touched; each is shown only when its
            ' name ends in "_N" or "_nN". For N = "1", "GroupBox_n1" is shown and "GroupBox_n11"
            ' is not, since the pattern must match to the end.
            If Panel.Name Like "GroupBo*_*" Then Panel.Visible = Panel.Name Like "GroupBo*_" & N Or Panel.Name Like "GroupBo*_n" & N
        Next
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' COM, CN and Button15 read the chosen date from the box: today and the six days after.
        For I As Integer = 0 To 6
            ComboBox1.Items.Add(Format(Today.AddDays(I), "yyyy-MM-dd"))
            ComboBox2.Items.Add(Format(Today.AddDays(I), "yyyy-MM-dd"))
        Next
        ' The result lists show one column per sub-item, headed as their exports label them.
        Columns(ListView1, "序号", "百度排序", "关键词")
        Columns(ListView3, "序号", "序列", "主办单位", "性质", "备案号", "网站名称", "首页网址", "审核时间")
        Columns(ListView4, "序号", "查询域名", "百度收录", "必应收录", "谷歌收录", "搜搜收录", "雅虎收录", "有道收录")
        Columns(ListView5, "序号", "查询域名", "百度反链", "必应反链", "谷歌反链", "搜搜反链", "雅虎反链", "有道反链")
        Columns(ListView6, "", "", "当日排名", "排名变化", "一周排名", "排名变化", "一月排名", "排名变化", "三月排名", "排名变化")
        Columns(ListView7, "", "百度 收录/反链", "必应 收录/反链", "谷歌 收录/反链", "搜搜 收录/反链", "雅虎 收录/反链", "有道 收录/反链")
        ' LoadAD runs on its own thread so the form appears without waiting for the download;
        ' Timer2 watches AD for the result.
        Dim TD1 As New System.Threading.Thread(AddressOf LoadAD)
        TD1.Start()
    End Sub

    Private Sub Columns(ByVal List As ListView, ByVal ParamArray Heads() As String)
        List.View = View.Details
        ' The item text of ListView6 and ListView7 stays empty, so their first column takes no room.
        Dim Shown As Integer = If(Heads(0) = "", Heads.Length - 1, Heads.Length)
        For Each Head As String In Heads
            ' ListView6 has ten heads, so Shown is 9: the first, empty head gets width 0, while
            ' the second, also empty, gets ClientSize.Width \ 9 like the rest because
            ' Columns.Count is then 1. Heads must hold at least one entry, since Heads(0) is read
            ' above.
            List.Columns.Add(Head, If(List.Columns.Count = 0 And Head = "", 0, List.ClientSize.Width \ Shown))
        Next
    End Sub

    ''' <summary>
    ''' Loads the ad list beside the partners page, one "title address" a line, for the marquee
    ''' that Timer2 starts.
    ''' </summary>
    Private Sub LoadAD()
        On Error Resume Next
        Dim cls As MyCls = New MyCls
        ' Entries are split on CR LF; a reply of one line gives UBound 0, which Timer2 treats as
        ' not ready.
        AD = Split(Trim(cls.GetBody("http://www.webtools.example/ad.txt")), vbCrLf)
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Label3.Text = Format(Now, "yyyy-MM-dd HH:mm:ss")
    End Sub

    ''' <summary>
    ''' Closing the window hides it to the tray, where NotifyIcon1 brings it back; Label1 (安全退出)
    ''' ends the program.
    ''' </summary>
    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only a close by the user is turned into hiding; closes from other causes, such as a
        ' system shutdown, go ahead.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
            NotifyIcon1.Visible = True
        End If
    End Sub

End Class
