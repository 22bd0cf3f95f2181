''' <summary>
''' Tests the main form's grid features. Each test runs the program on a small file written by
''' WriteFile, drives controls by clicks, raised handlers and key strokes, and then checks the grid
''' text, the labels, the files written or the messages shown. Grid contents are compared as text
''' with cells joined by "|" and rows by line feeds. Sample is the shared three-row CSV: its n
''' column (10, 9, 100) sorts differently as numbers than as text, and its name column (b, a, c) is
''' out of id order. A test that scripts a dialog registers its handler under the dialog's name
''' before the action that opens it.
''' </summary>
Public Class GridTests

    Private Shared Function Sample() As String
        ' The header line id,name,n is followed by three rows, all comma-separated with CR LF, in
        ' SJIS.
        Return WriteFile("grid.csv", "id,name,n" & vbCrLf & "1,b,10" & vbCrLf & "2,a,9" & vbCrLf & "3,c,100" & vbCrLf, SJIS())
    End Function

    <Fact>
    Public Sub StartsWithTheSavedSizeAndShowsTheTrayIcon()
        ' The saved size is set before the run, so the form is checked against it at start-up.
        CSVEditor_MIRORIO.My.MySettings.Default.Width = 640
        CSVEditor_MIRORIO.My.MySettings.Default.Height = 420
        RunProgram({Sample()}, Sub(F)
                                   Assert.Equal(640, F.Width)
                                   Assert.Equal(420, F.Height)
                                   Assert.True(F.NotifyIcon1.Visible)
                               End Sub)
    End Sub

    <Fact>
    Public Sub SeveralFilesAskFirstAndNoOpensNone()
        Dim Other = WriteFile("other.csv", "x" & vbCrLf & "1" & vbCrLf, SJIS())
        ' The second lambda queues No before the first lambda runs, so the question about two
        ' files gets No and neither file is loaded.
        RunProgram({Sample(), Other}, Sub(F) Assert.Equal(0, F.DataGridView1.RowCount),
                   Sub(F) Answers.Enqueue(DialogResult.No))
        ' The question names the number of files, 2.
        Assert.StartsWith("2 個のファイルが指定されました。", Messages(0))
    End Sub

    <Fact>
    Public Sub QuotedFieldsAreRejoinedAcrossLineBreaksWithCREndings()
        ' Lines end in a bare CR, and the quoted field "x<CR>y,z" spans two physical lines and
        ' contains a comma.
        Dim File = WriteFile("cr.csv", "a,b" & vbCr & """x" & vbCr & "y,z"",2" & vbCr & "3,4" & vbCr, SJIS())
        RunProgram({File}, Sub(F)
                               ' The split pieces are joined back into one cell that keeps its
                               ' quotes and the CR, so the first data row has two cells, not
                               ' three.
                               Assert.Equal("""x" & vbCr & "y,z""|2" & vbLf & "3|4", GridText(F))
                               ' The labels report the line ending and delimiter found in the
                               ' file, CR and comma.
                               Assert.Equal("改行=CR", F.lbl_CRLF.Text)
                               Assert.Equal("DLMT=(,)", F.lbl_DLMT.Text)
                           End Sub)
    End Sub

    <Fact>
    Public Sub DroppedFileLoadsAndAFailedOneClearsThePath()
        ' The file is tab-separated with LF endings and UTF-8 with a byte order mark, each
        ' different from Sample, so every detected setting has to change.
        Dim Tsv = WriteFile("drop.tsv", "a" & vbTab & "b" & vbLf & "1" & vbTab & "2" & vbLf & "3" & vbTab & "4" & vbLf, New UTF8Encoding(True))
        RunProgram({Sample()}, Sub(F)
                                   ' The drop handler is invoked by name with a file-drop data
                                   ' object, as a drag from the desktop would supply it.
                                   Raise(F, "DataGridView1_DragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, {Tsv}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
                                   Assert.Equal("1|2" & vbLf & "3|4", GridText(F))
                                   Assert.Equal("改行=LF", F.lbl_CRLF.Text)
                                   Assert.Equal("DLMT=(TAB)", F.lbl_DLMT.Text)
                                   Assert.Equal("utf-8", F.EncType.WebName)
                                   Assert.Equal(Tsv, F.FilePath)
                                   ' A drop of a file that does not exist shows one read error and
                                   ' clears FilePath, so a later Save cannot write over the
                                   ' earlier file.
                                   Raise(F, "DataGridView1_DragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, {Tsv & ".missing"}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
                                   Assert.Equal("", F.FilePath)
                               End Sub)
        Assert.StartsWith("読み込み時にエラーが発生しました。", Messages.Single())
    End Sub

    <Fact>
    Public Sub LoadOptionsChosenBeforeTheFirstOpen()
        ' The file is semicolon-separated UTF-8 without a byte order mark.
        Dim File = WriteFile("opt.txt", "a;b" & vbLf & "1;2" & vbLf, New UTF8Encoding(False))
        Dim ShownSJIS As Boolean, ShownCustom As String = ""
        RunProgram({File}, Sub(F)
                               ' The header option was switched off in the dialog, so "a;b" is
                               ' kept as a data row, split at the custom ";", and the columns get
                               ' generated names.
                               Assert.Equal("a|b" & vbLf & "1|2", GridText(F))
                               Assert.Equal("Col_0", F.DataGridView1.Columns(0).HeaderText)
                               ' Cancel after an earlier OK reads the next file as detected.
                               Dialogs("LoadOption") = Sub(D) CType(D, CSVEditor_MIRORIO.LoadOption).Button2.PerformClick()
                               Raise(F, "DataGridView1_DragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, {Sample()}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
                               Assert.Equal("id|name|n" & vbLf & "1|b|10" & vbLf & "2|a|9" & vbLf & "3|c|100", GridText(F))
                           End Sub,
                   Sub(F)
                       ' The load option dialog only appears when this box is ticked before the
                       ' file is opened.
                       F.Chk_LoadOption.Checked = True
                       ' A custom delimiter and line ending, as a Save As leaves them, show and stay on OK.
                       F.DLMT = ";" : F.CRLF_CODE = "#"
                       Dialogs("LoadOption") = Sub(D)
                                                   Dim L = CType(D, CSVEditor_MIRORIO.LoadOption)
                                                   ShownSJIS = L.Rdib_Enc_SJIS.Checked
                                                   ' ShownCustom joins the custom delimiter option's
                                                   ' state, its text, the custom line-ending option's
                                                   ' state and its text, expected as "True;True#".
                                                   ShownCustom = L.Rdib_DLMT_5.Checked & L.txt_DLM.Text & L.Rdib_CRLF_User.Checked & L.txt_CRLF_CODE.Text
                                                   ' UTF-8, LF and no header are chosen so the
                                                   ' semicolon file decodes correctly and its first
                                                   ' line stays as data.
                                                   L.Rdib_Enc_UTF8.Checked = True
                                                   L.Rdib_LF.Checked = True
                                                   L.Chk_MIDASHI.Checked = False
                                                   L.Button1.PerformClick()
                                               End Sub
                   End Sub)
        Assert.True(ShownSJIS)
        Assert.Equal("True;True#", ShownCustom)
    End Sub

    <Fact>
    Public Sub SaveOverwritesWithTheFilesOwnSettings()
        ' A line of one field keeps the tab delimiter.
        Dim File = WriteFile("save.tsv", "a" & vbTab & "名" & vbLf & "1" & vbTab & "漢字" & vbLf & "x" & vbLf, SJIS())
        RunProgram({File}, Sub(F)
                               ' Only one cell changes, so the comparison below shows everything
                               ' else was written back unchanged.
                               F.DataGridView1.Rows(0).Cells(0).Value = "9"
                               ' Save writes back with the settings found when the file was
                               ' loaded: SJIS, tab and LF.
                               F.btn_Save.PerformClick()
                           End Sub)
        ' The edited 9 is written, the kanji survive the SJIS round trip and the one-field line
        ' "x" is written as it was.
        Assert.Equal("a" & vbTab & "名" & vbLf & "9" & vbTab & "漢字" & vbLf & "x" & vbLf, IO.File.ReadAllText(File, SJIS()))
    End Sub

    <Fact>
    Public Sub SaveAsShowsTheFilesSettingsThenWritesTheChosenOnes()
        Dim File = WriteFile("saveas.tsv", "a" & vbTab & "b" & vbLf & "1" & vbTab & "漢" & vbLf, SJIS())
        ' The output goes beside the input, and the old file is deleted so the content check reads
        ' only this run's write.
        Dim Target = Path.Combine(Path.GetDirectoryName(File), "saveas-out.csv")
        IO.File.Delete(Target)
        Dim Seen As String = ""
        RunProgram({File}, Sub(F)
                               Dialogs("SaveOption") = Sub(D)
                                                           Dim S = CType(D, SaveOption)
                                                           ' The dialog first shows the file's own settings:
                                                           ' SJIS, LF and DLMT_3, the tab option for this file.
                                                           Seen = S.Rdib_Enc_SJIS.Checked & S.Rdib_LF.Checked & S.Rdib_DLMT_3.Checked
                                                           ' UTF-8, CR LF, DLMT_1 and CheckBox1 produce the
                                                           ' comma-separated, fully quoted output checked at
                                                           ' the end.
                                                           S.Rdib_UTF8.Checked = True
                                                           S.Rdib_CRLF.Checked = True
                                                           S.Rdib_DLMT_1.Checked = True
                                                           S.CheckBox1.Checked = True
                                                           S.Button1.PerformClick()
                                                       End Sub
                               Dialogs("DialogForm") = Sub(D) SaveFileAs(D, Target)
                               F.btn_SaveAS.PerformClick()
                               ' After Save As the form works on the new file.
                               Assert.Equal(Target, F.FilePath)
                               ' Cancel after an earlier OK opens no save file dialog.
                               Dialogs("SaveOption") = Sub(D) CType(D, SaveOption).Button2.PerformClick()
                               F.btn_SaveAS.PerformClick()
                           End Sub)
        ' The second, cancelled Save As shows only SaveOption and no file dialog.
        Assert.Equal({"SaveOption", "DialogForm", "SaveOption"}, Shown)
        Assert.Equal("TrueTrueTrue", Seen)
        ' Every field is wrapped in double quotes, comma-separated, with CR LF endings.
        Assert.Equal("""a"",""b""" & vbCrLf & """1"",""漢""" & vbCrLf, IO.File.ReadAllText(Target, Encoding.UTF8))
    End Sub

    <Fact>
    Public Sub PaintsRowsColumnsAndCellsAndClearsThem()
        RunProgram({Sample()}, Sub(F)
                                   ' Painting with a whole row selected colours the row yellow.
                                   SelectRow(F, 0)
                                   F.btn_Paint.PerformClick()
                                   Assert.Equal(Color.Yellow, F.DataGridView1.Rows(0).DefaultCellStyle.BackColor)
                                   ' Also with the current cell on the new row.
                                   SelectCell(F, F.DataGridView1.RowCount - 1, 0)
                                   SelectColumn(F, 1)
                                   Assert.True(F.DataGridView1.Columns(1).Selected)
                                   F.btn_Paint.PerformClick()
                                   Assert.Equal(Color.LimeGreen, F.DataGridView1.Columns(1).DefaultCellStyle.BackColor)
                                   ' A single cell is painted red, and the clearing below empties
                                   ' its colour again.
                                   SelectCell(F, 2, 2)
                                   F.btn_Paint.PerformClick()
                                   Assert.Equal(Color.Red, F.DataGridView1.Rows(2).Cells(2).Style.BackColor)
                                   F.btn_ClearColor.PerformClick()
                                   Assert.True(F.DataGridView1.Rows(2).Cells(2).Style.BackColor.IsEmpty)
                                   SelectColumn(F, 1)
                                   F.btn_ClearColor.PerformClick()
                                   Assert.True(F.DataGridView1.Columns(1).DefaultCellStyle.BackColor.IsEmpty)
                                   ' With everything selected the grid repaints at once, in the new colour.
                                   Dim Painted As New List(Of Color), Seen As New List(Of Color)
                                   ' The handler records the back colour drawn for cell (1, 0) to
                                   ' see what is actually painted, not just the stored style.
                                   AddHandler F.DataGridView1.CellPainting, Sub(s, e) If e.RowIndex = 1 AndAlso e.ColumnIndex = 0 Then Painted.Add(e.CellStyle.BackColor)
                                   For Each Button In {F.btn_Paint, F.btn_ClearColor}
                                       ' A click on the top-left corner selects everything; Update
                                       ' before clearing Painted drops paints left over from
                                       ' earlier steps.
                                       ClickHeader(F, -1, -1)
                                       F.DataGridView1.Update()
                                       Painted.Clear()
                                       Button.PerformClick()
                                       F.DataGridView1.Update()
                                       Seen.Add(Painted.LastOrDefault())
                                   Next
                                   ' The paint click draws yellow at once, and the clear click
                                   ' draws the default window colour.
                                   Assert.Equal({Color.Yellow, SystemColors.Window}, Seen)
                                   Assert.Empty(Messages)
                               End Sub)
    End Sub

    <Fact>
    Public Sub SortsNumbersByValueAndTextAlphabetically()
        RunProgram({Sample()}, Sub(F)
                                   ' Each sort opens the panel, adds one key column and sets the
                                   ' direction before OK.
                                   Dim SortBy = Sub(Col As Integer, Desc As Boolean)
                                                    F.btn_Sort.PerformClick()
                                                    Assert.True(F.Panel_Sort.Visible)
                                                    F.ListBox_Sort.SelectedIndex = Col
                                                    F.btn_SortSelKey_ADD.PerformClick()
                                                    F.Chk_Sort_DESC.Checked = Desc
                                                    F.btn_Sort_OK.PerformClick()
                                                End Sub
                                   ' n sorted ascending gives 9, 10, 100 by value; sorted as text
                                   ' it would be 10, 100, 9.
                                   SortBy(2, False)
                                   Assert.Equal("2|a|9" & vbLf & "1|b|10" & vbLf & "3|c|100", GridText(F))
                                   ' Sorting name in descending order gives c, b, a.
                                   SortBy(1, True)
                                   Assert.Equal("3|c|100" & vbLf & "1|b|10" & vbLf & "2|a|9", GridText(F))
                                   F.btn_Sort.PerformClick()
                                   ' The panel opens with its right edge 2 px inside the form's
                                   ' client area.
                                   Assert.Equal(F.ClientSize.Width - 2, F.Panel_Sort.Right)
                                   F.btn_Sort_Cancel.PerformClick()
                                   Assert.False(F.Panel_Sort.Visible)
                                   F.btn_Sort.PerformClick()
                                   ' OK with no key chosen must still leave the grid enabled.
                                   F.btn_Sort_OK.PerformClick()
                                   Assert.True(F.DataGridView1.Enabled)
                               End Sub)
    End Sub

    <Fact>
    Public Sub PastesClipboardRowsFromTheCurrentCell()
        RunProgram({Sample()}, Sub(F)
                                   ' The clipboard holds one row of two tab-separated fields and
                                   ' three rows of one field each.
                                   Clipboard.SetText("x" & vbTab & "y" & vbCrLf & "z" & vbCrLf & "w" & vbCrLf & "v" & vbCrLf)
                                   SelectCell(F, 1, 1)
                                   ' Ctrl is let go first, as users often do.
                                   TypeKeys(F, "keydown ctrl keydown v keyup ctrl keyup v")
                                   Assert.False(F.DataGridView1.IsCurrentCellInEditMode)
                                   ' Pasting at (1, 1): x and y fill row 1 from column 1, z goes
                                   ' into row 2, and w and v add two new rows with only column 1
                                   ' set.
                                   Assert.Equal("1|b|10" & vbLf & "2|x|y" & vbLf & "3|z|100" & vbLf & "|w|" & vbLf & "|v|", GridText(F))
                                   ' A click on the top-left corner selects everything, and Ctrl+C copies it with the headers.
                                   ClickHeader(F, -1, -1)
                                   TypeKeys(F, "keydown ctrl keydown c keyup c keyup ctrl")
                                   ' The copied text starts with a tab for the row header column,
                                   ' then the headers, and each line ends with a tab.
                                   Assert.StartsWith(vbTab & "id" & vbTab & "name" & vbTab & "n" & vbTab & vbLf & vbTab & "1" & vbTab & "b" & vbTab & "10", Clipboard.GetText())
                               End Sub)
    End Sub

    <Fact>
    Public Sub FindWrapsAndStaysInTheSelectedColumn()
        RunProgram({Sample()}, Sub(F)
                                   ' The search starts after row 2, so finding "b" in row 0 shows
                                   ' it wraps to the top.
                                   SelectCell(F, 2, 0)
                                   F.txt_Find.Text = "b"
                                   F.btn_Find.PerformClick()
                                   Assert.True(F.DataGridView1.Rows(0).Cells(1).Selected)
                                   ' With column 2 selected the search looks only there, and "a"
                                   ' appears only in the name column.
                                   SelectColumn(F, 2)
                                   F.txt_Find.Text = "a"
                                   F.btn_Find.PerformClick()
                               End Sub)
        ' The failed search is the test's only message.
        Assert.Equal({"指定された文字列は、" & vbCrLf & "見つかりませんでした。"}, Messages)
    End Sub

    <Fact>
    Public Sub InsertsAndDeletesRowsAndColumnsFromTheHeaderMenu()
        RunProgram({Sample()}, Sub(F)
                                   F.DataGridView1.Refresh()
                                   ' A right click on column 1's header opens the edit menu, and
                                   ' inserting puts NewCol1 before name.
                                   ClickHeader(F, -1, 1, MouseButtons.Right)
                                   Assert.True(F.ContextMenu_RowEdit.Visible)
                                   F.挿入ToolStripMenuItem.PerformClick()
                                   Assert.Equal("NewCol1", F.DataGridView1.Columns(1).HeaderText)
                                   SelectColumn(F, 1)
                                   F.削除ToolStripMenuItem.PerformClick()
                                   Assert.Equal("name", F.DataGridView1.Columns(1).HeaderText)
                                   ' A right click on row 1's header targets rows, so inserting
                                   ' adds an empty row at index 1.
                                   ClickHeader(F, 1, -1, MouseButtons.Right)
                                   F.挿入ToolStripMenuItem.PerformClick()
                                   Assert.Equal("1|b|10" & vbLf & "||" & vbLf & "2|a|9" & vbLf & "3|c|100", GridText(F))
                                   SelectRow(F, 0)
                                   F.削除ToolStripMenuItem.PerformClick()
                                   ' Deleting row 0 leaves the inserted empty row first.
                                   Assert.Equal("|" & "|" & vbLf & "2|a|9" & vbLf & "3|c|100", GridText(F))
                               End Sub)
    End Sub

    <Fact>
    Public Sub FreezesUpToTheSelectedColumnAndUnfreezes()
        RunProgram({Sample()}, Sub(F)
                                   Dim RedHeaders As Integer = 0
                                   ' The handler counts header cells drawn in red.
                                   AddHandler F.DataGridView1.CellPainting, Sub(s, e) If e.RowIndex = -1 AndAlso e.CellStyle.BackColor = Color.Red Then RedHeaders += 1
                                   SelectColumn(F, 1)
                                   F.DataGridView1.Update()
                                   F.btn_Lock.PerformClick()
                                   F.DataGridView1.Update()
                                   ' Locking with column 1 selected freezes columns 0 and 1 and
                                   ' paints both of their headers red.
                                   Assert.Equal(2, RedHeaders)
                                   Assert.Equal("True,True,False", F.DataGridView1.Columns(0).Frozen & "," & F.DataGridView1.Columns(1).Frozen & "," & F.DataGridView1.Columns(2).Frozen)
                                   Assert.Equal(Color.Red, F.DataGridView1.Columns(1).HeaderCell.Style.BackColor)
                                   ' A second click unfreezes.
                                   F.btn_Lock.PerformClick()
                                   Assert.Equal("False,False", F.DataGridView1.Columns(0).Frozen & "," & F.DataGridView1.Columns(1).Frozen)
                                   ' With cell (1, 0) current instead, rows 0 and 1 are frozen.
                                   SelectCell(F, 1, 0)
                                   F.btn_Lock.PerformClick()
                                   Assert.Equal("True,True,False", F.DataGridView1.Rows(0).Frozen & "," & F.DataGridView1.Rows(1).Frozen & "," & F.DataGridView1.Rows(2).Frozen)
                                   F.btn_Lock.PerformClick()
                                   Assert.False(F.DataGridView1.Rows(1).Frozen)
                               End Sub)
    End Sub

    <Fact>
    Public Sub FilterRowHidesRowsAndNumbersStartBelowIt()
        RunProgram({Sample()}, Sub(F)
                                   Dim Numbered As New List(Of Integer)
                                   ' The handler records the rows whose number the program draws,
                                   ' which mark the painting as handled.
                                   AddHandler F.DataGridView1.CellPainting, Sub(s, e) If e.ColumnIndex < 0 AndAlso e.Handled Then Numbered.Add(e.RowIndex)
                                   F.btn_Filter.PerformClick()
                                   Dim Box = CType(F.DataGridView1.Rows(0).Cells(1), DataGridViewComboBoxCell)
                                   ' Filter mode turns row 0 into combo boxes holding an empty
                                   ' entry and the column's values in the order they first appear.
                                   Assert.Equal({"", "b", "a", "c"}, Box.Items.Cast(Of Object).Select(Function(o) CStr(o)))
                                   ' Mono draws nothing of a list line that does not fit: each holds a line of kana.
                                   F.DataGridView1.CurrentCell = Box
                                   F.DataGridView1.BeginEdit(False)
                                   Dim List = CType(F.DataGridView1.EditingControl, ComboBox)
                                   Assert.True(List.ItemHeight >= TextRenderer.MeasureText("りんご", List.Font).Height)
                                   F.DataGridView1.EndEdit()
                                   Box.Value = "a"
                                   ' The end-edit handler is raised directly, since setting Value
                                   ' in code does not fire it.
                                   Raise(F, "DataGridView1_CellEndEdit", New DataGridViewCellEventArgs(1, 0))
                                   ' Only row 2, whose name is a, stays visible.
                                   Assert.Equal({False, True, False}, {F.DataGridView1.Rows(1).Visible, F.DataGridView1.Rows(2).Visible, F.DataGridView1.Rows(3).Visible})
                                   F.DataGridView1.Refresh()
                                   ' The filter row gets no number, and the row numbers start
                                   ' below it.
                                   Assert.DoesNotContain(0, Numbered)
                                   Assert.Contains(2, Numbered)
                                   ' A second click removes the filter row and shows every row
                                   ' again.
                                   F.btn_Filter.PerformClick()
                                   Assert.Equal("1|b|10" & vbLf & "2|a|9" & vbLf & "3|c|100", GridText(F))
                                   Assert.True(F.DataGridView1.Rows(0).Visible)
                               End Sub)
    End Sub

    <Fact>
    Public Sub ZoomsWithCtrlAndTheWheelAndResetsOnTheLabel()
        RunProgram({Sample()}, Sub(F)
                                   ' Ctrl is held down through KeyDown so that the wheel zooms
                                   ' instead of scrolling.
                                   Raise(F, "DataGridView1_KeyDown", New KeyEventArgs(Keys.ControlKey Or Keys.Control))
                                   ' A wheel notch of 120 adds 10 %: 100 becomes 110 and the 10 pt
                                   ' font becomes 11 pt.
                                   Raise(F, "DataGridView1_MouseWheel", New MouseEventArgs(MouseButtons.None, 0, 0, 0, 120))
                                   Assert.Equal("110", F.lbl_Zoom.Text)
                                   Assert.Equal(11.0F, F.DataGridView1.DefaultCellStyle.Font.Size)
                                   Dim Height = F.DataGridView1.Rows(0).Height
                                   ' A click on the label resets the zoom to 10 pt and the rows
                                   ' shrink back.
                                   F.lbl_Zoom.PerformClick()
                                   Assert.Equal(10.0F, F.DataGridView1.DefaultCellStyle.Font.Size)
                                   Assert.True(F.DataGridView1.Rows(0).Height < Height)
                                   ' At 300 % a row of kana still fits: Mono draws no line taller than the row less 4 px.
                                   F.DataGridView1.Rows(0).Cells(1).Value = "りんご"
                                   ' The label is set to 290, so one notch gives 300 %.
                                   F.lbl_Zoom.Text = "290"
                                   Raise(F, "DataGridView1_MouseWheel", New MouseEventArgs(MouseButtons.None, 0, 0, 0, 120))
                                   ' The kana row's preferred height must be at least 40 px and no
                                   ' more than the row's height less 4.
                                   Assert.InRange(F.DataGridView1.Rows(0).GetPreferredHeight(0, DataGridViewAutoSizeRowMode.AllCells, True), 40, F.DataGridView1.Rows(0).Height - 4)
                               End Sub)
    End Sub

    <Fact>
    Public Sub VariableLengthRecordsKeepTheirFieldCounts()
        ' The lines hold 3, 2 and 4 fields, so the file is loaded as variable-length records.
        Dim File = WriteFile("vlen.csv", "a,b,c" & vbCrLf & "1,2" & vbCrLf & "3,4,5,6" & vbCrLf, SJIS())
        RunProgram({File}, Sub(F)
                               ' Each row's Tag is the index of its last field: 1 for "1,2" and 3
                               ' for "3,4,5,6". The extra fourth column is named NewlCol1.
                               Assert.Equal({1, 3}, {F.DataGridView1.Rows(0).Tag, F.DataGridView1.Rows(1).Tag})
                               Assert.Equal("NewlCol1", F.DataGridView1.Columns(3).HeaderText)
                               ' Typing past the last field asks first; Yes moves the last field.
                               SelectCell(F, 0, 2)
                               F.DataGridView1.BeginEdit(False)
                               F.DataGridView1.EditingControl.Text = "x"
                               F.DataGridView1.EndEdit()
                               Assert.Equal(2, F.DataGridView1.Rows(0).Tag)
                               ' Ctrl+0 on a row's last field removes it.
                               SelectCell(F, 1, 3)
                               TypeKeys(F, "keydown ctrl keydown 0 keyup 0 keyup ctrl")
                               Assert.Equal(2, F.DataGridView1.Rows(1).Tag)
                               ' On any other field it leaves the field empty.
                               SelectCell(F, 1, 0)
                               TypeKeys(F, "keydown ctrl keydown 0 keyup 0 keyup ctrl")
                               ' A column inserted before the last fields keeps them.
                               F.DataGridView1.Refresh()
                               ' The column inserted at 0 shifts every field right, and each row
                               ' still ends at its own last field.
                               ClickHeader(F, -1, 0, MouseButtons.Right)
                               F.挿入ToolStripMenuItem.PerformClick()
                               F.btn_Save.PerformClick()
                           End Sub)
        Assert.Equal("このファイルは可変長レコードとして読み込まれました。", Messages(0))
        Assert.StartsWith("このセルに値を追加しますか？", Messages(1))
        ' Each row is written only up to its Tag: ",1,2,x" and ",,4,5" (3 emptied, 6 removed),
        ' while the header line keeps all five names.
        Assert.Equal("NewCol2,a,b,c,NewlCol1" & vbCrLf & ",1,2,x" & vbCrLf & ",,4,5" & vbCrLf, IO.File.ReadAllText(File, SJIS()))
    End Sub

End Class
