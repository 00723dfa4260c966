''' <summary>
''' Covers the text tools: the encoding panel, which recomputes every output box when the input
''' changes, and the synonym rewriter. Results are read right after typing, because the change
''' handlers run inside the same Invoke that set the text. The MD5 helper gives the expected hashes
''' from the text's bytes in the system default encoding.
''' </summary>
<Collection("Program")>
Public Class TextTests
    Private Shared Function MD5(ByVal Text As String) As String
        ' For Chinese text the hash depends on the byte encoding, and the test expects the bytes
        ' of Encoding.Default.
        Dim Hash() As Byte = Security.Cryptography.MD5.Create().ComputeHash(System.Text.Encoding.Default.GetBytes(Text))
        Return BitConverter.ToString(Hash).Replace("-", "").ToLower()
    End Function

    <Fact>
    Public Sub EncodingsOfChineseAndAsciiTextWithCaseAndBase64Back()
        Dim W As New Window
        W.Click(W.F.Button6)
        W.Type(W.F.TextBox22, "abc")
        Assert.Equal("%61%62%63", W.Read(W.F.TextBox23))
        ' Each character appears as two little-endian bytes: a is 0x61 then 0x00.
        Assert.Equal("0x610062006300", W.Read(W.F.TextBox24))
        Assert.Equal("97 98 99 ", W.Read(W.F.TextBox25))
        Assert.Equal("0x616263", W.Read(W.F.TextBox26))
        ' The short hash is the 16 hex characters that start at index 8 of the full one.
        Assert.Equal(MD5("abc").Substring(8, 16), W.Read(W.F.TextBox27))
        Assert.Equal(MD5("abc"), W.Read(W.F.TextBox28))
        Assert.Equal("97 98 99 ", W.Read(W.F.TextBox29))
        Assert.Equal("YWJj", W.Read(W.F.TextBox30))

        W.Type(W.F.TextBox22, "中文")
        Assert.Equal("%E4%B8%AD%E6%96%87", W.Read(W.F.TextBox23))
        ' Each character's code is followed by a space, including the last.
        Assert.Equal("20013 25991 ", W.Read(W.F.TextBox29))
        Assert.Equal(MD5("中文"), W.Read(W.F.TextBox28))
        Run(Sub() W.F.CheckBox5.Checked = True)
        ' CheckBox5 switches the full hash to upper case, and CheckBox6 does the same for the
        ' short one.
        Assert.Equal(MD5("中文").ToUpper(), W.Read(W.F.TextBox28))
        Run(Sub() W.F.CheckBox6.Checked = True)
        Assert.Equal(MD5("中文").Substring(8, 16).ToUpper(), W.Read(W.F.TextBox27))
        Dim Base64 As String = W.Read(W.F.TextBox30)
        ' CheckBox7 decodes the Base64 box back to the input, and unchecking it restores the
        ' encoded text.
        Run(Sub() W.F.CheckBox7.Checked = True)
        Assert.Equal("中文", W.Read(W.F.TextBox30))
        Run(Sub() W.F.CheckBox7.Checked = False)
        Assert.Equal(Base64, W.Read(W.F.TextBox30))
    End Sub

    <Fact>
    Public Sub RewritingSwapsCoveredWordsForSynonymsAndKeepsOthers()
        Dim W As New Window
        W.Click(W.F.Button5)
        ' Checking the box opens a message box, so the change is posted for Answer to close it.
        Post(Sub() W.F.CheckBox1.Checked = True)
        Assert.Equal("挂载同义词库成功！", Answer())
        W.Type(W.F.TextBox45, "美丽")
        ' The click runs through Run, so the rewrite has finished when Run returns.
        Run(Sub() W.F.Button36.PerformClick())
        Assert.Contains(W.Read(W.F.TextBox46), {"漂亮", "好看"})
        W.Type(W.F.TextBox45, "一二三")
        Run(Sub() W.F.Button36.PerformClick())
        ' Text with no word in the synonym list comes back unchanged.
        Assert.Equal("一二三", W.Read(W.F.TextBox46))
        ' Four characters: one cut in three lands on the end of the text, which must add nothing.
        W.Type(W.F.TextBox45, "一二三四")
        ' Twenty clicks give the case of a cut at the end of the text repeated chances to occur,
        ' and each result must equal the input.
        For I As Integer = 1 To 20
            Run(Sub() W.F.Button36.PerformClick())
            Assert.Equal("一二三四", W.Read(W.F.TextBox46))
        Next
    End Sub
End Class
