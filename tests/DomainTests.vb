''' <summary>
''' Drives the domain tools as a user would: the whois lookup, one domain's deletion date, and the
''' daily lists of expiring .com and .cn domains with their export. Each test clicks a menu button
''' to show its panel, types into that panel's inputs, posts the lookup click and then polls a
''' status box until it reads the finished text, because the lookups end later than the click.
''' Message boxes are answered with Answer, and the action that opens one must be sent with Post
''' rather than Run, since Run's Invoke would not return until the box closed.
''' </summary>
<Collection("Program")>
Public Class DomainTests
    <Fact>
    Public Sub WhoisShowsTheLabelledRecordOrSaysItCannotBeLookedUp()
        Dim W As New Window
        W.Click(W.F.Button11)
        W.Type(W.F.TextBox3, "http://www.Example.com/")
        W.Click(W.F.Button24)
        W.WaitStatus(W.F.TextBox5, "查询完成")
        Dim Record As String = W.Read(W.F.TextBox4)
        ' The typed URL is reduced to its lower-case host, so scheme, trailing slash and capitals
        ' do not appear in the record.
        Assert.StartsWith("域名：www.example.com" & vbCrLf & "Whois服务：whois.internic.net" & vbCrLf, Record)
        Assert.Matches("注册时间：\d{4}-\d\d-\d\d\r\n到期时间：\d{4}-\d\d-\d\d\r\n注册邮箱：admin@www.example.com\r\n域名年龄：\d+年", Record)

        W.Type(W.F.TextBox3, "example.invalid")
        W.Click(W.F.Button24)
        ' Passing Button24 also makes the wait last until the button is enabled again, so the next
        ' lookup cannot start while this one is still running.
        W.WaitStatus(W.F.TextBox5, "该域名无法查询", W.F.Button24)
        Assert.Equal("", W.Read(W.F.TextBox4))
    End Sub

    <Fact>
    Public Sub DeletionTimeOfOneDomain()
        Dim W As New Window
        W.Click(W.F.Button12)
        W.Type(W.F.TextBox9, "Example.com")
        W.Click(W.F.Button14)
        W.WaitStatus(W.F.TextBox7, "查询完成")
        Assert.Matches("^域名：example.com\r\n注册时间：[-\d]+\r\n到期时间：[-\d]+\r\n删除时间：\d{4}-\d\d-\d\d\r\n$", W.Read(W.F.TextBox8))
    End Sub

    <Fact>
    Public Sub PickingADateListsThatDaysDeletedComThenCnDomainsAndExportsThem()
        Dim W As New Window
        W.Click(W.F.Button12)
        ' Setting the index opens a Yes/No box, so it is posted; Run would block here until the
        ' box was answered.
        Post(Sub() W.F.ComboBox1.SelectedIndex = 0)
        ' Index 0 of the first list is today, so the question names today's date in yyyy-MM-dd
        ' form.
        Assert.Equal("是否要查询" & Format(Today, "yyyy-MM-dd") & "到期删除的.com域名列表？", Answer(DialogResult.Yes))
        W.WaitStatus(W.F.TextBox7, "查询完成")
        Dim ComList As String = W.Read(W.F.TextBox10)
        Dim Names() As String = Split(ComList.TrimEnd(), vbCrLf)
        Assert.True(Names.Length >= 10)
        Assert.All(Names, Sub(Name) Assert.Matches("^[a-z]+\d+\.(com|net|org)$", Name))

        Dim Day As String = Format(Today.AddDays(1), "yyyy-MM-dd")
        ' Index 1 of the second list is the day after today, which is why Day was built from Today
        ' plus one day.
        Post(Sub() W.F.ComboBox2.SelectedIndex = 1)
        Assert.Equal("是否要查询" & Day & "到期删除的.cn域名列表？", Answer(DialogResult.Yes))
        ' No status text is awaited here; the wait lasts until the list box holds text that is
        ' neither empty nor the earlier .com list, and the combo box is enabled again.
        WaitFor(Function() Not {"", ComList}.Contains(W.Read(W.F.TextBox10)) AndAlso Run(Function() W.F.ComboBox2.Enabled))
        Dim List As String = W.Read(W.F.TextBox10)
        Names = Split(List.TrimEnd(), vbCrLf)
        Assert.True(Names.Length >= 10)
        Assert.All(Names, Sub(Name) Assert.Matches("^[a-z]+\d+\.(com\.|net\.)?cn$", Name))

        W.ExportFails(W.F.Button15)
        Dim Path As String = NewFile()
        W.Click(W.F.Button15)
        Dialog("DialogForm")
        ' The proposed file name joins the chosen day to the list's kind, so it changes with the
        ' date picked above.
        Assert.Equal(Day & "CN到期删除域名列表.txt", Run(Function() W.F.SaveFileDialog1.FileName))
        Choose(W.F.SaveFileDialog1, Path)
        Assert.Equal("已经成功导出到" & Chr(34) & Path & Chr(34), Answer())
        Assert.Equal(List, IO.File.ReadAllText(Path))
    End Sub
End Class
