<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program as its Main does (My.Application.Run with a command line) on a UI thread
''' of its own, and answers the message boxes and dialogs that would otherwise wait for a user.
''' </summary>
Public Module UI
    ''' <summary>The text of every message box shown, in order.</summary>
    Public Messages As New List(Of String)
    ''' <summary>The names of the other modal forms shown, in order.</summary>
    Public Shown As New List(Of String)
    ''' <summary>Buttons to press in the next message boxes; Yes or OK once it is empty.</summary>
    Public Answers As New Queue(Of DialogResult)
    ''' <summary>What to do with a modal form of that name; one without an entry is cancelled.</summary>
    Public Dialogs As New Dictionary(Of String, Action(Of Form))

    Private Handled As New HashSet(Of Form)

    Friend Function Forms() As CSVEditor_MIRORIO.My.MyProject.MyForms
        Return CSVEditor_MIRORIO.My.MyProject.Forms
    End Function

    ''' <summary>Runs the program with these arguments, then body on its main window, then closes it.</summary>
    Public Sub RunProgram(ByVal Args As String(), ByVal Body As Action(Of MainForm))
        Run(Sub()
                Dim Failure As Exception = Nothing
                Dim Start As New Timer With {.Interval = 50}
                Dim Main As MainForm = Forms.MainForm
                AddHandler Start.Tick, Sub()
                                           Start.Stop()
                                           Try
                                               Body(Main)
                                           Catch ex As Exception
                                               Failure = ex
                                           End Try
                                           Main.Close()
                                       End Sub
                ' The body starts once the window is shown, after MainForm_Load.
                AddHandler Main.Shown, Sub() Start.Start()
                CSVEditor_MIRORIO.My.MyProject.Application.Run(Args)
                If Failure IsNot Nothing Then Throw New Exception(Failure.Message, Failure)
            End Sub)
    End Sub

    ''' <summary>Runs body on a new UI thread that answers modal forms, with fresh default instances.</summary>
    Public Sub Run(ByVal Body As Action)
        Messages.Clear() : Shown.Clear() : Answers.Clear() : Dialogs.Clear() : Handled.Clear()
        Dim Failure As Exception = Nothing
        Dim T As New Threading.Thread(Sub()
                                          ' A window handle gives this thread its message queue, so that timers tick.
                                          Dim Queue As IntPtr = New Control().Handle
                                          Dim Answerer As New Timer With {.Interval = 50}
                                          AddHandler Answerer.Tick, AddressOf Answer
                                          Answerer.Start()
                                          Try
                                              Body()
                                          Catch ex As Exception
                                              Failure = ex
                                          End Try
                                          Answerer.Stop()
                                          ' Forms left behind on this thread would hold the test host at exit.
                                          For Each F As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                              F.Dispose()
                                          Next
                                      End Sub)
        T.SetApartmentState(Threading.ApartmentState.STA)
        T.Start()
        If Not T.Join(120000) Then Throw New TimeoutException("The program did not finish.")
        If Failure IsNot Nothing Then Throw New Exception(Failure.Message, Failure)
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        For Each F As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not F.Visible OrElse Not F.Modal OrElse Handled.Contains(F) Then Continue For
            Handled.Add(F)
            If F.GetType().Name = "MessageBoxForm" Then
                Dim Flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                Messages.Add(CStr(F.GetType().GetField("msgbox_text", Flags).GetValue(F)))
                Dim Buttons = CType(F.GetType().GetField("buttons", Flags).GetValue(F), Button()).Where(Function(B) B IsNot Nothing).ToList()
                Dim Wanted = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.Yes)
                Dim Chosen = Buttons.FirstOrDefault(Function(B) B.DialogResult = Wanted)
                If Chosen Is Nothing Then Chosen = Buttons.First()
                Chosen.PerformClick()
            Else
                Shown.Add(F.Name)
                ' Run after this tick, so that the message boxes the answer opens are answered too.
                Dim Form As Form = F
                If Dialogs.ContainsKey(F.Name) Then
                    F.BeginInvoke(New Action(Sub() Dialogs(Form.Name)(Form)))
                Else
                    F.BeginInvoke(New Action(AddressOf Form.Close))
                End If
            End If
        Next
    End Sub

    ''' <summary>Lets the UI thread run until the condition holds, for at most ten seconds.</summary>
    Public Sub WaitFor(ByVal Condition As Func(Of Boolean))
        Dim Limit As Date = Now.AddSeconds(10)
        Do Until Condition()
            If Now > Limit Then Throw New TimeoutException("Waited in vain.")
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>Writes a file of test data and returns its path.</summary>
    Public Function WriteFile(ByVal Name As String, ByVal Text As String, ByVal Enc As Encoding) As String
        Dim Dir As String = Path.Combine(Path.GetTempPath(), "CSVEditorTests")
        Directory.CreateDirectory(Dir)
        Dim FilePath As String = Path.Combine(Dir, Name)
        File.WriteAllText(FilePath, Text, Enc)
        Return FilePath
    End Function

    Public Function SJIS() As Encoding
        Return Encoding.GetEncoding("shift-jis")
    End Function
End Module
