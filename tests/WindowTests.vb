''' <summary>
''' Tests that the form F, reached through a Window, shows the right panel for each menu button and
''' fills its date lists, scrolls a marquee that pauses on hover, hides to the tray and comes back,
''' and shows a live clock. Each test builds its own Window, and WaitFor is used wherever the form
''' changes state later. Being in the "Program" collection, these tests run one at a time, not in
''' parallel, with other classes in that collection.
''' </summary>
<Collection("Program")>
Public Class WindowTests
    ''' <summary>
    ''' Each menu button name maps to the one panel it should reveal; the panel names are the keys
    ''' the form's controls are looked up by.
    ''' </summary>
    Private Shared ReadOnly Menu As New Dictionary(Of String, String) From {
        {"Button1", "GroupBox_n1"}, {"Button2", "GroupBox_n2"}, {"Button3", "GroupBox_n3"}, {"Button4", "GroupBox_n4"}, {"Button5", "GroupBox_n5"},
        {"Button6", "GroupBox_n6"}, {"Button7", "GroupBox_n7"}, {"Button8", "GroupBox_n8"}, {"Button9", "GroupBox_n9"}, {"Button10", "GroupBox_10"},
        {"Button11", "GroupBox_11"}, {"Button12", "GroupBo_12"}, {"Button17", "GroupBox_17"}, {"Button20", "GroupBox_20"}}

    <Fact>
    Public Sub EachMenuButtonShowsItsOwnPanelOnly()
        Dim W As New Window
        For Each Item In Menu
            W.Click(CType(Run(Function() W.F.Controls(Item.Key)), Button))
            ' After every click, exactly one panel among all the mapped panels must be visible, so
            ' a panel left showing by an earlier click makes this fail.
            Dim Shown As String() = Run(Function() Menu.Values.Where(Function(Panel) W.F.Controls(Panel).Visible).ToArray())
            Assert.Equal({Item.Value}, Shown)
        Next
        Assert.True(Run(Function() W.F.Pic1.Visible))
    End Sub

    <Fact>
    Public Sub DeletionListsOfferTodayAndTheSixDaysAfter()
        Dim W As New Window
        ' Offset 0 gives today and offset 6 the sixth day after, so both lists must hold seven
        ' dates in this order.
        Dim Days As String() = Enumerable.Range(0, 7).Select(Function(I) Format(Today.AddDays(I), "yyyy-MM-dd")).ToArray()
        Assert.Equal(Days, Run(Function() W.F.ComboBox1.Items.Cast(Of String).ToArray()))
        Assert.Equal(Days, Run(Function() W.F.ComboBox2.Items.Cast(Of String).ToArray()))
    End Sub

    <Fact>
    Public Sub MarqueeScrollsTheServedAdsAndPausesOnHover()
        Dim W As New Window
        WaitFor(Function() W.Read(W.F.LinkLabel1) = "站长工具大全 http://tool.webtools.example/")
        Assert.True(Run(Function() W.F.LinkLabel1.Visible))
        Dim Left As Integer = Run(Function() W.F.LinkLabel1.Left)
        ' A Left value different from the first reading shows the marquee is moving.
        WaitFor(Function() Run(Function() W.F.LinkLabel1.Left) <> Left)
        Raise(W.F.LinkLabel1, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 1, 1, 0))
        ' Hovering the label must stop Timer3, and moving over the form itself must start it
        ' again.
        Assert.False(Run(Function() W.F.Timer3.Enabled))
        Raise(W.F, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 1, 1, 0))
        Assert.True(Run(Function() W.F.Timer3.Enabled))
    End Sub

    <Fact>
    Public Sub ClosingHidesToTheTrayAndTheTrayIconBringsTheWindowBack()
        Dim W As New Window
        Run(Sub() W.F.Close())
        Assert.False(Run(Function() W.F.Visible))
        Assert.True(Run(Function() W.F.NotifyIcon1.Visible))
        Raise(W.F.NotifyIcon1, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
        Assert.True(Run(Function() W.F.Visible))
        Assert.False(Run(Function() W.F.NotifyIcon1.Visible))
        Run(Sub() W.F.Close())
        ' Once hidden again, a right-button mouse-up on the tray icon must restore the window as
        ' well.
        Raise(W.F.NotifyIcon1, "OnMouseUp", New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))
        Assert.True(Run(Function() W.F.Visible))
    End Sub

    <Fact>
    Public Sub TopBarShowsTheDateAndTime()
        Dim W As New Window
        Dim Shown As Date
        WaitFor(Function() Date.TryParseExact(W.Read(W.F.Label3), "yyyy-MM-dd HH:mm:ss", Nothing, Globalization.DateTimeStyles.None, Shown))
        ' Five seconds of slack covers the delay between the label's last update and Now.
        Assert.True(Math.Abs((Now - Shown).TotalSeconds) < 5)
    End Sub
End Class
