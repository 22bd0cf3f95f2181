''' <summary>
''' Drives the column editing dialog SubEdit end to end. Each test loads a small Shift-JIS CSV,
''' selects columns, and lets Edit open SubEdit through btn_Edit, choose an operation and its
''' inputs, and press OK. The headers and grid text that come back are then compared. Message boxes
''' are answered Yes unless a test queues other answers, and tests read the message that follows the
''' first one from Messages(1).
''' </summary>
Public Class SubEditTests

    ''' <summary>
    ''' Three lines: the headers, then a row with a space-padded name and a date only, then a
    ''' negative code, a date with a time and a num that is no number; most tests below trace these
    ''' values.
    ''' </summary>
    Private Const Data As String = "code,name,date,num" & vbCrLf & "7, ab ,2019/05/01,1234.5" & vbCrLf & "-5,Cd,2020/01/15 13:45:00,x" & vbCrLf

    ''' <summary>Whether the last SubEdit shown had its title bar and left edge on the screen.</summary>
    Private Shared OnScreen As Boolean

    ''' <summary>Selects the columns, opens SubEdit with btn_Edit, sets it up and presses OK; returns the headers and the grid.</summary>
    Private Shared Function Edit(ByVal Cols As Integer(), ByVal Setup As Action(Of SubEdit), Optional ByVal Text As String = Data) As String
        ' Set on the UI thread; RunProgram joins that thread before it returns, so Result is
        ' filled by the time it is returned.
        Dim Result As String = ""
        RunProgram({WriteFile("edit.csv", Text, SJIS())}, Sub(F)
                                                              ' The first column is picked by a header click, as a
                                                              ' user would pick it; the rest are added to that
                                                              ' selection through Selected.
                                                              SelectColumn(F, Cols(0))
                                                              For Each C In Cols.Skip(1)
                                                                  F.DataGridView1.Columns(C).Selected = True
                                                              Next
                                                              Dialogs("SubEdit") = Sub(D)
                                                                                       Dim S = CType(D, SubEdit)
                                                                                       Dim Area = Screen.FromControl(S).WorkingArea
                                                                                       ' Read before Setup runs, so it records where the
                                                                                       ' dialog was placed when shown, not anything the
                                                                                       ' test did to it.
                                                                                       OnScreen = S.Left >= Area.Left AndAlso S.Top >= Area.Top
                                                                                       Setup(S)
                                                                                       S.btn_OK.PerformClick()
                                                                                       ' If OK leaves the dialog open, closing it lets the
                                                                                       ' modal call from btn_Edit return and the body go
                                                                                       ' on.
                                                                                       If S.Visible Then S.Close()
                                                                                   End Sub
                                                              ' Where Mono centres it on the main window at its default size, with a window manager.
                                                              Forms.SubEdit.StartPosition = FormStartPosition.Manual
                                                              ' Left and top are both off the screen here, so the
                                                              ' OnScreen check passes only if the dialog ends up
                                                              ' placed elsewhere when shown.
                                                              Forms.SubEdit.Location = New Point(-60, -40)
                                                              ' SubEdit is shown modally, so this returns only
                                                              ' after the handler above, run from UI's answering
                                                              ' timer, has pressed OK and the edit is done.
                                                              F.btn_Edit.PerformClick()
                                                              Dim G = F.DataGridView1
                                                              ' ColumnCount - 1 leaves out the last column,
                                                              ' EndDummyCol in GridText; for Data this gives
                                                              ' code|name|date|num, a line feed, then one line for
                                                              ' each row.
                                                              Result = String.Join("|", Enumerable.Range(0, G.ColumnCount - 1).Select(Function(C) G.Columns(C).HeaderText)) & vbLf & GridText(F)
                                                          End Sub)
        Return Result
    End Function

    Private Shared Sub AssertCompleted()
        ' The confirmation question, answered Yes by default, then the completion notice; any
        ' message between them fails this.
        Assert.Equal({"列の一括編集処理を行いますか？", "編集が完了しました。"}, Messages)
    End Sub

    <Fact>
    Public Sub ZeroPaddingWithSign()
        Dim Grid = Edit({0}, Sub(S)
                                 S.RadioButton1.Checked = True
                                 Raise(S, "HScrollBar1_Scroll", New ScrollEventArgs(ScrollEventType.ThumbPosition, 18))
                                 S.CheckBox_FUGOU.Checked = True
                             End Sub)
        ' With the sign box checked, 7 becomes +007 and -5 becomes -005: the sign goes in front of
        ' the zero-padded digits.
        Assert.StartsWith("code|name|date|num" & vbLf & "+007|", Grid)
        Assert.Contains(vbLf & "-005|", Grid)
        AssertCompleted()
        Assert.True(OnScreen)
    End Sub

    <Fact>
    Public Sub TrimAndSpacePadding()
        ' LTRIM takes only the leading space, so " ab " becomes "ab ".
        Assert.Contains("|ab |", Edit({1}, Sub(S)
                                                S.RadioButton2.Checked = True
                                                S.Rdib_LTRIM.Checked = True
                                            End Sub))
        Dim Grid = Edit({1}, Sub(S)
                                 S.RadioButton3.Checked = True
                                 S.txt_SP_Len.Text = "5"
                                 S.Rdib_LSPACE.Checked = True
                             End Sub)
        ' Left space padding to 5: the four characters " ab " gain one space, and "Cd" gains
        ' three.
        Assert.Contains("|  ab |", Grid)
        Assert.Contains("|   Cd|", Grid)
        ' A field a short record never filled is padded too.
        Assert.EndsWith(vbLf & "7|     " & vbLf & "8|   ab", Edit({1}, Sub(S)
                                                                     S.RadioButton3.Checked = True
                                                                     S.txt_SP_Len.Text = "5"
                                                                     S.Rdib_LSPACE.Checked = True
                                                                 End Sub, "code,name" & vbCrLf & "7" & vbCrLf & "8,ab" & vbCrLf))
    End Sub

    <Fact>
    Public Sub SplitsAtADelimiterIntoNewColumns()
        Dim Grid = Edit({2}, Sub(S)
                                 S.RadioButton4.Checked = True
                                 S.Rdib_DLMT_5.Checked = True
                                 S.txt_DLM.Text = "/"
                             End Sub)
        ' The first part stays in date and the other two fill new columns inserted right after it;
        ' the space in the time is no delimiter, so 15 13:45:00 stays whole.
        Assert.Equal("code|name|date|NewCol1|NewCol2|num" & vbLf & "7| ab |2019|05|01|1234.5" & vbLf & "-5|Cd|2020|01|15 13:45:00|x", Grid)
        ' With the delimiter option chosen but no delimiter typed, OK reports the missing
        ' delimiter as the second message.
        Edit({2}, Sub(S)
                      S.RadioButton4.Checked = True
                      S.Rdib_DLMT_5.Checked = True
                  End Sub)
        Assert.Equal("区切り文字が指定されていません。", Messages(1))
    End Sub

    <Fact>
    Public Sub ReplacesTextAndLineBreaks()
        ' The field holds a, a line break and a inside quotes; with the check box the line break
        ' becomes A as well, giving AAA, while the header line is left alone.
        Dim Grid = Edit({1}, Sub(S)
                                 S.RadioButton5.Checked = True
                                 S.txt_FindSTR.Text = "a"
                                 S.txt_ChngSTR.Text = "A"
                                 S.CheckBox_FindSTR_ck1.Checked = True
                             End Sub, "a,b" & vbCrLf & "1,""a" & vbCrLf & "a""" & vbCrLf)
        Assert.Equal("a|b" & vbLf & "1|""AAA""", Grid)
    End Sub

    <Fact>
    Public Sub CombinesColumnsWithAJoiner()
        ' The code and name cells are joined with - into the first column, and the name column
        ' goes away: 7 and " ab " give "7- ab ".
        Assert.Equal("code|date|num" & vbLf & "7- ab |2019/05/01|1234.5" & vbLf & "-5-Cd|2020/01/15 13:45:00|x", Edit({0, 1}, Sub(S)
                                                                                                                            S.RadioButton6.Checked = True
                                                                                                                            S.txt_Combine_STR.Text = "-"
                                                                                                                        End Sub))
        Edit({0, 1}, Sub(S)
                         S.RadioButton6.Checked = True
                         S.txt_Combine_STR.Text = ""
                     End Sub)
        Assert.Equal("結合文字が指定されていません。", Messages(1))
    End Sub

    <Fact>
    Public Sub TakesASubstring()
        ' Counting from 1, taking 2 characters of 2019/05/01 from position 6 gives 05.
        Assert.Contains("|05|", Edit({2}, Sub(S)
                                              S.RadioButton7.Checked = True
                                              S.txt_Mid_Start.Text = "6"
                                              S.txt_Mid_Len.Text = "2"
                                          End Sub))
    End Sub

    <Fact>
    Public Sub FormatsDatesWithTheJapaneseEraAndNumbers()
        Dim Grid = Edit({2}, Sub(S)
                                 S.RadioButton8.Checked = True
                                 S.txt_Format.Text = "ggy年M月d日"
                             End Sub)
        ' 2019/05/01 is the first day of the Reiwa era, so its year is 1; 2020 is year 2.
        Assert.Contains("|令和1年5月1日|", Grid)
        Assert.Contains("|令和2年1月15日|", Grid)
        Assert.Contains("|1,234.5" & vbLf, Edit({3}, Sub(S)
                                                         S.RadioButton8.Checked = True
                                                         S.Rdib_FMT_NUMBER.Checked = True
                                                         S.txt_Format.Text = "#,##0.0"
                                                     End Sub))
    End Sub

    <Fact>
    Public Sub AFailingCellAsksOnceAndNoStops()
        ' An empty date pattern fails on each date; Yes goes on without asking again.
        Edit({2}, Sub(S)
                      S.RadioButton8.Checked = True
                      S.txt_Format.Text = ""
                  End Sub)
        ' The confirmation, a single continue prompt though both dates fail, then the completion
        ' notice.
        Assert.Equal(3, Messages.Count)
        Assert.StartsWith("エラーが発生しました。" & vbNewLine & "続行しますか？", Messages(1))
        Assert.Equal("編集が完了しました。", Messages(2))
        Edit({2}, Sub(S)
                      S.RadioButton8.Checked = True
                      S.txt_Format.Text = ""
                      ' Yes answers the confirmation and No answers the continue prompt, which
                      ' stops the edit before any completion notice, so two messages remain.
                      Answers.Enqueue(DialogResult.Yes)
                      Answers.Enqueue(DialogResult.No)
                  End Sub)
        Assert.Equal(2, Messages.Count)
    End Sub

    <Fact>
    Public Sub AddsAndRemovesDoubleQuotes()
        Assert.Contains("|"" ab ""|", Edit({1}, Sub(S)
                                                      S.RadioButton9.Checked = True
                                                      S.Rdib_DBCT_ON.Checked = True
                                                  End Sub))
        ' Without Rdib_DBCT_ON, the quotes the grid kept from the file are taken off.
        Assert.EndsWith(vbLf & "1|x", Edit({1}, Sub(S) S.RadioButton9.Checked = True, "a,b" & vbCrLf & "1,""x""" & vbCrLf))
    End Sub

    <Fact>
    Public Sub ConvertsCaseWidthKanaAndDates()
        ' Loads a one-row file with Value under b, applies the conversion chosen by Pick, and
        ' returns the result's second line, the only data row.
        Dim Convert = Function(Pick As Func(Of SubEdit, RadioButton), Value As String) Edit({1}, Sub(S)
                                                                                                        S.RadioButton10.Checked = True
                                                                                                        Pick(S).Checked = True
                                                                                                    End Sub, "a,b" & vbCrLf & "1," & Value & vbCrLf).Split(CChar(vbLf))(1)
        Assert.Equal("1|AB", Convert(Function(S) S.Rdib_UCase, "ab"))
        Assert.Equal("1|ab", Convert(Function(S) S.Rdib_LCase, "AB"))
        Assert.Equal("1|ＡＢ１", Convert(Function(S) S.Rdib_Wide, "AB1"))
        Assert.Equal("1|AB1", Convert(Function(S) S.Rdib_Narrow, "ＡＢ１"))
        Assert.Equal("1|かな", Convert(Function(S) S.Rdib_Hiragana, "カナ"))
        Assert.Equal("1|カナ", Convert(Function(S) S.Rdib_Katakana, "かな"))
        Assert.Equal("1|Abc Def", Convert(Function(S) S.Rdib_ProperCase, "abc def"))
        ' Rdib_CDEC turns 12.7 into 13, rounding rather than cutting off the fraction.
        Assert.Equal("1|13", Convert(Function(S) S.Rdib_CDEC, "12.7"))
        Assert.Equal("1|2020/01/15", Convert(Function(S) S.Rdib_YMD, "2020-1-15"))
        Assert.Equal("1|2020/01/15 13:45:00", Convert(Function(S) S.Rdib_YMD_Hms, "2020-1-15 13:45"))
        Assert.Equal("1|13:45:00", Convert(Function(S) S.Rdib_Hms, "2020-1-15 13:45"))
    End Sub

    <Fact>
    Public Sub RenamesTheHeaderOfOneColumn()
        Assert.StartsWith("code|氏名|", Edit({1}, Sub(S)
                                                       S.RadioButton11.Checked = True
                                                       S.txt_aHName.Text = "氏名"
                                                   End Sub))
        Edit({1}, Sub(S)
                      S.RadioButton11.Checked = True
                      S.txt_aHName.Text = ""
                  End Sub)
        Assert.Equal("列名が指定されていません。", Messages(1))
        ' Starts True, so the False asserted below can only come from reading the button.
        Dim Enabled As Boolean = True
        ' With two columns selected the rename option is disabled, and checking it anyway makes OK
        ' ask for a single column.
        Edit({0, 1}, Sub(S)
                         Enabled = S.RadioButton11.Enabled
                         S.RadioButton11.Checked = True
                     End Sub)
        Assert.False(Enabled)
        Assert.Equal("単一の列を選択してください。", Messages(1))
    End Sub

End Class
