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
    Public Sub RunProgram(ByVal Args As String(), ByVal Body As Action(Of MainForm), Optional ByVal Before As Action(Of MainForm) = Nothing)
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
                If Before IsNot Nothing Then Before(Main)
                CSVEditor_MIRORIO.My.MyProject.Application.Run(Args)
                If Failure IsNot Nothing Then Throw New Exception(Failure.Message, Failure)
            End Sub)
    End Sub

    ''' <summary>Runs body on a new UI thread that answers modal forms, with fresh default instances.</summary>
    Public Sub Run(ByVal Body As Action)
        Messages.Clear() : Shown.Clear() : Answers.Clear() : Dialogs.Clear() : Handled.Clear()
        Dim Failure As Exception = Nothing
        Dim T As New Threading.Thread(Sub()
                                          Dim Answerer As New Timer With {.Interval = 50}
                                          AddHandler Answerer.Tick, AddressOf Answer
                                          Try
                                              ' A window handle gives this thread its message queue, so that timers
                                              ' tick; without an X server this fails, and the test with it.
                                              Dim Queue As IntPtr = New Control().Handle
                                              Answerer.Start()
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
        Dim Flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        For Each F As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not F.Visible OrElse Not F.Modal OrElse Handled.Contains(F) Then Continue For
            If F.GetType().Name = "MessageBoxForm" Then
                ' Its buttons are made while it is being shown.
                Dim Buttons = CType(F.GetType().GetField("buttons", Flags).GetValue(F), Button()).Where(Function(B) B IsNot Nothing).ToList()
                If Buttons.Count = 0 Then Continue For
                Mark(F)
                Messages.Add(CStr(F.GetType().GetField("msgbox_text", Flags).GetValue(F)))
                Dim Wanted = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.Yes)
                Dim Chosen = If(Buttons.FirstOrDefault(Function(B) B.Text = Wanted.ToString), Buttons.First())
                F.DialogResult = CType([Enum].Parse(GetType(DialogResult), Chosen.Text), DialogResult)
            Else
                Mark(F)
                Shown.Add(If(F.Name <> "", F.Name, F.GetType().Name))
                ' Run after this tick, so that the message boxes the answer opens are answered too.
                Dim Form As Form = F
                If Dialogs.ContainsKey(Shown.Last) Then
                    Dim Handler = Dialogs(Shown.Last)
                    F.BeginInvoke(New Action(Sub() Handler(Form)))
                Else
                    F.BeginInvoke(New Action(AddressOf Form.Close))
                End If
            End If
        Next
    End Sub

    Private Sub Mark(ByVal F As Form)
        Handled.Add(F)
        ' A dialog shown again may be the same form.
        AddHandler F.VisibleChanged, Sub(Hidden, Args) Handled.Remove(CType(Hidden, Form))
    End Sub

    ''' <summary>Calls the private event handler Name of Target, as its event would.</summary>
    Public Sub Raise(ByVal Target As Object, ByVal Name As String, ByVal E As EventArgs)
        Target.GetType().GetMethod(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, {Target, E})
    End Sub

    ''' <summary>Presses and releases a mouse button on a header of the grid, as a user does.</summary>
    Public Sub ClickHeader(ByVal F As MainForm, ByVal Row As Integer, ByVal Col As Integer, Optional ByVal Button As MouseButtons = MouseButtons.Left)
        Dim G = F.DataGridView1
        Dim Cell = G.GetCellDisplayRectangle(Col, Row, False)
        Dim At As New MouseEventArgs(Button, 1, Cell.X + Cell.Width \ 2, Cell.Y + Cell.Height \ 2, 0)
        For Each Name In {"OnMouseDown", "OnMouseUp"}
            GetType(DataGridView).GetMethod(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(G, {At})
        Next
    End Sub

    ''' <summary>Selects whole column Index by clicking its header.</summary>
    Public Sub SelectColumn(ByVal F As MainForm, ByVal Index As Integer)
        ClickHeader(F, -1, Index)
    End Sub

    ''' <summary>Selects whole row Index by clicking its header.</summary>
    Public Sub SelectRow(ByVal F As MainForm, ByVal Index As Integer)
        ClickHeader(F, Index, -1)
    End Sub

    ''' <summary>Types into the grid through the X server (xdotool's words), so that Mono's grid reads real keys.</summary>
    Public Sub TypeKeys(ByVal F As MainForm, ByVal Keys As String)
        F.DataGridView1.Focus()
        Dim Typist = Process.Start(New ProcessStartInfo("xdotool", "windowfocus --sync " & F.Handle.ToString & " " & Keys) With {.UseShellExecute = False})
        WaitFor(Function() Typist.HasExited)
        Dim Until As Date = Now.AddSeconds(0.5)
        Do While Now < Until
            Application.DoEvents()
        Loop
    End Sub

    ''' <summary>Makes one cell current, as a click on it does.</summary>
    Public Sub SelectCell(ByVal F As MainForm, ByVal Row As Integer, ByVal Col As Integer)
        F.DataGridView1.SelectionMode = DataGridViewSelectionMode.CellSelect
        F.DataGridView1.CurrentCell = F.DataGridView1.Rows(Row).Cells(Col)
    End Sub

    ''' <summary>The grid's data as text, a line a row and | between cells, EndDummyCol left out.</summary>
    Public Function GridText(ByVal F As MainForm) As String
        Dim G = F.DataGridView1
        Return String.Join(vbLf, Enumerable.Range(0, G.RowCount - 1).Select(Function(R) String.Join("|", Enumerable.Range(0, G.ColumnCount - 1).Select(Function(C) CStr(G.Rows(R).Cells(C).Value)))))
    End Function

    ''' <summary>Types a full path into Mono's save file dialog and presses Save.</summary>
    Public Sub SaveFileAs(ByVal D As Form, ByVal FilePath As String)
        D.Controls.OfType(Of ComboBox)().First(Function(C) C.DropDownStyle <> ComboBoxStyle.DropDownList).Text = FilePath
        D.Controls.OfType(Of Button)().First(Function(B) B.Text = "Save").PerformClick()
    End Sub

    ''' <summary>Types a full path into Mono's open file dialog and presses Open.</summary>
    Public Sub OpenFile(ByVal D As Form, ByVal FilePath As String)
        D.Controls.OfType(Of ComboBox)().First(Function(C) C.DropDownStyle <> ComboBoxStyle.DropDownList).Text = FilePath
        D.Controls.OfType(Of Button)().First(Function(B) B.Text = "Open").PerformClick()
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
