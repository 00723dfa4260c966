<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>All tests share the one start of the program, which ends after the last of them.</summary>
<CollectionDefinition("Program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of ProgramEnd)
End Class

Public Class ProgramEnd
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        [Exit]()
    End Sub
End Class

''' <summary>
''' The program, started once through its own entry point. Every window of the tests lives on the
''' UI thread of that start, and is used through it as a user would.
''' </summary>
Public Module Program
    Private Started As Form1
    Private UI As Threading.Thread

    ''' <summary>The main window that the program's start opened.</summary>
    Public Function MainForm() As Form1
        If Started Is Nothing Then
            UI = New Threading.Thread(Sub() GetType(Form1).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}}))
            UI.SetApartmentState(Threading.ApartmentState.STA)
            UI.IsBackground = True
            UI.Start()
            WaitFor(Function() Application.OpenForms.Count > 0 AndAlso Application.OpenForms(0).Visible AndAlso Application.OpenForms(0).IsHandleCreated)
            Started = CType(Application.OpenForms(0), Form1)
            ' The program's worker threads set control text directly; on Mono a paint of the same box
            ' may then fail. Such a failure is printed, and the window goes on as it does on Windows.
            AddHandler Application.ThreadException, Sub(o, e) Console.WriteLine("UI thread exception: " & e.Exception.ToString())
        End If
        Return Started
    End Function

    ''' <summary>Ends the program's message loop, so the test run can end.</summary>
    Public Sub [Exit]()
        If Started Is Nothing Then Return
        Run(Sub() Application.ExitThread())
        UI.Join()
    End Sub

    Public Function Run(Of T)(ByVal Fn As Func(Of T)) As T
        Return CType(MainForm().Invoke(Fn), T)
    End Function

    Public Sub Run(ByVal Act As Action)
        MainForm().Invoke(Act)
    End Sub

    ''' <summary>Posts an action to the UI thread, as a user's click is, so the test can answer a dialog it opens.</summary>
    Public Sub Post(ByVal Act As Action)
        MainForm().BeginInvoke(Act)
    End Sub

    Public Sub WaitFor(ByVal Condition As Func(Of Boolean), Optional ByVal Seconds As Integer = 60)
        Dim Limit As Date = Now.AddSeconds(Seconds)
        Do Until Condition()
            If Now > Limit Then Throw New TimeoutException("still waiting after " & Seconds & " s")
            Threading.Thread.Sleep(50)
        Loop
    End Sub

    ''' <summary>Waits for the open dialog window of the given Mono type, on the UI thread.</summary>
    Public Function Dialog(ByVal TypeName As String) As Form
        Dim Found As Form = Nothing
        WaitFor(Function()
                    Found = Run(Function() Application.OpenForms.OfType(Of Form)().FirstOrDefault(Function(F) F.GetType().Name = TypeName AndAlso F.Visible))
                    Return Found IsNot Nothing
                End Function, 5)
        Return Found
    End Function

    ''' <summary>Answers the open message box with the button that gives Result, and returns its text.</summary>
    Public Function Answer(Optional ByVal Result As DialogResult = DialogResult.OK) As String
        Dim Box As Form = Dialog("MessageBoxForm")
        Return Run(Function()
                       Dim Text As String = CStr(Box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Box))
                       Box.Controls.OfType(Of Button)().First(Function(B) B.Text = Result.ToString()).PerformClick()
                       Return Text
                   End Function)
    End Function

    ''' <summary>Answers the open file dialog Box with the file at Path, as a user types it and clicks its button.</summary>
    Public Sub Choose(ByVal Box As FileDialog, ByVal Path As String)
        Dialog("DialogForm")
        Run(Sub()
                CType(DialogField(Box, "fileNameComboBox"), ComboBox).Text = Path
                CType(DialogField(Box, "openSaveButton"), Button).PerformClick()
            End Sub)
    End Sub

    Private Function DialogField(ByVal Box As FileDialog, ByVal Name As String) As Object
        Return GetType(FileDialog).GetField(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Box)
    End Function

    ''' <summary>Raises an event the way the window system does, through the protected On... method that raises it.</summary>
    Public Sub Raise(ByVal Target As Object, ByVal Method As String, ByVal Args As EventArgs)
        Run(Sub() Target.GetType().GetMethod(Method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, New Object() {Args}))
    End Sub

    ''' <summary>The texts of a list's rows, a row's sub-items in order.</summary>
    Public Function Cells(ByVal List As ListView) As String()()
        Return Run(Function() List.Items.Cast(Of ListViewItem).Select(Function(I) I.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(S) S.Text).ToArray()).ToArray())
    End Function

    ''' <summary>A file that no one can create, not even root: /proc takes no new files.</summary>
    Public Const Unwritable As String = "/proc/export.txt"

    ''' <summary>A path for a file that a test writes, not there yet.</summary>
    Public Function NewFile() As String
        Return IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".txt")
    End Function
End Module

''' <summary>The program's main window, as the tests use it: every test sets the inputs it reads.</summary>
Public Class Window
    Public ReadOnly F As Form1 = MainForm()

    Public Sub Click(ByVal Target As Button)
        Post(AddressOf Target.PerformClick)
    End Sub

    Public Function Read(ByVal Box As Control) As String
        Return Run(Function() Box.Text)
    End Function

    Public Sub Type(ByVal Box As Control, ByVal Text As String)
        Run(Sub() Box.Text = Text)
    End Sub

    ''' <summary>Clicks an export button and saves to a place that can't be written, which the message must say.</summary>
    Public Sub ExportFails(ByVal Button As Button)
        Click(Button)
        Choose(F.SaveFileDialog1, Unwritable)
        Assert.Equal("未能导出到" & Chr(34) & Unwritable & Chr(34), Answer())
    End Sub

    ''' <summary>
    ''' Checks that an export to a place that can't be written says so; then saves to a new file through
    ''' its dialog, answers the message, and returns what was written.
    ''' </summary>
    Public Function Export(ByVal Button As Button) As String
        ExportFails(Button)
        Dim Path As String = NewFile()
        Click(Button)
        Choose(F.SaveFileDialog1, Path)
        Assert.Contains(Path, Answer())
        Return IO.File.ReadAllText(Path)
    End Function

    ''' <summary>Waits until the status box shows Status and, where given, the lookup has enabled its button again.</summary>
    Public Sub WaitStatus(ByVal Box As Control, ByVal Status As String, Optional ByVal Again As Button = Nothing)
        WaitFor(Function() Read(Box) = Status AndAlso (Again Is Nothing OrElse Run(Function() Again.Enabled)))
    End Sub
End Class

''' <summary>
''' A proxy in front of the stand-in server, set as the program's proxy while it lives. It holds back
''' each request whose address Held picks until Release, so a test can finish one lookup while
''' another still waits for its answer.
''' </summary>
Public Class Gate
    Implements IDisposable
    Private ReadOnly Listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
    Private ReadOnly Server As Net.IWebProxy = Net.WebRequest.DefaultWebProxy
    Private ReadOnly Opened As New Threading.ManualResetEvent(False)
    ''' <summary>Set once a request is held.</summary>
    Public ReadOnly Holding As New Threading.ManualResetEvent(False)

    Public Sub New(ByVal Held As Func(Of String, Boolean))
        Listener.Start()
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("127.0.0.1", CType(Listener.LocalEndpoint, Net.IPEndPoint).Port)
        Listener.BeginAcceptTcpClient(AddressOf Accept, Held)
    End Sub

    Private Sub Accept(ByVal Result As IAsyncResult)
        Dim Held As Func(Of String, Boolean) = CType(Result.AsyncState, Func(Of String, Boolean))
        Dim Client As Net.Sockets.TcpClient = Listener.EndAcceptTcpClient(Result)
        Listener.BeginAcceptTcpClient(AddressOf Accept, Held)
        ' A request that the server can't answer ends with the connection closed, as a failed fetch.
        Try
            Using Client
                Dim Stream As Net.Sockets.NetworkStream = Client.GetStream()
                Dim Head As String = ""
                Do Until Head.EndsWith(vbCrLf & vbCrLf)
                    Head &= ChrW(Stream.ReadByte())
                Loop
                Dim Url As String = Head.Split(" "c)(1)
                If Held(Url) Then Holding.Set() : Opened.WaitOne()
                Dim Body() As Byte = New Net.WebClient With {.Proxy = Server}.DownloadData(Url)
                Dim Header() As Byte = Text.Encoding.ASCII.GetBytes("HTTP/1.1 200 OK" & vbCrLf & "Content-Length: " & Body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                Stream.Write(Header, 0, Header.Length)
                Stream.Write(Body, 0, Body.Length)
            End Using
        Catch ex As Exception
        End Try
    End Sub

    Public Sub Release()
        Opened.Set()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Net.WebRequest.DefaultWebProxy = Server
        Release()
    End Sub
End Class
