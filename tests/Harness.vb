<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program, started once through its own entry point. Every window of the tests lives on the
''' UI thread of that start, and is used through it as a user would.
''' </summary>
Public Module Program
    Private Started As Form1

    ''' <summary>The main window that the program's start opened.</summary>
    Public Function MainForm() As Form1
        If Started Is Nothing Then
            Dim UI As New Threading.Thread(Sub() GetType(Form1).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}}))
            UI.SetApartmentState(Threading.ApartmentState.STA)
            UI.IsBackground = True
            UI.Start()
            WaitFor(Function() Application.OpenForms.Count > 0 AndAlso Application.OpenForms(0).Visible)
            Started = CType(Application.OpenForms(0), Form1)
        End If
        Return Started
    End Function

    Public Function Run(Of T)(ByVal Fn As Func(Of T)) As T
        Return CType(MainForm().Invoke(Fn), T)
    End Function

    Public Sub Run(ByVal Act As Action)
        MainForm().Invoke(Act)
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
                End Function)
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
End Module

''' <summary>A main window of the program, opened on the program's UI thread for one test.</summary>
Public Class Window
    Implements IDisposable

    Public ReadOnly F As Form1

    Public Sub New()
        F = Run(Function()
                    Dim Form As New Form1
                    Form.Show()
                    Return Form
                End Function)
    End Sub

    ''' <summary>Clicks a button as a user does: the click is posted, so the test can answer a dialog it opens.</summary>
    Public Sub Click(ByVal Target As Button)
        F.BeginInvoke(New Action(AddressOf Target.PerformClick))
    End Sub

    Public Function Read(ByVal Box As Control) As String
        Return Run(Function() Box.Text)
    End Function

    Public Sub Type(ByVal Box As Control, ByVal Text As String)
        Run(Sub() Box.Text = Text)
    End Sub

    ''' <summary>Waits until the status box shows Status, the end of a lookup.</summary>
    Public Sub WaitStatus(ByVal Box As Control, ByVal Status As String)
        WaitFor(Function() Read(Box) = Status)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Run(Sub() F.Dispose())
    End Sub
End Class
