' Main window of a tab- or comma-delimited text editor built on DataGridView1. LoadCSV reads a
' file, picks its encoding, delimiter and line break, rejoins quoted fields split across
' delimiters or lines, and builds columns from the first record plus a gray read-only EndDummyCol
' at the end; SaveCSV writes the grid back with the same DLMT, CRLF_CODE and EncType. SelColRow
' keeps SelRow and SelCol, which paint, clear, find, paste, insert, delete and lock branch on. For
' variable-length records each row's Tag holds the index of its last field. Filter mode puts a
' ComboBox row at index 0, and CELL_EF_OFF removes it and unlocks headers before sort, find, edit
' and database actions.
Imports System.IO
Imports System.Text
Imports System.Windows.Forms
Public Class MainForm
    Public LicenseFLG As Boolean
    ''' <summary>
    ''' When True, the first record's fields become the column header texts and add no row, and
    ''' SaveCSV writes the header texts as its first line.
    ''' </summary>
    Public MidashiFLG As Boolean = True
    Public SelCol As Integer
    Public SelRow As Integer
    ''' <summary>
    ''' Field separator. LoadCSV sets it to a tab or a comma unless the load option dialog was
    ''' accepted, in which case it is used as it stands; SaveCSV joins fields with it.
    ''' </summary>
    Public DLMT As String = ","
    ''' <summary>
    ''' Line break that LoadCSV splits the text on and uses to rejoin a quoted field spanning lines;
    ''' SaveCSV sets it as the writer's NewLine.
    ''' </summary>
    Public CRLF_CODE As String = vbCrLf '暫定
    ''' <summary>
    ''' Counter for the names of added columns, shared by the columns LoadCSV adds for longer
    ''' records ("NewlCol") and those the insert menu adds ("NewCol"). LoadCSV resets it to 1 for
    ''' each file with content.
    ''' </summary>
    Public NewColNumber As Integer = 1
    ''' <summary>
    ''' LoadCSV replaces it with an empty style after each load, and Clear colour applies it, so
    ''' cleared cells take the grid's defaults again.
    ''' </summary>
    Public DefCellStyle As New DataGridViewCellStyle()
    ''' <summary>
    ''' LoadCSV resets it to Shift-JIS for each file and switches to UTF-8 only when the file starts
    ''' with the UTF-8 byte order mark; SaveCSV writes with it.
    ''' </summary>
    Public EncType As Encoding = Encoding.GetEncoding("shift-jis") '初期値SJIS
    ''' <summary>
    ''' When True, SaveCSV wraps every header text and field in double quotes; otherwise it writes
    ''' them bare.
    ''' </summary>
    Public DBCT As Boolean = False
    Public SelColLst() As String
    ''' <summary>
    ''' Control state from the last KeyDown or KeyUp on the grid; MouseWheel zooms only while it is
    ''' True.
    ''' </summary>
    Dim Key_CTRL As Boolean
    Public FilePath As String
    Public ck_KANMA As Boolean = False
    Public ck_TAB As Boolean = False
    Public ck_CRLF As Boolean = False

    ''' <summary>
    ''' True while CELL_Lock has columns or rows frozen; CELL_EF_OFF sets it to True before calling
    ''' CELL_Lock so the call always takes the unlocking branch.
    ''' </summary>
    Public Frozen_FLG As Boolean 'フリーズ用フラグ
    ''' <summary>
    ''' Highest column index that CELL_Lock froze; the unlocking loops clear columns 0 up to it and
    ''' then reset it to 0.
    ''' </summary>
    Public Frozen_Col As Integer = 0
    Public Frozen_Row As Integer = 0
    ''' <summary>
    ''' Column 0's header colour, saved before locking paints headers red, and put back on every
    ''' header the unlock loops reach.
    ''' </summary>
    Public Default_Header_BackColor As Color


    ''' <summary>
    ''' Set by LoadCSV when any record's field count differs from the column count. While True, each
    ''' row's Tag decides how many fields SaveCSV writes, typing past it asks for confirmation, and
    ''' Ctrl+0 can shorten it.
    ''' </summary>
    Public vLenFLG As Boolean = False

    ''' <summary>
    ''' The size and state saved here are read back by MainForm_Load and MainForm_Shown on the next
    ''' start.
    ''' </summary>
    Private Sub MainForm_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' A minimized window saves the size it is restored to, not the size of its icon.
        My.Settings("Width") = If(Me.WindowState = FormWindowState.Minimized, Me.RestoreBounds.Width, Me.Width) 'フォーム寸法
        My.Settings("Height") = If(Me.WindowState = FormWindowState.Minimized, Me.RestoreBounds.Height, Me.Height) 'フォーム寸法

        My.Settings("WindowState") = Me.WindowState.ToString '最大化,最小化,標準サイズの状態を保存
        ' Mono reports Normal for a window that the window manager has maximized. Such a window
        ' covers the screen's working area, so it is saved as Maximized.
        If Me.WindowState = FormWindowState.Normal AndAlso Me.Bounds.Contains(Screen.FromControl(Me).WorkingArea) Then My.Settings("WindowState") = FormWindowState.Maximized.ToString
        ' Mono leaves the tray icon to its finalizer, which then hangs or fails on the closed display
        ' and keeps the process from ending; the icon is taken away now, as .NET does on closing.
        NotifyIcon1.Dispose()
        ' Mono leaves the dialogs' default instances to their finalizers, which can fail on this
        ' window's disposed fonts at exit (after a message box over a dialog) and end the process with
        ' 255; they are disposed now, while this window still stands.
        For Each F As Form In {My.Forms.m_DbAccess, My.Forms.m_DBTBL_Select, My.Forms.m_SubEdit, My.Forms.m_frmLicense, My.Forms.m_LoadOption, My.Forms.m_SaveOption, My.Forms.m_ProgressDLG, My.Forms.m_SplashScreen1}
            If F IsNot Nothing Then F.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' Mono maps the window Normal whatever state Load set, and iconifies it only after Shown, so a
    ''' saved Minimized state is set again then.
    ''' </summary>
    Private Sub MainForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' BeginInvoke posts the change to the message queue, so it runs after the Shown handlers
        ' have returned and the window has been mapped.
        If My.Settings("WindowState") = "Minimized" Then BeginInvoke(New Action(Sub() Me.WindowState = FormWindowState.Minimized))
    End Sub

    Private Sub MainForm_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load


        Me.Width = My.Settings("Width")
        Me.Height = My.Settings("Height")
        ' The text compared is what FormClosing stored from WindowState.ToString; a value that
        ' matches no case leaves the state the designer set.
        Select Case My.Settings("WindowState") 'NormalかMaximizeかMinimum
            Case "Nomal" : Me.WindowState = FormWindowState.Normal
            Case "Maximized" : Me.WindowState = FormWindowState.Maximized
            Case "Minimized" : Me.WindowState = FormWindowState.Minimized
            Case Else
                '何もしない
        End Select

        LicenseFLG = False

        ' Command() is the raw argument text, empty when the program starts with no file. The loop
        ' keeps only non-empty arguments, growing Files by one slot each.
        If Command().ToString <> "" Then
            Dim Files As String() = New String(0) {}
            Dim n As Integer = 0
            For Each strVar As String In My.Application.CommandLineArgs
                If strVar <> "" Then
                    ReDim Preserve Files(n)
                    Files(n) = strVar
                    n += 1
                End If
            Next
            ' With two or more files, choosing No leaves every file unopened, this window
            ' included.
            If Files.Count > 1 Then
                If MsgBox(Files.Count.ToString & " 個のファイルが指定されました。" & vbCrLf & "指定されたファイル数のエディタを起動しますか？", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "") = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            ' The first file loads into this window; each further one starts a new instance of the
            ' program with that single path. For three files this window loads the first and two
            ' more windows open the others.
            For i As Integer = 0 To Files.Count - 1
                If Files(i).Trim <> "" Then
                    If i = 0 Then
                        FilePath = Files(i)
                        Call LoadCSV(FilePath)
                        lbl_FilePath.Text = FilePath
                    Else
                        ' The executable is named with its folder, whatever the current directory.
                        Shell("""" & Application.ExecutablePath & """ """ & Files(i) & """", AppWinStyle.NormalFocus)
                    End If
                End If
            Next
        End If

    End Sub


    Private Sub DataGridView1_CellBeginEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        ' Mono begins an edit on Ctrl plus a letter or digit, where .NET does not, and its edit box
        ' would then take Ctrl+V, Ctrl+C and Ctrl+0 from the grid's key handlers.
        If ModifierKeys = Keys.Control Then e.Cancel = True : Exit Sub
        ' Clearing the selection raises SelectionChanged, and with no whole column or row selected
        ' any more SelColRow records the edited cell itself.
        DataGridView1.ClearSelection()
    End Sub

    ''' <summary>
    ''' Mono's CancelEdit (Escape) throws the edit box away with the keyboard focus in it, where .NET
    ''' gives the focus back to the grid; without this no key reached the grid afterwards.
    ''' Mono's combo lists keep the item height of a Latin line and draw nothing of a line that does
    ''' not fit, so a filter list is made to fit a line of kana, as ZoomGrid makes the rows.
    ''' </summary>
    Private Sub DataGridView1_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        AddHandler e.Control.HandleDestroyed, Sub() If Not ContainsFocus Then DataGridView1.Focus()
        If TypeOf e.Control Is ComboBox Then CType(e.Control, ComboBox).ItemHeight = TextRenderer.MeasureText("あA", e.Control.Font).Height
    End Sub

    Private Sub DataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.SelectionChanged
        ' CurrentCell is Nothing while the grid is empty or has just been cleared.
        If DataGridView1.CurrentCell Is Nothing Then Exit Sub
        SelColRow(DataGridView1.CurrentCell.RowIndex, DataGridView1.CurrentCell.ColumnIndex)
    End Sub

    ''' <summary>
    ''' Stores the selection for the other actions. SelRow = -1 means whole columns are selected,
    ''' SelCol = -1 means whole rows, and both -1 means everything. Paint, clear, find, paste,
    ''' insert, delete and lock branch on these values. An edit is cancelled only while one is open:
    ''' Mono's CancelEdit on the new row moves the current cell there and drops the selection.
    ''' </summary>
    Private Sub SelColRow(ByVal RowIndex As Object, ByVal ColumnIndex As Object)
        ' The indices are late-bound Objects: the grid passes Integers, and a header hit passes -1
        ' for the missing axis.
        Dim SelCol_View As Integer
        Dim SelRow_View As Integer
        SelCol = ColumnIndex
        SelRow = RowIndex

        ' A fully selected column forces SelRow to -1 even for a cell click. Example: a click on
        ' the header of column 3 passes RowIndex -1 and ColumnIndex 3, so SelRow = -1 and SelCol =
        ' 3, and the label reads "column 4".
        If ColumnIndex <> -1 Then
            If DataGridView1.Columns.Item(ColumnIndex).Selected = True Then SelRow = -1
        End If

        ' Likewise a fully selected row forces SelCol to -1; a corner click gives -1 for both and
        ' reaches the whole-grid branch.
        If RowIndex <> -1 Then
            If DataGridView1.Rows(RowIndex).Selected = True Then SelCol = -1
        End If

        If SelCol = -1 And SelRow = -1 Then
            lbl_Msg.Text = "全体を選択中"
            If DataGridView1.IsCurrentCellInEditMode Then DataGridView1.CancelEdit()
            DataGridView1.EndEdit()
            Exit Sub
        End If

        SelCol_View = SelCol + 1
        SelRow_View = SelRow + 1
        ' The new row is checked first, so any selection on it, a whole-row one included, shows
        ' the new-row message.
        If SelRow = DataGridView1.RowCount - 1 Then
            lbl_Msg.Text = "新規追加  " & SelRow_View & "行目  " & SelCol_View & "列目"
        ElseIf SelRow = -1 Then
            lbl_Msg.Text = "列選択  " & SelCol_View & "列目"
            If DataGridView1.IsCurrentCellInEditMode Then DataGridView1.CancelEdit()
            DataGridView1.EndEdit()
        Else
            If SelCol = -1 Then
                lbl_Msg.Text = "行選択  " & SelRow_View & "行目"
                If DataGridView1.IsCurrentCellInEditMode Then DataGridView1.CancelEdit()
                DataGridView1.EndEdit()
            Else
                lbl_Msg.Text = "選択中  " & SelRow_View & "行目  " & SelCol_View & "列目"
            End If
            ' Tag is the index of the row's last field, so one is added for the count: Tag 4 shows
            ' 5 fields. A row with no Tag converts to 0 and shows 1.
            If vLenFLG = True Then
                lbl_Msg.Text &= " 有効フィールド数= " & (CInt(DataGridView1.Rows(SelRow).Tag) + 1).ToString & " "
            End If
        End If


    End Sub


    ''' <summary>
    ''' The selection mode is switched before the grid handles the click, so a header click selects
    ''' the whole column or row. ClipboardCopyMode decides what Ctrl+C copies: the corner copies
    ''' with header text always; a column or row copies with the headers the grid adds for it.
    ''' </summary>
    Private Sub DataGridView1_CellMouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDown

        '=== 全選択の範囲内・・・
        If e.RowIndex = -1 And e.ColumnIndex = -1 Then
            DataGridView1.SelectionMode = DataGridViewSelectionMode.CellSelect
            DataGridView1.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
            DataGridView1.CancelEdit()
            Exit Sub
        End If

        '=== 列の範囲内・・・
        If e.RowIndex = -1 Then
            ' The grid refuses ColumnHeaderSelect while any column sorts automatically, so every
            ' column added in this form is set to NotSortable.
            DataGridView1.SelectionMode = DataGridViewSelectionMode.ColumnHeaderSelect
            DataGridView1.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithAutoHeaderText
            DataGridView1.CancelEdit()
        End If

        '=== 行の範囲内・・・
        If e.ColumnIndex = -1 Then
            DataGridView1.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
            DataGridView1.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithAutoHeaderText
            DataGridView1.CancelEdit()
        End If

    End Sub

    ''' <summary>
    ''' Mono raises the Cell mouse events for data cells only and keeps the current cell when a
    ''' header is clicked, so clicks on the headers are passed on here, and SelColRow is told which
    ''' header it was.
    ''' </summary>
    Private Sub DataGridView1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DataGridView1.MouseDown
        Dim Hit As DataGridView.HitTestInfo = DataGridView1.HitTest(e.X, e.Y)
        ' The synthesised event carries the hit's column and row indices, with -1 on the header
        ' axis, just as the grid's own would.
        If Hit.Type <> DataGridViewHitTestType.Cell And Hit.Type <> DataGridViewHitTestType.None Then DataGridView1_CellMouseDown(sender, New DataGridViewCellMouseEventArgs(Hit.ColumnIndex, Hit.RowIndex, e.X, e.Y, e))
        ' Mono selects nothing on a click on the top-left corner; .NET selects every cell.
        If Hit.Type = DataGridViewHitTestType.TopLeftHeader Then DataGridView1.SelectAll()
    End Sub

    Private Sub DataGridView1_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DataGridView1.MouseUp
        Dim Hit As DataGridView.HitTestInfo = DataGridView1.HitTest(e.X, e.Y)
        ' Cell clicks already reach SelColRow and the Cell mouse handlers through the grid's own
        ' events.
        If Hit.Type = DataGridViewHitTestType.Cell Or Hit.Type = DataGridViewHitTestType.None Then Exit Sub
        SelColRow(Hit.RowIndex, Hit.ColumnIndex)
        ' The context menu is placed at the cursor here because CellMouseUp shows it without a
        ' position.
        ContextMenu_RowEdit.Location = Cursor.Position
        DataGridView1_CellMouseUp(sender, New DataGridViewCellMouseEventArgs(Hit.ColumnIndex, Hit.RowIndex, e.X, e.Y, e))
    End Sub

    Private Sub DataGridView1_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles DataGridView1.DragDrop
        ' Only the first dropped file is opened. The grid is emptied first so LoadCSV sees no
        ' columns and builds them from this file's first record.
        Dim fName As String() = CType(e.Data.GetData(DataFormats.FileDrop), String())
        DataGridView1.Rows.Clear()
        DataGridView1.Columns.Clear()
        DataGridView1.SelectionMode = DataGridViewSelectionMode.CellSelect
        FilePath = fName(0)
        Try
            Call LoadCSV(FilePath)
            lbl_FilePath.Text = FilePath
        Catch ex As Exception
            MsgBox("読み込み時にエラーが発生しました。" & vbCrLf & "ファイルを確認してから、もう一度操作して下さい。" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "読み込み処理失敗")
            ' With FilePath emptied, Save finds no existing file and goes through the save
            ' dialogs.
            FilePath = ""
        End Try
    End Sub

    ''' <summary>
    ''' Reads the whole file into one string, splits it into lines on CRLF_CODE, and each line into
    ''' pieces on DLMT. Pieces are gathered in SubStr until a quoted field closes, so one record may
    ''' span several pieces or lines. Each finished record either makes the columns, being the
    ''' first, or becomes a row, adding columns when it is longer. DoEvents keeps the window and the
    ''' progress dialog updating during the load.
    ''' </summary>
    Private Sub LoadCSV(ByVal wFilePath As String)
        Dim RowCount As Integer = 0 '行
        Dim ColCount As Integer = 0 '列
        Dim ColCount_SV As Integer = 0 '列
        Dim Cell() As String
        Dim SubStr() As String = Nothing
        Dim STR As String
        Dim LineSTR() As String = Nothing
        Dim FragFLG As Boolean 'フィールド跨ぎＯＮ：　＝　TRUE
        Dim LastTime As Date
        ' Holds the first three bytes of the file, enough for the UTF-8 byte order mark.
        Dim EncByte(2) As Byte '最初の３バイトだけ読む。

        Panel_Sort.Visible = False
        LastTime = Now


        'If LoadOptionが「On」ならダイアログをポップアップする。
        Dim LoadOptionFLG As Boolean = False
        ' When the option dialog is accepted, encoding, delimiter and line break are not detected
        ' and the current EncType, DLMT and CRLF_CODE are used as they are.
        If Chk_LoadOption.Checked Then
            If LoadOption.ShowDialog() = DialogResult.OK Then
                LoadOptionFLG = True
            End If
        End If

        If LoadOptionFLG = False Then

            ' For a file shorter than three bytes Read fills fewer, and the remaining zero bytes
            ' cannot match the mark.
            Using RFS As New FileStream(wFilePath, FileMode.Open, FileAccess.Read)
                RFS.Read(EncByte, 0, 3)
                RFS.Close()
            End Using
            '初期値SJIS
            EncType = Encoding.GetEncoding("shift-jis")
            ' The bytes 239, 187, 191 (EF BB BF) are the UTF-8 byte order mark; the StreamReader
            ' below skips the mark when reading the text.
            If EncByte(0) = 239 And EncByte(1) = 187 And EncByte(2) = 191 Then
                EncType = Encoding.GetEncoding("utf-8")
            End If
        End If


        If LoadOptionFLG = False Then
            ' The first four lines are read as Shift-JIS only to look for tabs, which are the same
            ' byte in both encodings. Missing lines stay Nothing, which InStr and Split treat as
            ' empty text.
            Dim FileLine(3) As String
            Using SR As New StreamReader(wFilePath, Encoding.GetEncoding("shift-jis"))
                For i As Integer = 0 To 3
                    If SR.EndOfStream = False Then FileLine(i) &= SR.ReadLine()
                Next
                SR.Close()
            End Using
            ' A tab in the second line makes the file tab-delimited; otherwise comma is assumed.
            ' This result is shown in the status bar and kept for lines that contain neither
            ' character, since each line is checked again below.
            If InStr(FileLine(1), vbTab) _
                And (Split(FileLine(1), vbTab).Count = Split(FileLine(2), vbTab).Count) _
                And (Split(FileLine(2), vbTab).Count = Split(FileLine(3), vbTab).Count) Then
                DLMT = vbTab
            ElseIf InStr(FileLine(1), vbTab) Then
                DLMT = vbTab
            Else
                DLMT = ","
            End If
        End If

        Using SR As New StreamReader(wFilePath, EncType)
            STR = SR.ReadToEnd
            SR.Close()
        End Using


        ' An empty file skips parsing; only EndDummyCol is added below.
        If STR <> "" Then

            '改行コードの判定
            NewColNumber = 1
            vLenFLG = False
            ck_KANMA = False
            ck_TAB = False
            ck_CRLF = False

            If LoadOptionFLG = False Then
                Dim UB_1 As Integer
                Dim UB_2 As Integer
                Dim UB_3 As Integer
                ' UBound of a Split is the number of separators found, so these are the counts of
                ' CRLF, CR and LF.
                UB_1 = UBound(Split(STR, vbCrLf))
                UB_2 = UBound(Split(STR, vbCr))
                UB_3 = UBound(Split(STR, vbLf))
                CRLF_CODE = ""

                ' Examples: "a\r\nb\r\nc" gives 2, 2, 2 and CRLF; "a\nb\n" gives 0, 0, 2 and LF;
                ' two CRLFs plus one lone LF give 2, 2, 3 and CRLF by the second rule; a one-line
                ' file gives 0, 0, 0 and CRLF. If no rule matches, CRLF_CODE stays empty and Split
                ' returns the whole text as one line.
                If CRLF_CODE = "" And UB_1 = UB_2 And UB_1 = UB_3 Then CRLF_CODE = vbCrLf
                If CRLF_CODE = "" And UB_1 = UB_2 And UB_1 < UB_3 And UB_1 > 0 Then CRLF_CODE = vbCrLf
                If CRLF_CODE = "" And UB_2 > UB_3 And UB_2 > UB_1 Then CRLF_CODE = vbCr
                If CRLF_CODE = "" And UB_3 > UB_2 And UB_3 > UB_1 Then CRLF_CODE = vbLf

            End If

            lbl_EncType.Text = EncType.EncodingName

            Select Case CRLF_CODE
                Case vbCrLf
                    lbl_CRLF.Text = "改行=CRLF"
                Case vbCr
                    lbl_CRLF.Text = "改行=CR"
                Case vbLf
                    lbl_CRLF.Text = "改行=LF"
                Case Else
                    ' Shows the held text, which is empty when no line-break rule matched.
                    lbl_CRLF.Text = "改行=" & "(" & CRLF_CODE & ")"
            End Select

            '区切り文字の判定
            If DLMT = vbTab Then
                lbl_DLMT.Text = "DLMT=(TAB)"
            Else
                lbl_DLMT.Text = "DLMT=" & "(" & DLMT & ")"
            End If

            ' The progress bar counts lines, one step for each, blank ones included.
            LineSTR = Split(STR, CRLF_CODE)
            ProgressDLG.ProgressBar1.Maximum = LineSTR.Count
            ProgressDLG.StartRTN(Me)

            ' The grid stays hidden until EndDummyCol has been added at the end.
            DataGridView1.Visible = False
            ColCount = 0
            FragFLG = False
            For i = 0 To LineSTR.Count - 1
                ProgressDLG.ProgressBar1.Value = i
                ' Blank lines are skipped and add no row.
                If LineSTR(i) <> "" Then
                    '区切り文字の判定
                    ' A line with neither a tab nor a comma, such as a single field, keeps the
                    ' delimiter found so far.
                    If LoadOptionFLG = False Then
                        If InStr(LineSTR(i), vbTab) Then
                            DLMT = vbTab
                        ElseIf InStr(LineSTR(i), ",") Then
                            DLMT = ","
                        End If
                    End If

                    ' The quote characters stay in the value; SaveCSV writes them back as they
                    ' are.
                    Cell = Split(LineSTR(i), DLMT)
                    For j = 0 To Cell.Count - 1
                        If FragFLG = False Then
                            ' ReDim Preserve to index ColCount means the first field of each
                            ' record shrinks SubStr to one element, so SubStr ends up holding
                            ' exactly the current record's fields.
                            ReDim Preserve SubStr(ColCount)
                            SubStr(ColCount) = Cell(j)
                            ' A piece starting with a double or single quote but not ending with
                            ' the same character opens a span. Example with commas: 1,"a,b",2
                            ' gives the pieces 1, "a, b" and 2; "a opens the span, b" is appended
                            ' with the delimiter, and the record is 1 | "a,b" | 2.
                            If Strings.Left(Cell(j), 1) = """" Or Strings.Left(Cell(j), 1) = "'" Then
                                If Strings.Left(Cell(j), 1) = """" And Not Strings.Right(Cell(j), 1) = """" Then
                                    FragFLG = True
                                End If
                                If Strings.Left(Cell(j), 1) = "'" And Not Strings.Right(Cell(j), 1) = "'" Then
                                    FragFLG = True
                                End If
                            End If

                            If FragFLG = False Then ColCount = ColCount + 1
                        Else
                            If j = 0 Then
                                ' A span still open at the start of a line means the field
                                ' continues across a line break, so the break is put back between
                                ' the parts.
                                SubStr(ColCount) = SubStr(ColCount) & CRLF_CODE & Cell(j)
                            Else
                                SubStr(ColCount) = SubStr(ColCount) & DLMT & Cell(j)
                            End If

                            ' The span closes at the first piece ending in either quote character,
                            ' whichever one opened it.
                            If Strings.Right(Cell(j), 1) = """" Or Strings.Right(Cell(j), 1) = "'" Then
                                FragFLG = False
                                ColCount = ColCount + 1
                            End If
                        End If
                    Next

                    ' While a span is still open the record continues on the next line, and SubStr
                    ' keeps its fields.
                    If FragFLG = False Then

                        ColCount = 0
                        FragFLG = False
                        ' The first record makes the columns, even where blank lines come before it
                        ' or it spans several lines.
                        Dim FirstRecord As Boolean = (DataGridView1.ColumnCount = 0)

                        ' FirstRecord is tested once the record is complete, so headers come from
                        ' the first whole record even after blank lines.
                        If FirstRecord Then
                            If MidashiFLG = True Then
                                For ck As Integer = 0 To SubStr.Count - 1
                                    DataGridView1.Columns.Add("Col_" & ck.ToString, SubStr(ck))
                                    lbl_Msg.Text = "列展開・・・" & (ck + 1).ToString & "列目"
                                    DataGridView1.Columns("Col_" & ck.ToString).SortMode = DataGridViewColumnSortMode.NotSortable
                                    ' DoEvents runs at most once a second while columns are added,
                                    ' so the window keeps responding without being slowed by every
                                    ' column.
                                    If DateAdd(DateInterval.Second, 1, LastTime) < Now Then LastTime = Now : My.Application.DoEvents()
                                Next
                            Else
                                For ck As Integer = 0 To SubStr.Count - 1
                                    DataGridView1.Columns.Add("Col_" & ck.ToString, "Col_" & (ck).ToString)
                                    lbl_Msg.Text = "列展開・・・" & (ck + 1).ToString & "列目"
                                    DataGridView1.Columns("Col_" & ck.ToString).SortMode = DataGridViewColumnSortMode.NotSortable
                                    If DateAdd(DateInterval.Second, 1, LastTime) < Now Then LastTime = Now : My.Application.DoEvents()
                                Next
                            End If
                        End If

                        If i > 0 Then
                            '列数が異なる場合の処理をする
                            If SubStr.Count <> DataGridView1.ColumnCount Then
                                '可変長レコードCSV対策
                                vLenFLG = True
                                For vLen As Integer = DataGridView1.ColumnCount To SubStr.Count - 1
                                    Dim NewCol As New DataGridViewTextBoxColumn
                                    NewCol.Name = "NewlCol" & NewColNumber.ToString
                                    NewCol.HeaderText = NewCol.Name
                                    NewColNumber = NewColNumber + 1
                                    NewCol.SortMode = DataGridViewColumnSortMode.NotSortable
                                    DataGridView1.Columns.Add(NewCol)
                                    If DateAdd(DateInterval.Second, 1, LastTime) < Now Then LastTime = Now : My.Application.DoEvents()
                                Next
                            End If
                        End If

                        ' With headers on, the first record has already become the header texts
                        ' and adds no row.
                        If Not (MidashiFLG = True And FirstRecord) Then
                            DataGridView1.Rows.Add()
                            For ck As Integer = 0 To SubStr.Count - 1
                                ' RowCount counts the rows added so far and is the index of the
                                ' row just added. Tag ends at the index of the record's last
                                ' field: a 3-field record leaves Tag = 2.
                                DataGridView1.Rows(RowCount).Cells(ck).Value = SubStr(ck)
                                DataGridView1.Rows(RowCount).Tag = ck
                            Next
                            RowCount = RowCount + 1
                            If DateAdd(DateInterval.Second, 1, LastTime) < Now Then LastTime = Now : My.Application.DoEvents()
                        End If

                    End If
                    lbl_Msg.Text = "読込・・・" & RowCount.ToString & "行目"

                End If
                ' Unlike the once-a-second calls, this runs for every line, so the progress bar
                ' and status label repaint as each line is read.
                My.Application.DoEvents()
            Next

        End If

        ' EndDummyCol is always the last column: it fills the remaining width, is gray and
        ' read-only, and loops that stop at ColumnCount - 2 leave it out.
        Dim EndDummyCol As New DataGridViewTextBoxColumn
        EndDummyCol.Name = "EndDummyCol"
        EndDummyCol.HeaderText = ""

        EndDummyCol.MinimumWidth = 64
        EndDummyCol.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        EndDummyCol.SortMode = DataGridViewColumnSortMode.NotSortable
        EndDummyCol.DefaultCellStyle.BackColor = Color.Gray
        EndDummyCol.HeaderCell.Style.BackColor = Color.Gray
        EndDummyCol.HeaderCell.Style.SelectionForeColor = Color.Gray
        EndDummyCol.HeaderCell.Style.SelectionBackColor = Color.Gray
        EndDummyCol.ReadOnly = True
        DataGridView1.Columns.Add(EndDummyCol)

        DataGridView1.Visible = True
        ProgressDLG.CloseRTN()

        StatusStrip1.Refresh()
        lbl_Msg.Text = "読込完了 ：" & RowCount.ToString & "行"
        StatusStrip1.Refresh()

        If vLenFLG = True Then MsgBox("このファイルは可変長レコードとして読み込まれました。", MsgBoxStyle.Information, "確認")

        ' A fresh empty style, so Clear colour after a load brings cells back to the grid's
        ' defaults.
        DefCellStyle = New DataGridViewCellStyle

    End Sub
    Private Sub DataGridView1_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles DataGridView1.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Dim Sended_Button As Button
        ' With no columns the grid has no rows, not even the new row, and there is nothing to
        ' save.
        If DataGridView1.RowCount <= 0 Then Exit Sub
        Sended_Button = DirectCast(sender, Button)
        If Sended_Button.Name = btn_Save.Name Then
            ' An existing file is overwritten at once with the current settings; a new or missing
            ' path goes through the save option dialog and then the file dialog.
            If My.Computer.FileSystem.FileExists(FilePath) Then
                Call SaveCSV(FilePath)
                Exit Sub
            End If
        End If

        ' Cancelling the option dialog ends the save before the file dialog opens.
        If SaveOption.ShowDialog() <> DialogResult.OK Then Exit Sub

        SaveFileDialog1.FileName = Me.lbl_FilePath.Text
        SaveFileDialog1.DefaultExt = "csv"
        SaveFileDialog1.Filter = "ＣＳＶ（カンマ区切り）(*.csv) ファイル|*.csv|テキスト（タブ区切り）(*.tab)|*.tab|すべてのファイル|*.*"
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            FilePath = SaveFileDialog1.FileName
            Call SaveCSV(FilePath)
            lbl_FilePath.Text = FilePath
        End If
    End Sub

    Private Sub btn_SaveAS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SaveAS.Click
        ' Save As always goes through both dialogs, even when FilePath exists.
        If DataGridView1.RowCount <= 0 Then Exit Sub
        If SaveOption.ShowDialog() <> DialogResult.OK Then Exit Sub
        SaveFileDialog1.FileName = Me.lbl_FilePath.Text
        SaveFileDialog1.DefaultExt = "csv"
        SaveFileDialog1.Filter = "ＣＳＶ（カンマ区切り）(*.csv) ファイル|*.csv|テキスト（タブ区切り）(*.tab)|*.tab|すべてのファイル|*.*"
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            FilePath = SaveFileDialog1.FileName
            Call SaveCSV(FilePath)
            lbl_FilePath.Text = FilePath
        End If
    End Sub
    Private Sub SaveCSV(wFilePath As String)
        Dim wLine As String
        Dim wQuote As String
        Dim wField As String
        wLine = ""
        wQuote = """"
        ' An empty wQuote makes every concatenation below write fields bare.
        If DBCT = False Then wQuote = ""
        ' Removes the filter row, if any, so it is not written as data and every row is visible
        ' again.
        Call Filter_OFF()

        lbl_EncType.Text = EncType.EncodingName

        Select Case CRLF_CODE
            Case vbCrLf
                lbl_CRLF.Text = "改行=CRLF"
            Case vbCr
                lbl_CRLF.Text = "改行=CR"
            Case vbLf
                lbl_CRLF.Text = "改行=LF"
            Case Else
                lbl_CRLF.Text = "改行=" & "(" & CRLF_CODE & ")"
        End Select
        '区切り文字の判定
        If DLMT = vbTab Then
            lbl_DLMT.Text = "DLMT=(TAB)"
        Else
            lbl_DLMT.Text = "DLMT=" & "(" & DLMT & ")"
        End If
        'DataGridViewの最終行（新規追加行）は保存しない
        ProgressDLG.ProgressBar1.Maximum = DataGridView1.Rows.Count - 1
        ProgressDLG.StartRTN(Me)

        Using SW As New StreamWriter(wFilePath, False, EncType)
            SW.NewLine = CRLF_CODE
            ' Header texts of columns 0 to ColumnCount - 2, EndDummyCol left out. Example with
            ' columns A, B and EndDummyCol and DBCT on: "A","B".
            If MidashiFLG = True Then
                wLine = wQuote & DataGridView1.Columns(0).HeaderText & wQuote
                For ck As Integer = 1 To DataGridView1.Columns.Count - 2
                    wLine = wLine & DLMT & wQuote & DataGridView1.Columns(ck).HeaderText & wQuote
                    lbl_Msg.Text = "ヘッダ解析中 " & ck.ToString & "列目"
                    StatusStrip1.Refresh()
                Next
                SW.WriteLine(wLine)
            End If

            ' Rows 0 to Rows.Count - 2, so the new row is never written.
            For ck_Row As Integer = 0 To DataGridView1.Rows.Count - 2
                ProgressDLG.ProgressBar1.Value = ck_Row

                If DataGridView1.Rows(ck_Row).Cells(0).Value Is Nothing Then
                    wField = ""
                Else
                    wField = DataGridView1.Rows(ck_Row).Cells(0).Value
                End If

                wLine = wQuote & wField & wQuote
                '可変長レコードタイプで無ければ、実際の列数を入れる
                If vLenFLG = False Then DataGridView1.Rows(ck_Row).Tag = DataGridView1.ColumnCount - 2

                ' In a variable-length file Tag decides the field count: Tag 1 writes two fields
                ' even where later columns hold text. A row whose Tag was never set counts as 0
                ' and writes its first field only.
                For ck_cel = 1 To DataGridView1.Rows(ck_Row).Tag
                    If DataGridView1.Rows(ck_Row).Cells.Item(ck_cel).Value Is Nothing Then
                        wField = ""
                    Else
                        wField = DataGridView1.Rows(ck_Row).Cells.Item(ck_cel).Value
                    End If
                    wLine = wLine & DLMT & wQuote & wField & wQuote
                Next

                lbl_Msg.Text = "データ更新中 " & (ck_Row + 1).ToString & "行目" & "/" & (DataGridView1.RowCount - 2).ToString & "行"
                StatusStrip1.Refresh()


                SW.WriteLine(wLine)
            Next
            SW.Close()
        End Using

        ProgressDLG.CloseRTN()
        lbl_Msg.Text = "更新完了"
    End Sub

    Private Sub btn_Paint_Click(sender As System.Object, e As System.EventArgs) Handles btn_Paint.Click
        Dim MyStyle As New DataGridViewCellStyle

        MyStyle.BackColor = Color.Yellow

        If DataGridView1.RowCount < 1 Then
            Exit Sub
        End If
        Dim ck1 As Integer
        Dim ck2 As Integer
        Dim ck3 As Integer

        ' With everything selected the grid's DefaultCellStyle itself is painted yellow.
        If SelCol = -1 And SelRow = -1 Then
            SetDefaultCellStyle(MyStyle)
            Exit Sub
        End If


        ' Whole rows are checked before whole columns, and cells last: rows become yellow, columns
        ' lime green, single cells red.
        If DataGridView1.SelectedRows.Count > 0 Then
            MyStyle.BackColor = Color.Yellow
            For ck1 = 0 To DataGridView1.SelectedRows.Count - 1
                DataGridView1.SelectedRows(ck1).DefaultCellStyle = MyStyle
            Next
        ElseIf DataGridView1.SelectedColumns.Count > 0 Then
            MyStyle.BackColor = Color.LimeGreen
            For ck2 = 0 To DataGridView1.SelectedColumns.Count - 1
                '追加列（ダミー列）を色付けしないチェック
                If DataGridView1.SelectedColumns(ck2).HeaderCell.ColumnIndex < DataGridView1.ColumnCount - 1 Then
                    DataGridView1.SelectedColumns(ck2).DefaultCellStyle = MyStyle
                End If
            Next
        Else
            MyStyle.BackColor = Color.Red
            For ck3 = 0 To DataGridView1.SelectedCells.Count - 1
                '追加列（ダミー列）を色付けしないチェック
                If DataGridView1.SelectedCells(ck3).ColumnIndex < DataGridView1.ColumnCount - 1 Then
                    DataGridView1.SelectedCells(ck3).Style = MyStyle
                End If
            Next
        End If
    End Sub

    Private Sub btn_ClearColor_Click(sender As System.Object, e As System.EventArgs) Handles btn_ClearColor.Click
        Dim ck1 As Integer
        Dim ck2 As Integer
        Dim ck3 As Integer

        If DataGridView1.RowCount < 1 Then
            Exit Sub
        End If

        ' Same branches as Paint, each applying the empty DefCellStyle instead of a colour.
        If SelCol = -1 And SelRow = -1 Then
            SetDefaultCellStyle(DefCellStyle)
            Exit Sub
        End If

        If DataGridView1.SelectedRows.Count > 0 Then
            For ck1 = 0 To DataGridView1.SelectedRows.Count - 1
                DataGridView1.SelectedRows(ck1).DefaultCellStyle = DefCellStyle
            Next
        ElseIf DataGridView1.SelectedColumns.Count > 0 Then
            For ck2 = 0 To DataGridView1.SelectedColumns.Count - 1
                '追加列（ダミー列）を色付けしないチェック
                If DataGridView1.SelectedColumns(ck2).HeaderCell.ColumnIndex < DataGridView1.ColumnCount - 1 Then
                    DataGridView1.SelectedColumns(ck2).DefaultCellStyle = DefCellStyle
                End If
            Next
        Else
            For ck3 = 0 To DataGridView1.SelectedCells.Count - 1
                '追加列（ダミー列）を色付けしないチェック
                If DataGridView1.SelectedCells(ck3).ColumnIndex < DataGridView1.ColumnCount - 1 Then
                    DataGridView1.SelectedCells(ck3).Style = DefCellStyle
                End If
            Next
        End If


    End Sub

    ''' <summary>
    ''' Mono's grid paints with its DefaultCellStyle as it is set, with no font or colours where the
    ''' style leaves them empty, and does not repaint. .NET fills them from the grid's defaults, so
    ''' they are filled here the same way and the grid is repainted at once.
    ''' </summary>
    Private Sub SetDefaultCellStyle(ByVal Style As DataGridViewCellStyle)
        ' ApplyStyle copies only the properties set in Style over the full set of defaults.
        ' Example: a style with only BackColor Yellow gives a yellow background with the grid's
        ' font and system colours; the empty DefCellStyle gives the defaults unchanged.
        Dim Full As New DataGridViewCellStyle With {.Font = DataGridView1.Font, .BackColor = SystemColors.Window, .ForeColor = SystemColors.ControlText, .SelectionBackColor = SystemColors.Highlight, .SelectionForeColor = SystemColors.HighlightText}
        Full.ApplyStyle(Style)
        DataGridView1.DefaultCellStyle = Full
        DataGridView1.Invalidate()
    End Sub

    Private Sub btn_Sort_Click(sender As System.Object, e As System.EventArgs) Handles btn_Sort.Click

        ' The Sort button toggles the panel: a second press closes it and enables the grid again.
        If Panel_Sort.Visible = True Then
            DataGridView1.Enabled = True
            Panel_Sort.Visible = False
            Exit Sub
        Else
            ' Removes the filter row and unlocks headers, so the sort works on data rows only.
            CELL_EF_OFF()
        End If


        If DataGridView1.RowCount < 1 Then
            Exit Sub
        End If

        ' The grid stays disabled until the panel's OK or Cancel button, or a second press of
        ' Sort.
        DataGridView1.Enabled = False
        ' Mono does not move a hidden anchored control when the window is resized, so the panel is
        ' put back at the right edge, 2 pixels in as designed, before it shows.
        Panel_Sort.Left = ClientSize.Width - Panel_Sort.Width - 2
        Panel_Sort.Visible = True
        ListBox_Sort.Items.Clear()
        ListBox_SortSelKey.Items.Clear()
        ListBox_SortSelKey_Index.Items.Clear()

        ' Every column is listed, EndDummyCol included, so an item's position equals its column
        ' index, which btn_SortSelKey_ADD stores as the key.
        For ck As Integer = 0 To DataGridView1.Columns.Count - 1
            ListBox_Sort.Items.Add(DataGridView1.Columns(ck).HeaderText)
        Next

    End Sub

    Private Sub btn_Sort_OK_Click(sender As System.Object, e As System.EventArgs) Handles btn_Sort_OK.Click
        Dim wColKeyName As String = ""
        Panel_Sort.Visible = False
        DataGridView1.Enabled = True
        'Sort用のキー作成
        If ListBox_SortSelKey_Index.Items.Count = 0 Then Exit Sub
        ' The keys are column indices joined with commas in the order they were added, for example
        ' "2,0"; the visible list and the index list have the same count.
        wColKeyName = ListBox_SortSelKey_Index.Items.Item(0)
        For ck As Integer = 1 To ListBox_SortSelKey.Items.Count - 1
            wColKeyName = wColKeyName & "," & ListBox_SortSelKey_Index.Items.Item(ck)
        Next
        CsvSort(wColKeyName)
        lbl_Msg.Text = "ソート完了"

    End Sub

    ''' <summary>
    ''' Builds one string per row: the key columns' texts padded to fixed widths, followed by every
    ''' field each preceded by SortDLMT. Array.Sort orders these strings, and the fields are split
    ''' back into the rows. Four passes over the rows each fill a quarter of the progress bar.
    ''' </summary>
    Private Sub CsvSort(keyColumn As String)
        Dim SortDLMT As String = "[SORTDLMT]"
        Dim keyColumnArray As String() = Split(keyColumn, ",")
        Dim maxLen() As String = New String(keyColumnArray.Count - 1) {} 'キーとなる列の値の最大長を格納、（配列）
        ' One string per data row; the new row is left out.
        Dim wRowText() As String = New String(DataGridView1.RowCount - 2) {} 'DataGridViewの全データ文字を一つにしてここに移す

        lbl_Msg.Text = "ソート中"
        StatusStrip1.Refresh()

        ProgressDLG.ProgressBar1.Maximum = ((DataGridView1.Rows.Count - 1) * 4) - 1
        ProgressDLG.StartRTN(Me)


        '一行目から最終行（計算のための空行）の手前まで繰り返し処理
        For ck_Row = 0 To DataGridView1.RowCount - 1 - 1
            ProgressDLG.ProgressBar1.Value = ck_Row

            'ダミー列を除く全列の値を区切り文字で連結する
            For ck_Col = 1 To DataGridView1.ColumnCount - 1
                wRowText(ck_Row) = wRowText(ck_Row) & SortDLMT & DataGridView1.Rows(ck_Row).Cells(ck_Col - 1).Value
            Next
        Next

        'ソートキーとなった列の最大文字数を求める。
        '一行目から最終行（計算のための空行）の手前まで繰り返し処理
        For ck_Row = 0 To DataGridView1.RowCount - 1 - 1
            ProgressDLG.ProgressBar1.Value = ((DataGridView1.RowCount - 1) * 1) + ck_Row

            'キー決定用の列の数
            For ck_Col = keyColumnArray.Count - 1 To 0 Step -1
                ' maxLen ends holding the longest text length in each key column, which sets that
                ' key's padded width.
                If maxLen(ck_Col) < Len(DataGridView1.Rows(ck_Row).Cells(CInt(keyColumnArray(ck_Col))).Value) Then
                    maxLen(ck_Col) = Len(DataGridView1.Rows(ck_Row).Cells(CInt(keyColumnArray(ck_Col))).Value)
                End If
            Next
        Next

        '二順目処理：キー列の文字列をキーの最大文字数に合わせてスペース付加
        '一行目から最終行（計算のための空行）の手前まで繰り返し処理
        For ck_Row = 0 To DataGridView1.RowCount - 1 - 1
            ProgressDLG.ProgressBar1.Value = ((DataGridView1.RowCount - 1) * 2) + ck_Row

            'キー決定用の列の数
            For ck_Col = keyColumnArray.Count - 1 To 0 Step -1
                ' 数値判定
                If Not IsNumeric(DataGridView1.Rows(ck_Row).Cells(CInt(keyColumnArray(ck_Col))).Value) Then
                    '文字列であればスペースを追加
                    wRowText(ck_Row) = Strings.Left(DataGridView1.Rows(ck_Row).Cells(CInt(keyColumnArray(ck_Col))).Value & Space(CInt(maxLen(ck_Col))), CInt(maxLen(ck_Col))) & wRowText(ck_Row)
                Else
                    '数値であればスペース右詰
                    wRowText(ck_Row) = Strings.Right(Space(CInt(maxLen(ck_Col))) & DataGridView1.Rows(ck_Row).Cells(CInt(keyColumnArray(ck_Col))).Value, CInt(maxLen(ck_Col))) & wRowText(ck_Row)
                End If

            Next
        Next

        'ソート実行
        Array.Sort(wRowText)

        'ソート降順
        If Chk_Sort_DESC.Checked = True Then
            Array.Reverse(wRowText)
        End If

        '三順目処理：列の分離
        '一行目から最終行（計算のための空行）の手前まで繰り返し処理
        For ck_Row = 0 To DataGridView1.RowCount - 1 - 1
            ProgressDLG.ProgressBar1.Value = ((DataGridView1.RowCount - 1) * 3) + ck_Row

            'ダミー列を除く全列に戻す
            For ck_Col = 0 To DataGridView1.ColumnCount - 2
                ' Element 0 of the split is the key prefix before the first SortDLMT, so field
                ' ck_Col is element ck_Col + 1.
                DataGridView1.Rows(ck_Row).Cells(ck_Col).Value = Split(wRowText(ck_Row), SortDLMT)(ck_Col + 1)
            Next
        Next

        ProgressDLG.CloseRTN()
        lbl_Msg.Text = "ソート完了"
        StatusStrip1.Refresh()

    End Sub

    Private Sub btn_Sort_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles btn_Sort_Cancel.Click
        DataGridView1.Enabled = True
        Panel_Sort.Visible = False
    End Sub

    Private Sub btn_SortSelKey_ADD_Click(sender As System.Object, e As System.EventArgs) Handles btn_SortSelKey_ADD.Click
        ' The header text goes to the visible list and the column index to the parallel index list
        ' at the same position; a column may be added more than once.
        For ck As Integer = 0 To ListBox_Sort.SelectedItems.Count - 1
            ListBox_SortSelKey.Items.Add(ListBox_Sort.Items.Item(ListBox_Sort.SelectedIndices(ck)))
            ListBox_SortSelKey_Index.Items.Add(ListBox_Sort.SelectedIndices(ck))
        Next
        ListBox_Sort.ClearSelected()

    End Sub

    Private Sub btn_SortSelKey_DEL_Click(sender As System.Object, e As System.EventArgs) Handles btn_SortSelKey_DEL.Click
        '選択数分指定して削除（逆順）
        For ck As Integer = ListBox_SortSelKey.SelectedItems.Count - 1 To 0 Step -1
            ListBox_SortSelKey_Index.Items.RemoveAt(ListBox_SortSelKey.SelectedIndices(ck))
            ListBox_SortSelKey.Items.RemoveAt(ListBox_SortSelKey.SelectedIndices(ck))
        Next

    End Sub
    ''' <summary>
    ''' Writes the clipboard's tab-separated lines into the grid from the current cell's row and
    ''' from column SelCol rightwards, one line per row, adding rows at the new row.
    ''' </summary>
    Private Sub paste()
        ' クリップボードにデータがある場合
        Dim actRow As Integer = 0
        Dim SelLine As Boolean = False
        If DataGridView1.CurrentCell Is Nothing Then
            Return
        End If
        actRow = DataGridView1.CurrentCell.RowIndex
        Dim ClipText As String
        ClipText = Clipboard.GetText()

        '列が選択された場合、先頭行（見出し）を読み飛ばす
        If SelRow = -1 Then
            SelLine = True
        End If

        If Not String.IsNullOrEmpty(ClipText) Then
            Dim cVal As String
            Dim ck1 As Integer

            ' Windowsの改行コードをLFに置換する。
            ClipText = ClipText.Replace(vbCrLf, vbLf)
            ' Macの改行コードをLFに置換する。
            ClipText = ClipText.Replace(vbCr, vbLf)
            ' 改行コードで分割する。
            Dim lines As String() = ClipText.TrimEnd(vbLf).Split(vbLf)


            Dim row As DataGridViewRow
            Dim LineFields() As String
            Dim newcolumn As Integer

            ' 1行ずつ処理する。
            For Each cVal In lines
                If SelLine = True Then
                    SelLine = False
                Else
                    ' When the row reached is the new row, Rows.Add adds a row before it, so
                    ' pasting always writes to a real row.
                    If DataGridView1.RowCount <= actRow + 1 Then
                        DataGridView1.Rows.Add()
                    End If

                    LineFields = cVal.Split(vbTab)
                    row = DataGridView1.Rows(actRow)
                    ' For a row selection SelCol is -1, so the first field is skipped and the
                    ' second lands in column 0, which drops the row header text the grid puts
                    ' first when copying rows. Example: "1\tb\tc" puts b in column 0 and c in
                    ' column 1.
                    newcolumn = SelCol
                    '入れるデータの配列から現在のセルの位置から右へ順番に配置していく
                    For ck1 = 0 To LineFields.Count - 1
                        ' Fields that would reach EndDummyCol or beyond are dropped.
                        If DataGridView1.Columns.Count - 1 <= newcolumn + ck1 Then Exit For
                        If newcolumn + ck1 >= 0 Then
                            ' Tag grows to the rightmost column written, so a variable-length row
                            ' saves the pasted fields.
                            If row.Tag < newcolumn + ck1 Then row.Tag = newcolumn + ck1
                            '行にあるセルにデータを設定
                            row.Cells(newcolumn + ck1).Value = LineFields(ck1)
                        End If
                    Next
                    actRow = actRow + 1
                    If DataGridView1.RowCount <= actRow Then
                        Exit For
                    End If
                End If
            Next

        End If


    End Sub


    Private Sub btn_Edit_Click(sender As System.Object, e As System.EventArgs) Handles btn_Edit.Click
        If DataGridView1.RowCount <= 0 Then Exit Sub

        ' Edit works only on a whole-column selection of a data column.
        If SelCol >= 0 And SelCol <= DataGridView1.ColumnCount - 2 And SelRow = -1 Then
        Else
            Exit Sub
        End If

        CELL_EF_OFF()

        Dim wSelList As String = ""
        '編集中に選択範囲を変えられてしまうのを防ぐため、ボタンを押した時点で列一覧を保持する
        For sl As Integer = 0 To DataGridView1.ColumnCount - 2
            If DataGridView1.Columns(sl).Selected = True Then
                wSelList = wSelList & sl.ToString & ","
            End If
        Next
        ' Drops the trailing comma: "0,2," becomes "0,2", then {"0", "2"}.
        wSelList = Strings.Left(wSelList, wSelList.Length - 1)
        SelColLst = Split(wSelList, ",")

        SubEdit.ShowDialog()

    End Sub

    ''' <summary>
    ''' In a variable-length file, typing into an empty cell to the right of the row's last field
    ''' asks first. Yes moves Tag to that column; No cancels and keeps the cell in edit. Example:
    ''' Tag 2, text typed in column 4 and confirmed gives Tag 4, so Save writes 5 fields with column
    ''' 3 empty. The filter row is left out.
    ''' </summary>
    Private Sub DataGridView1_CellValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridView1.CellValidating

        If vLenFLG = True Then
            If DataGridView1.Rows(e.RowIndex).Cells(0).GetType Is GetType(DataGridViewComboBoxCell) Then
            Else
                If CInt(DataGridView1.Rows(e.RowIndex).Tag) < e.ColumnIndex Then
                    If DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value Is Nothing Then
                        If e.FormattedValue <> "" Then
                            If MsgBox("このセルに値を追加しますか？" & vbCrLf & "※可変長レコードです。", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "確認") = MsgBoxResult.Yes Then
                                DataGridView1.Rows(e.RowIndex).Tag = e.ColumnIndex
                            Else
                                e.Cancel = True
                            End If
                        End If
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        ' Pastes at the current cell, using SelRow and SelCol as recorded by SelColRow.
        If e.KeyCode = Keys.V And e.Control = True Then
            Call paste()
        End If
        ' Mono's grid has no Ctrl+C of its own: the selection is copied in ClipboardCopyMode here.
        If e.KeyCode = Keys.C And e.Control = True Then
            ' GetClipboardContent follows the ClipboardCopyMode set by CellMouseDown for the last
            ' header or cell clicked.
            Dim Content As DataObject = DataGridView1.GetClipboardContent()
            If Content IsNot Nothing Then Clipboard.SetDataObject(Content)
        End If
        Key_CTRL = e.Control
    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        ' Mono also begins an edit on a key's release, where .NET does so on a press only (the
        ' release of a key that began an edit goes to the edit box): such an edit is cancelled, so
        ' letting go of Ctrl before V or 0 does not open the cell.
        If DataGridView1.IsCurrentCellInEditMode Then DataGridView1.CancelEdit()
        ' The grid's own Ctrl+0 puts DBNull.Value in the cell, which Save, Find and the filter read
        ' as a String: the cell is left empty instead, as a cleared one is.
        If IsDBNull(DataGridView1.CurrentCell?.Value) Then DataGridView1.CurrentCell.Value = Nothing
        ' Ctrl+0 on a row's last field removes that field: Tag 3 at column 3 becomes Tag 2 and the
        ' cell is emptied, so Save writes one field fewer. Column 0 is never removed, so each row
        ' keeps at least one field.
        If vLenFLG = True Then
            If SelCol <> -1 And SelRow <> -1 Then
                'CtrlD0の操作であれば調査
                If e.Control = True And e.KeyCode = Keys.D0 Then
                    '選択位置が有効フィールドの末尾であれば処理
                    If DataGridView1.Rows(SelRow).Tag = SelCol Then
                        '二列目以降の操作であれば、有効フィールドから１を引いてデータを消去する
                        If SelCol > 0 Then
                            DataGridView1.Rows(SelRow).Tag = SelCol - 1
                            DataGridView1.Rows(SelRow).Cells(SelCol).Value = Nothing
                        End If
                    End If
                End If

            End If
        End If
        Key_CTRL = e.Control
    End Sub

    Private Sub DataGridView1_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles DataGridView1.CellPainting
        '行番号を表示するCellにおいて行番号を描画します。
        Dim Plus_FLG As Integer = 0
        '　ComboBox判定
        If DataGridView1.Rows(0).Cells(0).GetType Is GetType(DataGridViewComboBoxCell) Then
            Plus_FLG = 1
        End If

        '行番号を表示する列のCellであるかを判断。
        If e.ColumnIndex < 0 And e.RowIndex >= (0 + Plus_FLG) Then
            ' The new row gets no number and is painted by the grid as usual.
            If e.RowIndex < DataGridView1.RowCount - 1 Then
                'Cellを描画する
                e.Paint(e.ClipBounds, DataGridViewPaintParts.All)

                '行番号の描画矩形を決定
                Dim rect As Rectangle = e.CellBounds
                'Rectangleに文字を書いたときに表示する余計な余白部分を取り除く
                rect.Inflate(-2, -2)

                '行番号を表示する
                TextRenderer.DrawText(e.Graphics, (e.RowIndex + 1 - Plus_FLG).ToString(), _
                                      e.CellStyle.Font, rect, e.CellStyle.ForeColor, _
                                      TextFormatFlags.Right Or TextFormatFlags.VerticalCenter)
                ' The header is painted fully before the number is drawn, and Handled stops the
                ' grid from painting over it.
                e.Handled = True

            End If
        End If


        If e.ColumnIndex < 0 And e.RowIndex >= 0 Then
            ' Each header cell gets the context menu as it is painted; CellMouseUp shows the menu
            ' through this property.
            DataGridView1.Rows(e.RowIndex).HeaderCell.ContextMenuStrip = ContextMenu_RowEdit
        End If

        If e.ColumnIndex >= 0 And e.RowIndex = -1 Then
            DataGridView1.Columns(e.ColumnIndex).HeaderCell.ContextMenuStrip = ContextMenu_RowEdit
        End If


    End Sub
    Private Sub DataGridView1_CellMouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseUp

        ' Only right-clicks on row or column headers open the menu. Its second item is disabled on
        ' the new row and on EndDummyCol.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If e.ColumnIndex = -1 And e.RowIndex <> -1 Then
                SelRow = e.RowIndex
                SelCol = e.ColumnIndex
                If e.RowIndex = DataGridView1.RowCount - 1 Then
                    ContextMenu_RowEdit.Items(1).Enabled = False
                Else
                    ContextMenu_RowEdit.Items(1).Enabled = True
                End If
                ' Show without a position opens the menu at the Location that MouseUp set from the
                ' cursor.
                DataGridView1.Rows(SelRow).HeaderCell.ContextMenuStrip.Show()
            End If

            If e.ColumnIndex <> -1 And e.RowIndex = -1 Then
                SelRow = e.RowIndex
                SelCol = e.ColumnIndex
                If e.ColumnIndex = DataGridView1.ColumnCount - 1 Then
                    ContextMenu_RowEdit.Items(1).Enabled = False
                Else
                    ContextMenu_RowEdit.Items(1).Enabled = True
                End If
                DataGridView1.Columns(SelCol).HeaderCell.ContextMenuStrip.Show()
            End If
        End If
    End Sub

    Private Sub 挿入ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 挿入ToolStripMenuItem.Click
        Try
            If SelRow = -1 Then
                Dim NewCol As New DataGridViewTextBoxColumn
                NewCol.SortMode = DataGridViewColumnSortMode.NotSortable
                NewCol.Name = "NewCol" & NewColNumber.ToString
                NewCol.HeaderText = NewCol.Name
                NewColNumber = NewColNumber + 1
                ' The new column is inserted at SelCol, so the selected column and those after it
                ' move one to the right.
                DataGridView1.Columns.Insert(SelCol, NewCol)
                ' A row whose last field moved right of the new column keeps it.
                If vLenFLG = True Then
                    ' Example: Tag 3 with a column inserted at 2 becomes Tag 4; with one inserted
                    ' at 5 it stays 3.
                    For c1 = 0 To DataGridView1.RowCount - 2
                        If CInt(DataGridView1.Rows(c1).Tag) >= SelCol Then DataGridView1.Rows(c1).Tag = DataGridView1.Rows(c1).Tag + 1
                    Next
                End If
            Else
                ' A row selection inserts an empty row above the selected row; the new row has no
                ' Tag.
                DataGridView1.Rows.Insert(SelRow)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "確認")
        End Try

    End Sub


    Private Sub 削除ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 削除ToolStripMenuItem.Click


        Try
            If SelRow = -1 Then
                ' Columns are removed from right to left so the indices still to be checked do not
                ' move.
                For ck_SelCol As Integer = DataGridView1.ColumnCount - 1 To 0 Step -1
                    If DataGridView1.Columns(ck_SelCol).Selected = True Then
                        DataGridView1.Columns.RemoveAt(ck_SelCol)

                        If vLenFLG = True Then
                            For c1 = 0 To DataGridView1.RowCount - 2
                                ' After each removal, a row whose last-field cell is now empty has
                                ' its Tag lowered by one.
                                If DataGridView1.Rows(c1).Cells(CInt(DataGridView1.Rows(c1).Tag)).Value Is Nothing Then
                                    DataGridView1.Rows(c1).Tag = DataGridView1.Rows(c1).Tag - 1
                                End If
                            Next


                        End If


                    End If
                Next
            End If
            If SelCol = -1 Then
                ' Rows are removed from the bottom up for the same reason; an error such as
                ' removing the new row is shown in the message box below.
                For ck_SelROW As Integer = DataGridView1.RowCount - 1 To 0 Step -1
                    If DataGridView1.Rows(ck_SelROW).Selected = True Then DataGridView1.Rows.RemoveAt(ck_SelROW)
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "確認")

        End Try
    End Sub
    ''' <summary>
    ''' Searches cell text for the given string, from the cell after the current one when a single
    ''' cell or everything is selected, in the row when a row is selected, or down the column when a
    ''' column is selected. A found cell is scrolled into view and selected.
    ''' </summary>
    Private Sub FindString(ByVal wFindSTR As String)
        Dim ck1 As Integer
        Dim ck2 As Integer
        Dim FoundFLG As Boolean = False

        '全体を選択している場合（初回も含む）またはセルを選択している場合
        If SelCol = -1 And SelRow = -1 Or SelCol <> -1 And SelRow <> -1 Then

            Dim LCm1 As Integer
            Dim LCm2 As Integer
            ' The search starts at the next cell: after the last data column it moves to column 0
            ' of the next row, and after the last data row back to row 0. Example: SelRow 5 on the
            ' last data column starts at row 6, column 0.
            If SelCol <> -1 And SelRow <> -1 Then
                LCm2 = SelRow
                '連続検索での次検索位置指定
                If SelCol <= DataGridView1.ColumnCount - 2 Then
                    LCm1 = SelCol + 1
                Else
                    '列の最後まで来たら一行進める
                    LCm1 = 0
                    If (SelRow <= DataGridView1.RowCount - 2) Then
                        LCm2 = SelRow + 1
                    Else
                        '行はずっと最終行のままなので０に戻す
                        LCm2 = 0
                    End If
                End If

            Else
                LCm2 = 0
                LCm1 = 0
            End If

            ' Rows run to the last data row and columns to the last data column; LCm1 returns to 0
            ' after the first row so later rows are searched whole.
            For ck2 = LCm2 To DataGridView1.RowCount - 2
                For ck1 = LCm1 To DataGridView1.ColumnCount - 2
                    '文字が見つかれば終了する
                    If InStr(DataGridView1.Rows(ck2).Cells(ck1).Value, wFindSTR) Then

                        DataGridView1.FirstDisplayedCell = DataGridView1.Rows(ck2).Cells(ck1)
                        DataGridView1.ClearSelection()
                        DataGridView1.Rows(ck2).Cells(ck1).Selected = True
                        FoundFLG = True
                        GoTo RTN
                    End If
                Next
                LCm1 = 0
            Next

            '下まで行ったら選択行の前まで

            For ck2 = 0 To SelRow
                ' Rows above the starting row are searched whole; the starting row up to SelCol.
                For ck1 = 0 To If(ck2 < SelRow, DataGridView1.ColumnCount - 2, SelCol)
                    If InStr(DataGridView1.Rows(ck2).Cells(ck1).Value, wFindSTR) Then
                        DataGridView1.FirstDisplayedCell = DataGridView1.Rows(ck2).Cells(ck1)
                        DataGridView1.ClearSelection()
                        DataGridView1.Rows(ck2).Cells(ck1).Selected = True
                        FoundFLG = True
                        GoTo RTN
                    End If
                Next
            Next

        Else
            '行が選択されている場合
            If SelCol = -1 Then
                ck2 = SelRow
                For ck1 = 0 To DataGridView1.ColumnCount - 2
                    If InStr(DataGridView1.Rows(ck2).Cells(ck1).Value, wFindSTR) Then
                        DataGridView1.FirstDisplayedCell = DataGridView1.Rows(ck2).Cells(ck1)
                        DataGridView1.ClearSelection()
                        DataGridView1.Rows(ck2).Cells(ck1).Selected = True
                        FoundFLG = True
                        Exit For
                    End If
                Next
            Else
                '列が選択されている場合
                ck1 = SelCol
                For ck2 = 0 To DataGridView1.RowCount - 2
                    If InStr(DataGridView1.Rows(ck2).Cells(ck1).Value, wFindSTR) Then
                        DataGridView1.FirstDisplayedCell = DataGridView1.Rows(ck2).Cells(ck1)
                        DataGridView1.ClearSelection()
                        DataGridView1.Rows(ck2).Cells(ck1).Selected = True
                        FoundFLG = True
                        Exit For
                    End If
                Next
            End If
        End If

' Selecting the cell raises SelectionChanged, which sets SelRow and SelCol to the current cell;
' these assignments put them on the found cell so the next Find continues after it.
RTN:
        SelCol = ck1
        SelRow = ck2
        If FoundFLG = False Then
            MsgBox("指定された文字列は、" & vbCrLf & "見つかりませんでした。", MsgBoxStyle.Information, "検索結果")
        End If

    End Sub

    Private Sub btn_Find_Click(sender As System.Object, e As System.EventArgs) Handles btn_Find.Click
        ' Removes the filter row first, so row 0 and the row indices searched are data rows.
        CELL_EF_OFF()
        If DataGridView1.RowCount = 0 Then Exit Sub
        Call FindString(txt_Find.Text)

    End Sub

    Private Sub DataGridView1_MouseWheel(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseWheel
        'CtrlキーとMouseWheelの回転で拡大・縮小する

        If (Not e.Delta = 0) And Key_CTRL Then
            If e.Delta < 0 Then
                'e.Delta　＝　マイナスはホイールを手前に引いた時！
                If Val(lbl_Zoom.Text) - 10 >= 10 Then
                    lbl_Zoom.Text = Val(lbl_Zoom.Text) - 10
                End If
            Else
                If Val(lbl_Zoom.Text) + 10 <= 400 Then
                    lbl_Zoom.Text = Val(lbl_Zoom.Text) + 10
                End If
            End If

            Dim Zoom_Per As Single
            Zoom_Per = Val(lbl_Zoom.Text) / 10
            Panel2.Font = New Drawing.Font(Me.Font.FontFamily, Zoom_Per)
            Call ZoomGrid()


        End If

    End Sub

    Private Sub lbl_Zoom_Click(sender As System.Object, e As System.EventArgs) Handles lbl_Zoom.Click
        Dim Zoom_Per As Single
        '100%にする！
        lbl_Zoom.Text = 100
        Zoom_Per = Val(lbl_Zoom.Text) / 10
        Panel2.Font = New Drawing.Font(Panel2.Font.FontFamily, Zoom_Per)
        Call ZoomGrid()
    End Sub

    ''' <summary>
    ''' Mono's grid keeps the cell font and row heights it started with, so the zoomed font of
    ''' Panel2 is handed on to the cells and the rows are made to fit it. Mono draws nothing of a
    ''' line taller than the row less 4 px, and kana come from a taller fallback font, so a line
    ''' of kana and Latin text is measured.
    ''' </summary>
    Private Sub ZoomGrid()
        DataGridView1.DefaultCellStyle.Font = Panel2.Font
        ' The row template covers rows added later, and the loop resizes those that already exist.
        DataGridView1.RowTemplate.Height = TextRenderer.MeasureText("あA", Panel2.Font).Height + 4
        For Each Row As DataGridViewRow In DataGridView1.Rows
            Row.Height = DataGridView1.RowTemplate.Height
        Next
    End Sub

    Private Sub btn_DB_Click(sender As System.Object, e As System.EventArgs) Handles btn_DB.Click
        Dim MSG As String
        ' Looked for in the program's own folder, whatever the current directory.
        If My.Computer.FileSystem.FileExists(Path.Combine(Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location), "DBAccessClass.dll")) = False Then
            MSG = "データベース接続用の外部モジュール「DBAccessClass.dll」がロード出来ませんでした。「CSVEditor_MIRORIO.exe」と同じフォルダに外部モジュールが存在しません。"
            MsgBox(MSG, MsgBoxStyle.Critical, "ERROR")
            Exit Sub
        End If
        ' Removes the filter row and unlocks headers before the dialog opens.
        CELL_EF_OFF()
        Try
            DbAccess.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ERROR")
        End Try
    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        ' A double-click on the tray icon restores a minimized window and brings it forward.
        If Me.WindowState = FormWindowState.Minimized Then Me.WindowState = FormWindowState.Normal
        Me.Activate()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Registers .csv under HKEY_CLASSES_ROOT: the extension points to the ProgID commandName,
    ''' whose shell\open\command runs this program with the quoted path and %1. MainForm_Load then
    ''' receives the file as its first argument. Writing to this root raises an error when the
    ''' process may not write there.
    ''' </summary>
    Private Sub CSVを関連付けるToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CSVを関連付けるToolStripMenuItem.Click
        Dim extension As String = ".csv"
        Dim wCommand As String = """" & Application.ExecutablePath & """ %1"
        Dim commandName As String = My.Application.Info.ProductName & "CSV ファイル(.csv) "
        Dim description As String = My.Application.Info.Description

        Dim key As String = "open"
        Dim shellName As String = My.Application.Info.ProductName & "で開く(&O)"
        Dim iconPath As String = Application.ExecutablePath
        Dim iconIndex As Integer = 0

        Dim KEY1 As Microsoft.Win32.RegistryKey
        Dim SUBKEY As Microsoft.Win32.RegistryKey
        KEY1 = Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(extension)

        KEY1.SetValue("", commandName)
        KEY1.Close()

        'ProgIDに相当するキーを作成
        SUBKEY = Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(commandName)

        SUBKEY.SetValue("", description)

        ' Each key is closed before the next is opened from the root.
        SUBKEY.Close() : SUBKEY = Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(commandName & "\shell\" & key)

        SUBKEY.SetValue("", shellName)

        SUBKEY.Close() : SUBKEY = Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(commandName & "\shell\" & key & "\command")
        SUBKEY.SetValue("", wCommand)
        SUBKEY.Close()

        'DefaultIconキーを作成し、関連付けるアイコンを指定

        Dim KEY3 As Microsoft.Win32.RegistryKey
        KEY3 = Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(commandName & "\DefaultIcon")
        KEY3.SetValue("", iconPath & "," & iconIndex.ToString)
        KEY3.Close()

    End Sub

    Private Sub CSVの関連付けを解除するToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CSVの関連付けを解除するToolStripMenuItem.Click
        Dim extension As String = ".csv"
        ' The ProgID must be built exactly as the one written, trailing space included.
        ' DeleteSubKeyTree throws when the key does not exist, so removing an association that was
        ' never made fails.
        Dim commandName As String = My.Application.Info.ProductName & "CSV ファイル(.csv) "
        Microsoft.Win32.Registry.ClassesRoot.DeleteSubKeyTree(extension)
        Microsoft.Win32.Registry.ClassesRoot.DeleteSubKeyTree(commandName)
    End Sub

    Private Sub 接続設定conを関連付けるToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 接続設定conを関連付けるToolStripMenuItem.Click
        ' Same layout as the .csv association; a .con file opened from the shell reaches
        ' MainForm_Load as its first argument and is passed to LoadCSV like any other file.
        Dim extension As String = ".con"
        Dim wCommand As String = """" & Application.ExecutablePath & """ %1"
        Dim commandName As String = My.Application.Info.ProductName & "接続設定 ファイル(.con) "
        Dim description As String = My.Application.Info.Description

        Dim key As String = "open"
        Dim shellName As String = My.Application.Info.ProductName & "で開く(&O)"
        Dim iconPath As String = Application.ExecutablePath
        Dim iconIndex As Integer = 0

        Dim KEY1 As Microsoft.Win32.RegistryKey
        Dim SUBKEY As Microsoft.Win32.RegistryKey
        KEY1 = Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(extension)

        KEY1.SetValue("", commandName)
        KEY1.Close()

        'ProgIDに相当するキーを作成
        SUBKEY = Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(commandName)

        SUBKEY.SetValue("", description)

        ' Each key is closed before the next is opened from the root.
        SUBKEY.Close() : SUBKEY = Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(commandName & "\shell\" & key)

        SUBKEY.SetValue("", shellName)

        SUBKEY.Close() : SUBKEY = Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(commandName & "\shell\" & key & "\command")
        SUBKEY.SetValue("", wCommand)
        SUBKEY.Close()

        'DefaultIconキーを作成し、関連付けるアイコンを指定

        Dim KEY3 As Microsoft.Win32.RegistryKey
        KEY3 = Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(commandName & "\DefaultIcon")
        KEY3.SetValue("", iconPath & "," & iconIndex.ToString)
        KEY3.Close()

    End Sub

    Private Sub 接続設定conの関連付けを解除するToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 接続設定conの関連付けを解除するToolStripMenuItem.Click
        Dim extension As String = ".con"
        ' Must match the ProgID text written by the .con association, trailing space included.
        Dim commandName As String = My.Application.Info.ProductName & "接続設定 ファイル(.con) "
        Microsoft.Win32.Registry.ClassesRoot.DeleteSubKeyTree(extension)
        Microsoft.Win32.Registry.ClassesRoot.DeleteSubKeyTree(commandName)
    End Sub

    Private Sub バージョン情報ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles バージョン情報ToolStripMenuItem.Click
        SplashScreen1.ShowDialog()
    End Sub

    Private Sub btn_Lock_Click(sender As System.Object, e As System.EventArgs) Handles btn_Lock.Click
        If DataGridView1.RowCount <= 0 Then Exit Sub

        'ロック
        CELL_Lock()

    End Sub

    ''' <summary>
    ''' Toggles the lock. Locking freezes columns 0 to SelCol and rows 0 to SelRow and paints their
    ''' headers red. Example: SelRow 2 and SelCol 1 freeze columns 0-1 and rows 0-2. A column
    ''' selection (SelRow -1) freezes columns only, and with everything selected nothing freezes,
    ''' though Frozen_FLG still becomes True.
    ''' </summary>
    Public Sub CELL_Lock()
        If Frozen_FLG = False Then
            Frozen_FLG = True
            '保存して復元可能に
            Default_Header_BackColor = DataGridView1.Columns(0).HeaderCell.Style.BackColor
            If SelCol <> -1 Then

                Frozen_Col = SelCol
                ' Header colours set through Style are shown only while the grid's visual styles
                ' for headers are off.
                DataGridView1.EnableHeadersVisualStyles = False
                DataGridView1.Columns(Frozen_Col).Frozen = Frozen_FLG
                For ck As Integer = 0 To Frozen_Col
                    DataGridView1.Columns(ck).Frozen = Frozen_FLG
                    DataGridView1.Columns(ck).HeaderCell.Style.BackColor = Color.Red
                Next
            End If

            If SelRow <> -1 Then
                Frozen_Row = SelRow
                DataGridView1.EnableHeadersVisualStyles = False
                DataGridView1.Rows(Frozen_Row).Frozen = Frozen_FLG
                For ck As Integer = 0 To Frozen_Row
                    DataGridView1.Rows(ck).Frozen = Frozen_FLG
                    DataGridView1.Rows(ck).HeaderCell.Style.BackColor = Color.Red
                Next
            End If
        Else
            Frozen_FLG = False
            ' Each frozen column and row is cleared: Mono's grid does not pass Frozen on to the others.
            DataGridView1.Columns(0).Frozen = Frozen_FLG
            DataGridView1.Rows(0).Frozen = Frozen_FLG
            ' When only columns or only rows were locked, the other index is still 0, so this
            ' clears index 0 only.
            For ck As Integer = 0 To Frozen_Col
                DataGridView1.Columns(ck).Frozen = Frozen_FLG
                DataGridView1.Columns(ck).HeaderCell.Style.BackColor = Default_Header_BackColor
            Next
            For ck As Integer = 0 To Frozen_Row
                DataGridView1.Rows(ck).Frozen = Frozen_FLG
                DataGridView1.Rows(ck).HeaderCell.Style.BackColor = Default_Header_BackColor
            Next
            Frozen_Col = 0
            Frozen_Row = 0
            DataGridView1.EnableHeadersVisualStyles = True
        End If
        ' Mono does not repaint the headers when their style changes.
        DataGridView1.Invalidate()
    End Sub

    Private Sub btn_Filter_Click(sender As System.Object, e As System.EventArgs) Handles btn_Filter.Click
        If DataGridView1.RowCount = 0 Then Exit Sub
        Dim NewBox As DataGridViewComboBoxCell
        Dim NewRecord As Boolean
        ' Frozen_FLG is cleared and column 0 and row 0 unfrozen before the filter row goes in at
        ' the top.
        Frozen_FLG = False
        DataGridView1.Columns(0).Frozen = Frozen_FLG
        DataGridView1.Rows(0).Frozen = Frozen_FLG

        'Filterが有効なら無効にして終わる。
        If DataGridView1.Rows(0).Cells(0).GetType Is GetType(DataGridViewComboBoxCell) Then
            Call CELL_EF_OFF()
            Exit Sub
        Else
            ' The inserted row's cells, EndDummyCol's included, become combo boxes listing "" and
            ' each distinct non-empty value of that column from the data rows, the new row left
            ' out. Example: values a, b, a and an empty cell give "", "a", "b".
            DataGridView1.Rows.Insert(0, 1)
            For ck_col As Integer = 0 To DataGridView1.ColumnCount - 1
                DataGridView1.Rows(0).Cells(ck_col) = New DataGridViewComboBoxCell
                NewBox = DataGridView1.Rows(0).Cells(ck_col)
                NewBox.Items.Add("")

                For ck_row As Integer = 1 To DataGridView1.RowCount - 1 - 1
                    NewRecord = True
                    For ck_cmbCount As Integer = 1 To NewBox.Items.Count - 1
                        'Filterの中に同じ文字が入っていればスルー
                        If NewBox.Items(ck_cmbCount) = DataGridView1.Rows(ck_row).Cells(ck_col).Value Then
                            NewRecord = False
                            Exit For
                        End If
                    Next
                    'セルが空白でなければ新しいアイテムとして登録
                    If (NewRecord = True) Then
                        If Not (DataGridView1.Rows(ck_row).Cells(ck_col).Value Is Nothing) Then
                            NewBox.Items.Add(DataGridView1.Rows(ck_row).Cells(ck_col).Value)
                        End If
                    End If
                Next
            Next
        End If

    End Sub

    ''' <summary>
    ''' The order is fixed: the filter row is removed first, then Frozen_FLG is set to True so
    ''' CELL_Lock takes its unlocking branch whatever the lock state.
    ''' </summary>
    Private Sub CELL_EF_OFF()
        If DataGridView1.RowCount = 0 Then Exit Sub

        'ヘッダのロックを解除する処理

        Call Filter_OFF()
        Frozen_FLG = True
        Call CELL_Lock()
    End Sub

    Private Sub Filter_OFF()
        ' Callers check RowCount first, since Rows(0) must exist. After the filter row is removed,
        ' every data row is shown again.
        If DataGridView1.Rows(0).Cells(0).GetType Is GetType(DataGridViewComboBoxCell) Then
            DataGridView1.Rows.RemoveAt(0)
            For ck As Integer = 0 To DataGridView1.RowCount - 1 - 1
                DataGridView1.Rows(ck).Visible = True
            Next
        End If
    End Sub

    Private Sub DataGridView1_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        If DataGridView1.RowCount = 0 Then Exit Sub
        ' Ending an edit on the filter row shows again every data row that contains each non-empty
        ' filter text as a substring, in its column, and hides the rest. Example: filters "a" in
        ' column 0 and "" in column 1 keep "cat" and hide "dog". The new row and EndDummyCol are
        ' not checked.
        If DataGridView1.Rows(0).Cells(0).GetType Is GetType(DataGridViewComboBoxCell) Then
            If e.RowIndex = 0 Then
                DataGridView1.SuspendLayout()
                For ck1 As Integer = 1 To DataGridView1.RowCount - 1 - 1
                    DataGridView1.Rows(ck1).Visible = True
                    Dim ck2Flg As Boolean = False
                    For ck2 As Integer = 0 To DataGridView1.ColumnCount - 1 - 1
                        Dim wStr As String
                        wStr = DataGridView1.Rows(0).Cells(ck2).Value
                        If wStr <> "" Then
                            If InStr(DataGridView1.Rows(ck1).Cells(ck2).Value, wStr) Then
                                ck2Flg = True
                            Else
                                ck2Flg = False
                                Exit For
                            End If
                        Else
                            ck2Flg = True
                        End If
                    Next
                    If ck2Flg = False Then
                        DataGridView1.Rows(ck1).Visible = False
                    End If
                Next
                DataGridView1.ResumeLayout()
            End If
        End If
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' The timer is disabled before the check, so the license check runs only once; the modal
        ' dialog's message loop would otherwise let further ticks through.
        Me.Timer1.Enabled = False

        'ライセンスキーチェック
        If Not frmLicense.CheckLicenseKey() Then
            frmLicense.ShowDialog()
        End If

    End Sub
End Class
