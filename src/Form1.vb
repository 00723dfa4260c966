' Provides several web-lookup tools on one form: batch and single-domain site filing lookups,
' whois, expiring-domain lists, keyword density and related search terms. Most button handlers
' check their input, disable their button, and start a worker thread. The worker fetches a page
' through MyCls.GetBody or a synchronous ServerXMLHTTP POST, cuts out the text between fixed
' marker strings, and writes the result into text boxes or list views before re-enabling the
' button. BAList carries the domain list from the filing click handlers to PLBA. On Error Resume
' Next in most methods makes a failing step be skipped, not raised, so partial results can appear.
Imports System.Text
Imports System.Threading


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '*******************************************
    '                     PLBA                                    '
    '*******************************************
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        On Error Resume Next
        Dim Ss() As String
        Dim Str$
        OpenFileDialog1.Filter = "txt文档 (*.txt)|*.txt|所有文件 (*.*)|*.*"
        OpenFileDialog1.RestoreDirectory = True '该值确定是否在对话框关闭之前恢复当前目录。
        OpenFileDialog1.Title = "打开" '获取或设置文件对话框标题。 
        OpenFileDialog1.FileName = ""

        OpenFileDialog1.ShowDialog()
        ' FileName is cleared just before the dialog opens, so a cancelled dialog leaves it empty
        ' and nothing is read.
        If OpenFileDialog1.FileName <> "" Then
            Str = My.Computer.FileSystem.ReadAllText(OpenFileDialog1.FileName, System.Text.Encoding.Default)
            ' Splits on CR+LF only, so a file with bare LF line ends stays one line.
            Ss = Split(Str, vbCrLf)
            Str = ""
            Dim Sc As New MyCls
            For I = 0 To UBound(Ss)
                Ss(I) = Sc.MidUrl(Ss(I))
                Str = Str & Ss(I) & vbCrLf
                If I >= 20 Then Exit For
            Next
            TextBox6.Text = Str
        End If

    End Sub

    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        On Error Resume Next
        ' Fewer than 5 characters counts as an empty list.
        If TextBox6.Text.Length < 5 Then MsgBox("空域名列表，不能查询！", MsgBoxStyle.OkOnly, "提示") : Exit Sub
        TextBox2.Text = "正在查询备案信息,请耐心等候..."
        Button23.Enabled = False
        TextBox6.Text = TextBox6.Text.ToLower
        ' BAList must be set before the thread starts, because PLBA reads it as its only input.
        BAList = TextBox6.Text

        ' PLBA re-enables Button23 when it finishes.
        Dim b As New Thread(AddressOf PLBA)
        b.Start()

    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        ' The one domain in TextBox1 goes through PLBA as a list of one line; TextBox6 keeps the
        ' imported list.
        Dim Sc As New MyCls
        BAList = Sc.MidUrl(TextBox1.Text).ToLower
        TextBox2.Text = "正在查询备案信息,请耐心等候..."
        Button23.Enabled = False
        Dim b As New Thread(AddressOf PLBA)
        b.Start()
    End Sub

    ''' <summary>The domains that PLBA queries, one a line.</summary>
    Private BAList As String

    ''' <summary>
    ''' For each usable line of BAList, requests the filing page for that domain and turns its table
    ''' cells into one ListView3 row. Button13 later exports these rows.
    ''' </summary>
    Private Sub PLBA()
        On Error Resume Next
        Dim Sc As New MyCls, ArrayList As New ArrayList
        Dim Ss() As String = Split(BAList, vbCrLf)
        ' Earlier results are cleared, so row numbers restart at 1.
        ListView3.Items.Clear()
        For I = 0 To UBound(Ss)
            ' Skips blank or near-blank lines.
            If Ss(I).Length > 3 Then
                Dim Str = Sc.GetBody("http://icp.siter.cn/siternew.asp?icp=" & Ss(I))
                ' After quotes are removed, "\>" and "<br>" both become "#". The last "#" on a
                ' line then marks where a cell's text begins.
                Str = Str.Replace(Chr(34), "")
                Str = Str.Replace("\>", "#")
                Str = Str.Replace("<br>", "#")
                ' Passing vbCrLf to String.Split converts it to its first character, so pieces are
                ' split at CR and keep a leading LF. The cell extraction below does not depend on
                ' that LF.
                Dim Sx() As String = Str.Split(vbCrLf)
                ' A reply with fewer than 18 lines is treated as having no result table, and no
                ' row is added.
                If UBound(Sx) >= 17 Then
                    Dim SBz%, SBy%
                    ArrayList.Clear()
                    For a_ = 0 To UBound(Sx)
                        If Sx(a_).IndexOf("</td>") > 0 Then
                            ' Takes the text between the last "#" and the next "<". For "x#Some
                            ' Org</td>", SBz points after "#" and SBy at "<", giving "Some Org".
                            ' With no "#", SBz is 0 and the cut starts at the line's beginning.
                            SBz = Sx(a_).LastIndexOf("#") + 1
                            SBy = Sx(a_).IndexOf("<", SBz)
                            ArrayList.Add(Sx(a_).Substring(SBz, SBy - SBz))
                        End If
                    Next

                    Dim LItem As New ListViewItem
                    ' The serial number is stored twice, as Text and as SubItems(1), so the
                    ' exported fields sit at SubItems(1) to (7).
                    LItem.Text = ListView3.Items.Count + 1
                    LItem.SubItems.Add(LItem.Text)
                    ' The first six collected cells are skipped. Cells from index 6 become
                    ' SubItems(2) onward, in the order Button13 labels them.
                    For a_ = 6 To ArrayList.Count - 1
                        LItem.SubItems.Add(ArrayList(a_))
                    Next
                    ListView3.Items.Add(LItem)
                End If
            End If
            ' This check sits outside the length test, so blank lines also count toward the limit
            ' of 21.
            If I >= 20 Then Exit For
        Next
        TextBox2.Text = "查询完成"
        Button23.Enabled = True

    End Sub



    '*******************************************
    '                     备案查询                         '
    '*******************************************
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        On Error Resume Next
        SaveFileDialog1.Filter = "txt文档 (*.txt)|*.txt|所有文件 (*.*)|*.*"
        SaveFileDialog1.RestoreDirectory = True '该值确定是否在对话框关闭之前恢复当前目录。
        SaveFileDialog1.Title = "保存" '获取或设置文件对话框标题。 
        SaveFileDialog1.FileName = "备案信息.txt"
        SaveFileDialog1.ShowDialog()
        ' Cancelling leaves the bare default name set above, while accepting returns a full path.
        ' This comparison therefore tells a cancel apart from a save.
        If SaveFileDialog1.FileName <> "备案信息.txt" Then
            FileOpen(1, SaveFileDialog1.FileName, OpenMode.Output)
            Dim I%
            For I = 0 To ListView3.Items.Count - 1
                ' Writes seven labelled lines per row plus a blank separator. A row with fewer
                ' sub-items raises, which sets Err for the check below.
                Print(1, "序列：" & ListView3.Items(I).SubItems(1).Text & vbCrLf & _
                          "主办单位：" & ListView3.Items(I).SubItems(2).Text & vbCrLf & _
                          "性质：" & ListView3.Items(I).SubItems(3).Text & vbCrLf & _
                          "备案号：" & ListView3.Items(I).SubItems(4).Text & vbCrLf & _
                          "网站名称：" & ListView3.Items(I).SubItems(5).Text & vbCrLf & _
                          "首页网址：" & ListView3.Items(I).SubItems(6).Text & vbCrLf & _
                          "审核时间：" & ListView3.Items(I).SubItems(7).Text & vbCrLf & vbCrLf)
            Next
            FileClose(1)
            ' Any failed line above, from opening the file to the last row, leaves Err set.
            If Err.Number <> 0 Then MsgBox("未能导出到" & Chr(34) & SaveFileDialog1.FileName & Chr(34), MsgBoxStyle.OkOnly, "提示") : Exit Sub
            MsgBox("已经成功导出到" & Chr(34) & SaveFileDialog1.FileName & Chr(34), MsgBoxStyle.OkOnly, "提示")
        End If
    End Sub

    '*******************************************
    '                     托盘                         '
    '*******************************************
    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        Me.NotifyIcon1.Visible = False
        Me.Show()

    End Sub

    Private Sub NotifyIcon1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseUp
        ' Only the right button restores the window here. A double-click is handled separately
        ' above.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            NotifyIcon1.Visible = False
            Me.Show()
        End If
    End Sub



    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        On Error Resume Next
        ' Environment.Exit ends the whole process at once, including any worker threads still
        ' running.
        Environment.Exit(0)
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        ' Process.Start with a URL hands it to the system's default browser.
        System.Diagnostics.Process.Start("http://bbs.webtools.example")
    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click
        System.Diagnostics.Process.Start("http://www.webtools.example")
    End Sub


    '*******************************************
    '                     Whois查询                         '
    '*******************************************
    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        On Error Resume Next

        If TextBox3.Text.Length > 7 Then
            ' The thread starts before the button is disabled. Whios re-enables it on both of its
            ' branches.
            Dim b As New Thread(AddressOf Whios)
            b.Start()
            Button24.Enabled = False
            TextBox5.Text = "正在查询信息中,请耐心等候..."
        End If
    End Sub

    ''' <summary>
    ''' Cleans the domain in TextBox3, queries the whois service, and labels the returned fields.
    ''' The labelled text goes to TextBox4 unless the server field shows the domain cannot be looked
    ''' up.
    ''' </summary>
    Private Sub Whios()
        On Error Resume Next
        Dim a As New MyCls
        ' The cleaned, lowercased domain is written back, so the box shows exactly what was
        ' queried.
        TextBox3.Text = a.MidUrl(TextBox3.Text)
        TextBox3.Text = TextBox3.Text.ToLower
        Dim Str = a.GetBody("http://zz.webtools.example/ajax/ajax.php?type=10&domain=" & TextBox3.Text)
        Str = Str.Replace("|-_ifangka_-|", "#")
        Str = Str.Replace("<br />", "#")
        ' Both separators are first mapped to "#", so one split yields every field.
        Dim Ss() = Str.Split("#")
        Str = ""
        For I = 0 To UBound(Ss)
            ' Only fields 0 to 6 get labels, and field 6 adds an extra blank line. Later fields
            ' are appended unlabelled.
            Select Case I
                Case 0
                    Ss(I) = "域名：" & Ss(I)
                Case 1
                    Ss(I) = "Whois服务：" & Ss(I)
                Case 2
                    Ss(I) = "域名状态：" & Ss(I)
                Case 3
                    Ss(I) = "注册时间：" & Ss(I)
                Case 4
                    Ss(I) = "到期时间：" & Ss(I)
                Case 5
                    Ss(I) = "注册邮箱：" & Ss(I)
                Case 6
                    Ss(I) = "域名年龄：" & Ss(I) & vbCrLf
            End Select
            Str = Str & Ss(I) & vbCrLf
        Next

        ' A "-" in the whois server field marks a domain the service could not look up.
        ' A failed request ends here too: Ss(1) then throws, and On Error Resume Next runs the If's
        ' first branch.
        If InStr(Ss(1), "-") > 0 Then
            TextBox5.Text = "该域名无法查询"
            TextBox4.Text = ""
        Else
            TextBox4.Text = Str
            TextBox5.Text = "查询完成"
        End If
        Button24.Enabled = True
    End Sub

    '*******************************************
    '                     到期域名删除                         '
    '*******************************************

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        On Error Resume Next
        If TextBox9.Text.Length > 3 Then
            TextBox9.Text = TextBox9.Text.ToLower
            Dim b As New Thread(AddressOf UrlDelTimer)
            b.Start()
            Button14.Enabled = False
            TextBox7.Text = "正在查询信息,请耐心等候..."
            TextBox8.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Posts the domain to the deletion-date form and shows the part of the reply inside the result
    ''' div in TextBox8.
    ''' </summary>
    Private Sub UrlDelTimer()
        On Error Resume Next
        Dim A_%, L_%
        Dim objXMLHTTP = CreateObject("MSXML2.ServerXMLHTTP")
        Dim Str$
        ' These are the resolve, connect, send and receive timeouts in milliseconds, each 10
        ' seconds.
        objXMLHTTP.SetTimeOuts(10000, 10000, 10000, 10000)
        ' False makes the request synchronous, so Send blocks this worker thread until a reply
        ' arrives or a timeout occurs.
        objXMLHTTP.Open("POST", "http://tool.webtools.example/dels/dels.php", False)
        objXMLHTTP.setRequestHeader("Accept", "*/*")
        objXMLHTTP.setRequestHeader("Accept-Language", "zh-cn")
        objXMLHTTP.setRequestHeader("Content-Type", "application/x-www-form-urlencoded")
        ' The domain is concatenated as typed, lowercased by Button14, without URL encoding.
        objXMLHTTP.Send("domain=" & TextBox9.Text & "&btnS=%B2%E9%D1%AF")
        Str = ByteToStr(objXMLHTTP.ResponseBody)
        ' 35 is the length of the marker, so A_ lands on the first character after it. If the
        ' marker is missing, A_ becomes 34.
        A_ = Str.IndexOf("<div id=""result"" class=""div_whois"">") + 35
        L_ = Str.IndexOf("</div>", A_)
        ' If the closing tag is not after A_, the whole page is kept.
        If L_ > A_ Then Str = Str.Substring(A_, L_ - A_)
        Str = Str.Replace(vbCrLf, "")
        ' The page's own line breaks are removed first, so only "<br/>" produces lines in the
        ' output.
        Str = Str.Replace("<br/>", vbCrLf)
        TextBox8.Text = Str
        objXMLHTTP = Nothing
        Button14.Enabled = True
        TextBox7.Text = "查询完成"

    End Sub
    ''' <summary>
    ''' Decodes with the system ANSI encoding and searches a lowercased copy for "utf-8". If it is
    ''' found past index 0, the bytes are decoded again as UTF-8 with their case kept. Otherwise the
    ''' lowercased ANSI text is returned.
    ''' </summary>
    Private Function ByteToStr(ByVal Dat() As Byte) As String
        Dim Body$ = LCase(System.Text.Encoding.Default.GetString(Dat))
        If Body.IndexOf("utf-8") > 0 Then Body = System.Text.Encoding.GetEncoding("UTF-8").GetString(Dat)
        ByteToStr = Body
    End Function

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Resetting the other box to its heading text matters to Button15, which picks the export
        ' name from whichever box holds a "-".
        ComboBox2.Text = "CN到期域名删除列表"
        If MsgBox("是否要查询" & ComboBox1.Text & "到期删除的.com域名列表？", MsgBoxStyle.YesNo, "提示") = MsgBoxResult.Yes Then
            Dim b As New Thread(AddressOf COM)
            b.Start()
        End If
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        ComboBox1.Text = "国际到期域名删除列表"
        If MsgBox("是否要查询" & ComboBox2.Text & "到期删除的.cn域名列表？", MsgBoxStyle.YesNo, "提示") = MsgBoxResult.Yes Then
            Dim b As New Thread(AddressOf CN)
            b.Start()
        End If
    End Sub

    ''' <summary>
    ''' Fetches the list page named after ComboBox1's selection and keeps the text between the
    ''' header marker and "&lt;/pre&gt;". It then puts one domain per line and shows the result in
    ''' TextBox10.
    ''' </summary>
    Private Sub COM()
        On Error Resume Next
        TextBox7.Text = "正在查询,根据数据量大小需要1秒-1分钟,请耐心等候..."
        TextBox10.Text = ""
        ComboBox1.Enabled = False
        ComboBox2.Enabled = False
        Dim Sc As New MyCls
        Dim A_%, L_%
        Dim Str = Sc.GetBody("http://domain.webmasterhome.cn/com/" & ComboBox1.Text & ".asp")
        ' 13 is the length of "</strong><br>".
        A_ = Str.IndexOf("</strong><br>") + 13
        L_ = Str.IndexOf("</pre>", A_)
        If L_ > A_ Then
            Str = Str.Substring(A_, L_ - A_)
        Else
            Str = Str.Substring(A_, Str.Length - A_)
        End If

        ' Line breaks are inserted only when ".com" is not already followed by one. ".com" becomes
        ' ".COM" so that the case-sensitive ".co" replacement later cannot split it again. For
        ' example, "a.comb.net" becomes "a.COM", CRLF, "b.net", CRLF.
        If InStr(Str, ".com" & vbCrLf) = 0 Then
            Str = Str.Replace(".com", ".COM" & vbCrLf)
            Str = Str.Replace(".net", ".net" & vbCrLf)
            Str = Str.Replace(".org", ".org" & vbCrLf)
            Str = Str.Replace(".mobi", ".mobi" & vbCrLf)
            Str = Str.Replace(".info", ".info" & vbCrLf)
            Str = Str.Replace(".biz", ".biz" & vbCrLf)
            Str = Str.Replace(".cc", ".cc" & vbCrLf)
            Str = Str.Replace(".tv", ".tv" & vbCrLf)
            Str = Str.Replace(".asia", ".asia" & vbCrLf)
            Str = Str.Replace(".me", ".me" & vbCrLf)
            Str = Str.Replace(".travel", ".travel" & vbCrLf)
            Str = Str.Replace(".tel", ".tel" & vbCrLf)
            Str = Str.Replace(".neme", ".neme" & vbCrLf)
            Str = Str.Replace(".co", ".co" & vbCrLf)
        End If

        ' Lowercasing restores ".COM" to ".com".
        TextBox10.Text = Str.ToLower
        TextBox7.Text = "查询完成"
        ComboBox1.Enabled = True
        ComboBox2.Enabled = True
    End Sub

    ''' <summary>
    ''' Works like COM for ComboBox2's list, but the domains arrive in brackets: "[" is dropped and
    ''' "]" becomes a line break. Only the text after the last "&gt;" in the cut section is kept.
    ''' </summary>
    Private Sub CN()
        On Error Resume Next
        TextBox7.Text = "正在查询,根据数据量大小需要1秒-1分钟,请耐心等候..."
        TextBox10.Text = ""
        ComboBox1.Enabled = False
        ComboBox2.Enabled = False
        Dim Sc As New MyCls
        Dim A_%, L_%
        Dim Str = Sc.GetBody("http://domain.webmasterhome.cn/cn/" & ComboBox2.Text & ".asp")
        A_ = Str.IndexOf("</strong><br>") + 13
        L_ = Str.IndexOf("</pre>", A_)
        Str = Str.Replace("[", "")
        Str = Str.Replace("]", vbCrLf)
        Str = Str.Substring(A_, L_ - A_)
        ' If the cut section contains no ">", A_ is 0 and the text stays whole.
        A_ = Str.LastIndexOf(">") + 1
        If A_ > 0 Then Str = Str.Substring(A_, Len(Str) - A_)
        TextBox10.Text = Str
        TextBox7.Text = "查询完成"
        ComboBox1.Enabled = True
        ComboBox2.Enabled = True
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        On Error Resume Next
        ' More than 10 characters is required, so an empty or near-empty list is not exported.
        If TextBox10.Text.Length > 10 Then
            SaveFileDialog1.Filter = "txt文档 (*.txt)|*.txt|所有文件 (*.*)|*.*"
            SaveFileDialog1.RestoreDirectory = True '该值确定是否在对话框关闭之前恢复当前目录。
            SaveFileDialog1.Title = "保存" '获取或设置文件对话框标题。 
            Dim a$
            If InStr(ComboBox1.Text, "-") > 0 Then
                a = ComboBox1.Text & "国际到期删除域名列表.txt"
            Else
                a = ComboBox2.Text & "CN到期删除域名列表.txt"
            End If
            SaveFileDialog1.FileName = a
            SaveFileDialog1.ShowDialog()
            ' As in Button13, an unchanged bare default name means the dialog was cancelled.
            If SaveFileDialog1.FileName <> a Then
                FileOpen(1, SaveFileDialog1.FileName, OpenMode.Output)
                Print(1, TextBox10.Text)
                FileClose(1)
                ' Any failed line above, from opening the file to the last row, leaves Err set.
                If Err.Number <> 0 Then MsgBox("未能导出到" & Chr(34) & SaveFileDialog1.FileName & Chr(34), MsgBoxStyle.OkOnly, "提示") : Exit Sub
                MsgBox("已经成功导出到" & Chr(34) & SaveFileDialog1.FileName & Chr(34), MsgBoxStyle.OkOnly, "提示")
            End If
        End If
    End Sub

    '*******************************************
    '                     关键词密度检测                         '
    '*******************************************
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        On Error Resume Next
        If TextBox12.Text.Length < 6 Then MsgBox("请输入正确的域名！", MsgBoxStyle.OkOnly, "提示") : Exit Sub
        If TextBox13.Text.Length < 1 Then MsgBox("不能查询空关键词！", MsgBoxStyle.OkOnly, "提示") : Exit Sub
        Dim Sc As New MyCls
        TextBox12.Text = Sc.MidUrl(TextBox12.Text)
        TextBox11.Text = ""
        TextBox14.Text = "正在查询信息,请耐心等候..."
        Button16.Enabled = False

        ' The browser runs on the UI thread. DoEvents keeps messages flowing so navigation can
        ' progress while this handler waits for ReadyState Complete.
        Dim BrowWww As New WebBrowser
        Dim TextLen%
        Dim Def$
        Dim Tmp%
        Dim H_Text$
        BrowWww.Navigate(TextBox12.Text)
        Do
            Application.DoEvents()
        Loop Until BrowWww.ReadyState = WebBrowserReadyState.Complete
        H_Text = BrowWww.Document.Body.InnerText
        BrowWww.Dispose()
        Tmp = 1

        Def = TextBox13.Text
        For I = 1 To (H_Text.Length)
            Tmp = InStr(Tmp, H_Text, Def, CompareMethod.Text)
            If Tmp < I Then Exit For

            If Tmp > 0 Then TextLen = TextLen + 1

            Tmp = Tmp + Def.Length

        Next

        ' Density is keyword length times count divided by page length. For example, a 3-character
        ' keyword found 10 times in 1000 characters gives 30/1000, shown as "3.00%".
        TextBox11.Text = "页面文本总长度：" & H_Text.Length & "字符" & vbCrLf & vbCrLf & "关键字符长度：" & Def.Length & "字符" & vbCrLf & vbCrLf & "关键字出现频率：" & TextLen & "次" & vbCrLf & vbCrLf & "关键字符总长度：" & Def.Length * TextLen & "字符" & vbCrLf & vbCrLf & "密度结果计算：" & Format(Def.Length * TextLen / H_Text.Length, "0.00%") & vbCrLf & vbCrLf & "密度建议值：2%≦密度≦8%"

        Button16.Enabled = True
        TextBox14.Text = "查询完成"
    End Sub

    ''' <summary>
    ''' Posts the domain and the hex-encoded keyword to the density form. It then shows the text
    ''' after the form's closing tag, up to the next "&lt;/div&gt;", with "&lt;br/&gt;" turned into
    ''' lines.
    ''' </summary>
    Private Sub GJC()
        On Error Resume Next
        Dim Sc As New MyCls
        TextBox12.Text = Sc.MidUrl(TextBox12.Text)
        Dim A_%, L_%
        Dim objXMLHTTP = CreateObject("MSXML2.ServerXMLHTTP")
        Dim Str$
        objXMLHTTP.SetTimeOuts(15000, 15000, 15000, 15000)
        objXMLHTTP.Open("POST", "http://tool.webtools.example/density.php", False)
        objXMLHTTP.setRequestHeader("Accept", "*/*")
        objXMLHTTP.setRequestHeader("Accept-Language", "zh-cn")
        objXMLHTTP.setRequestHeader("Content-Type", "application/x-www-form-urlencoded")
        objXMLHTTP.Send("domain=" & TextBox12.Text & "&keys=" & GB2312(TextBox13.Text) & "&btnS=%B2%E9%D1%AF")
        Str = ByteToStr(objXMLHTTP.ResponseBody)
        A_ = Str.IndexOf("</form>" & vbCrLf & "<div>") + 16
        L_ = Str.IndexOf("</div>", A_)
        Str = Str.Substring(A_, L_ - A_)
        Str = Str.Replace("<br/>", vbCrLf)
        TextBox11.Text = Str
        objXMLHTTP = Nothing
        Button16.Enabled = True
        TextBox14.Text = "查询完成"
    End Sub
    ''' <summary>
    ''' Encodes the text with the system ANSI encoding and writes every byte as "%" plus Hex,
    ''' letters included, so "a" becomes "%61". Hex drops leading zeros, so byte 10 becomes "%A".
    ''' </summary>
    Private Function GB2312(ByVal Text As String) As String '转化为HEX
        Dim Dat() As Byte
        Dim t As Long
        Dim Result As String = ""
        Dat = System.Text.Encoding.Default.GetBytes(Text)


        For t = LBound(Dat) To UBound(Dat)
            Result = Result & "%" & Hex(Dat(t))
        Next t

        GB2312 = Result
    End Function

    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        If TextBox15.Text.Length > 1 Then
            Dim b As New Thread(AddressOf BD)
            b.Start()
            TextBox17.Text = "正在查询..."
            ListView1.Items.Clear()
            CheckedListBox2.Items.Clear()
            Button25.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Collects related search terms for the keyword from Baidu, then fetches each related term's
    ''' page and adds that page's related terms. Finally it fetches the keyword's results again and
    ''' lists up to 100 result titles in ListView1.
    ''' </summary>
    Private Sub BD()
        On Error Resume Next
        Dim Sc As New MyCls
        Dim A_%, L_%
        Dim Str = Sc.GetBody("http://www.baidu.com/s?rn=100&wd=" & GB2312(TextBox15.Text))
        Dim Str2$, Str3$
        Dim MinLen = TextBox15.Text.Length
        ' "相关搜索" is four characters, so +4 starts just after it.
        A_ = Str.IndexOf("相关搜索") + 4
        L_ = Str.IndexOf("</th></tr></table></div>", A_)
        Str2 = Str.Substring(A_, L_ - A_)
        Str2 = Str2.Replace("</a>", vbCrLf)
        Dim Ss() = Str2.Split(vbCrLf)
        For I = 0 To UBound(Ss)
            ' The text after the last ">" of each piece is the link text.
            A_ = Ss(I).LastIndexOf(">") + 1
            Ss(I) = Ss(I).Substring(A_, Ss(I).Length - A_)
        Next
        ' Stops before the last piece, which is whatever follows the final "</a>".
        For I = 0 To UBound(Ss) - 1
            If Ss(I).Length >= MinLen Then CheckedListBox2.Items.Add(Ss(I))
        Next
        Str3 = ""
        For I = 0 To UBound(Ss) - 1
            ' One extra request is made per related term, so run time grows with the number of
            ' terms.
            Str = Sc.GetBody("http://www.baidu.com/s?rn=100&wd=" & GB2312(Ss(I)))
            A_ = Str.IndexOf("相关搜索") + 4
            L_ = Str.IndexOf("</th></tr></table></div>", A_)
            Str2 = Str.Substring(A_, L_ - A_)
            Str2 = Str2.Replace("</a>", vbCrLf)
            Dim Ss2$() = Str2.Split(vbCrLf)
            For II = 0 To UBound(Ss2) - 1
                A_ = Ss2(II).LastIndexOf(">") + 1
                Ss2(II) = Ss2(II).Substring(A_, Ss2(II).Length - A_)
            Next
            For III = 0 To UBound(Ss2) - 1
                Str3 = Str3 & Ss2(III) & "#/#"
            Next
            ' Where "下一页" is among the accumulated terms, only text after it is kept.
            A_ = Str3.IndexOf("下一页") + 3
            If A_ > 2 Then Str3 = Str3.Substring(A_, Len(Str3) - A_)
        Next

        Dim Ss3$() = Str3.Split("#")
        For I = 0 To UBound(Ss3) - 1
            If Ss3(I) <> "/" And Ss3(I).Length >= MinLen Then CheckedListBox2.Items.Add(Ss3(I))
        Next

        Str = Sc.GetBody("http://www.baidu.com/s?rn=100&wd=" & GB2312(TextBox15.Text))
        ' 16 is the length of the quoted target attribute marker. The section runs from its first
        ' occurrence to the last "</h3>".
        A_ = Str.IndexOf("""target=""_blank""") + 16
        L_ = Str.LastIndexOf("</h3>")
        Str = Str.Substring(A_, L_ - A_)

        Str = Str.Replace("</a>", vbCrLf)
        ' Highlight tags are removed so each title comes out as one piece of text after the last
        ' ">".
        Str = Str.Replace("<em>", "")
        Str = Str.Replace("</em>", "")

        Dim Sx() = Str.Split(vbCrLf)
        Str = ""

        Dim AA As ListViewItem
        For I = 0 To UBound(Sx) - 1
            A_ = Sx(I).LastIndexOf(">") + 1
            Sx(I) = Sx(I).Substring(A_, Len(Sx(I)) - A_)
            ' Snapshot links are skipped, and titles must be strictly longer than the keyword.
            If Sx(I) <> "百度快照" And Sx(I).Length > MinLen Then
                AA = New ListViewItem
                AA.Text = ListView1.Items.Count + 1
                AA.SubItems.Add(AA.Text)
                AA.SubItems.Add(Sx(I))
                ListView1.Items.Add(AA)
                ' Stops once 100 rows are listed.
                If ListView1.Items.Count > 99 Then Exit For
            End If
        Next
        TextBox17.Text = "查询完成"
        Button25.Enabled = True
    End Sub

End Class
