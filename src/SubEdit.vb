' Applies one chosen bulk edit to the cells of the columns selected in MainForm.DataGridView1. The
' edits are zero padding, trimming, space padding, splitting on a delimiter into new columns, text
' replacement, joining selected columns, substrings, custom formatting, adding or removing double
' quotes, case, width and kana conversions, and renaming the header. Load reads MainForm.SelCol
' and MainForm.SelColLst and enables the option buttons from the licence check and the number of
' selected columns, and each option button enables only its own settings panel. btn_OK_Click walks
' each selected column and each row except the grid's last, moving ProgressDLG forward, and every
' early Exit Sub after ProgressDLG.StartRTN calls ProgressDLG.CloseRTN first. The scroll bars and
' their text boxes keep each other in step, and the text boxes are what btn_OK_Click reads.
Imports System.Globalization

Public Class SubEdit

    Private Sub SubEdit_Load(sender As Object, e As EventArgs) Handles Me.Load
        '-- 選択列の列項目名を反映
        Dim wSelCol As Integer = MainForm.SelCol
        txt_bHName.Text = MainForm.DataGridView1.Columns(wSelCol).HeaderText
        ' The new-name box starts as a copy of the current header, so pressing OK on the rename
        ' option without typing writes the same name back.
        txt_aHName.Text = txt_bHName.Text

        ' By default only options 8, 9 and 11 are enabled here, and options 4, 5, 6, 7 and 10 are
        ' enabled only when frmLicense.CheckLicenseKey returns True. Options 1 to 3 are not
        ' touched, so they keep their designer state.
        RadioButton4.Enabled = False
        RadioButton5.Enabled = False
        RadioButton6.Enabled = False
        RadioButton7.Enabled = False
        RadioButton8.Enabled = True
        RadioButton9.Enabled = True
        RadioButton10.Enabled = False
        RadioButton11.Enabled = True
        If frmLicense.CheckLicenseKey() Then
            RadioButton4.Enabled = True
            RadioButton5.Enabled = True
            RadioButton6.Enabled = True
            RadioButton7.Enabled = True
            RadioButton10.Enabled = True
        End If

        ' Splitting (option 4) and renaming (option 11) act on one column, so they are disabled
        ' when several are selected; btn_OK_Click checks the same condition again before acting.
        If MainForm.SelColLst.Count > 1 Then
            RadioButton4.Enabled = False
            RadioButton11.Enabled = False
        End If

        ' Joining (option 6) needs at least two columns. This check runs after the licence step,
        ' so it overrides a licensed enable.
        If MainForm.SelColLst.Count <= 1 Then
            RadioButton6.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Mono centres the dialog on the main window even where that puts it off the screen; .NET
    ''' keeps a centred dialog inside the screen's working area, so it is moved in here.
    ''' </summary>
    Private Sub SubEdit_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim Area As Rectangle = Screen.FromControl(Me).WorkingArea
        ' Each edge is clamped into the working area. For example, with an area 1920 wide and a
        ' dialog 400 wide, Left 1700 becomes Min(1700, 1520) = 1520, and Left -50 becomes Max(0,
        ' -50) = 0.
        Location = New Point(Math.Max(Area.Left, Math.Min(Left, Area.Right - Width)), Math.Max(Area.Top, Math.Min(Top, Area.Bottom - Height)))
    End Sub

    Private Sub HScrollBar1_Scroll(sender As Object, e As ScrollEventArgs) Handles HScrollBar1.Scroll
        ' The bar is read in reverse, so the digit count falls as the thumb moves right. For
        ' example, with Minimum 0 and Maximum 20, NewValue 15 gives 20 - 15 + 0 = 5.
        Dim wCnt As Integer = HScrollBar1.Maximum - e.NewValue + HScrollBar1.Minimum
        ' Left takes that many zeros and gives a mask such as "00000", which btn_OK_Click passes
        ' to Format for zero padding. A count of 0 gives an empty mask, and a count above the
        ' string's length returns the whole string.
        txt_Zero.Text = Microsoft.VisualBasic.Left("00000000000000000000", wCnt)
        Label1.Text = "現在の設定値 " & wCnt.ToString & "桁"
    End Sub

    ''' <summary>
    ''' One handler serves all eleven option buttons. Panel N is enabled exactly when option N is
    ''' checked, so only the settings of the chosen edit can be changed. The handler fires for the
    ''' button turning off and the one turning on, and both calls reach the same result.
    ''' </summary>
    Private Sub RadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged, RadioButton2.CheckedChanged, RadioButton3.CheckedChanged, RadioButton4.CheckedChanged, RadioButton5.CheckedChanged, RadioButton6.CheckedChanged, RadioButton7.CheckedChanged, RadioButton8.CheckedChanged, RadioButton9.CheckedChanged, RadioButton10.CheckedChanged, RadioButton11.CheckedChanged
        If RadioButton1.Checked Then
            Panel1.Enabled = True
        Else
            Panel1.Enabled = False
        End If
        If RadioButton2.Checked Then
            Panel2.Enabled = True
        Else
            Panel2.Enabled = False
        End If
        If RadioButton3.Checked Then
            Panel3.Enabled = True
        Else
            Panel3.Enabled = False
        End If
        If RadioButton4.Checked Then
            Panel4.Enabled = True
        Else
            Panel4.Enabled = False
        End If
        If RadioButton5.Checked Then
            Panel5.Enabled = True
        Else
            Panel5.Enabled = False
        End If
        If RadioButton6.Checked Then
            Panel6.Enabled = True
        Else
            Panel6.Enabled = False
        End If
        If RadioButton7.Checked Then
            Panel7.Enabled = True
        Else
            Panel7.Enabled = False
        End If
        If RadioButton8.Checked Then
            Panel8.Enabled = True
        Else
            Panel8.Enabled = False
        End If
        If RadioButton9.Checked Then
            Panel9.Enabled = True
        Else
            Panel9.Enabled = False
        End If
        If RadioButton10.Checked Then
            Panel10.Enabled = True
        Else
            Panel10.Enabled = False
        End If
        If RadioButton11.Checked Then
            Panel11.Enabled = True
        Else
            Panel11.Enabled = False
        End If
    End Sub

    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        Dim wSelCol As Integer = MainForm.SelCol
        Dim wSTR As String = ""
        ' wMaxGetCol is the highest delimiter count found by the split setup on the first row.
        ' Every later row uses it to know how many cells to clear and fill.
        Dim wMaxGetCol As Integer
        wMaxGetCol = 0
        ' wMaxMode and wErrMsg let the user silence a repeated error. After a Yes answer, a later
        ' exception with the same message is skipped without asking. A different message asks
        ' again and, on Yes, replaces the remembered one.
        Dim wMaxMode As Boolean = False
        Dim wErrMsg As String = ""
        ' wStartTime limits DoEvents to about once per second while split columns are being
        ' inserted.
        Dim wStartTime As Date = Now


        If MsgBox("列の一括編集処理を行いますか？", vbQuestion + vbYesNo, "確認") = vbNo Then Exit Sub
        MainForm.DataGridView1.SelectionMode = DataGridViewSelectionMode.CellSelect
        With MainForm.DataGridView1
            ProgressDLG.ProgressBar1.Maximum = MainForm.SelColLst.Count * .RowCount

            ' From here on, every early return must call ProgressDLG.CloseRTN, as each Exit Sub
            ' below does.
            ProgressDLG.StartRTN(Me)

            ' wSelCol is reassigned to each selected column index in turn. The inner loop ends at
            ' RowCount - 2, so the grid's last row is never edited, although the split setup scans
            ' it.
            For iCol As Integer = 0 To MainForm.SelColLst.Count - 1
                wSelCol = MainForm.SelColLst(iCol)
                For wCnt As Integer = 0 To .RowCount - 2
                    ProgressDLG.ProgressBar1.Value = iCol * .RowCount + wCnt
                    With .Rows(wCnt)
                        ' Each option block below edits this string copy and writes it back to the
                        ' cell. A block that leaves through Exit Try skips its write-back and
                        ' leaves the cell unchanged.
                        Dim wDataCellValue As String = .Cells(wSelCol).Value

                        If RadioButton1.Checked Then
                            Try
                                ' Only text that IsNumeric accepts is padded. For example, "42"
                                ' with mask "00000" becomes "00042", and a number with more digits
                                ' than the mask keeps all of its digits.
                                If IsNumeric(wDataCellValue) Then
                                    wDataCellValue = Format(CDec(wDataCellValue), txt_Zero.Text)
                                    ' With the sign box checked, a non-negative result gains a
                                    ' leading "+", so "00042" becomes "+00042". Negative values
                                    ' already carry "-" from Format.
                                    If CheckBox_FUGOU.Checked Then
                                        If CDec(wDataCellValue) >= 0 Then wDataCellValue = "+" & wDataCellValue
                                    End If
                                    .Cells(wSelCol).Value = wDataCellValue
                                End If
                            Catch ex As Exception
                                If wMaxMode And wErrMsg = ex.Message Then
                                    Exit Try
                                End If
                                If MsgBox("エラーが発生しました。" & vbNewLine & "続行しますか？" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation + vbYesNo, "続行確認") = vbYes Then
                                    wMaxMode = True
                                    wErrMsg = ex.Message
                                Else
                                    ' Answering No stops the whole run. Cells edited before this
                                    ' point keep their new values.
                                    ProgressDLG.CloseRTN()
                                    Exit Sub
                                End If
                            End Try
                        End If ' ゼロ埋め

                        If RadioButton2.Checked Then
                            ' The three trim choices are tested in turn. VB Trim, LTrim and RTrim
                            ' remove spaces only: both sides, leading, or trailing.
                            If Rdib_Trim.Checked Then
                                wDataCellValue = Trim(wDataCellValue)
                            End If
                            If Rdib_LTRIM.Checked Then
                                wDataCellValue = LTrim(wDataCellValue)
                            End If
                            If Rdib_RTRIM.Checked Then
                                wDataCellValue = RTrim(wDataCellValue)
                            End If
                            .Cells(wSelCol).Value = wDataCellValue
                        End If
                        If RadioButton3.Checked Then
                            ' A value longer than the target length is left as it is. For example,
                            ' with length 5, "ab" becomes "   ab" on the left or "ab   " on the
                            ' right, and a cell never filled becomes five spaces.
                            If Len(wDataCellValue) <= CInt(txt_SP_Len.Text) Then
                                If Rdib_LSPACE.Checked Then
                                    wDataCellValue = Microsoft.VisualBasic.Right(Space(CInt(txt_SP_Len.Text)) & wDataCellValue, CInt(txt_SP_Len.Text))
                                End If
                                If Rdib_RSPACE.Checked Then
                                    wDataCellValue = Microsoft.VisualBasic.Left(wDataCellValue & Space(CInt(txt_SP_Len.Text)), CInt(txt_SP_Len.Text))
                                End If
                            End If
                            .Cells(wSelCol).Value = wDataCellValue
                        End If ' --- 空白処理


                        If RadioButton4.Checked Then
                            ' The split setup runs only on the first row. It picks the delimiter,
                            ' requires a single column, and inserts the new columns. wSTR and
                            ' wMaxGetCol keep their values for all later rows.
                            If wCnt = 0 Then
                                If Rdib_DLMT_1.Checked Then
                                    wSTR = ","
                                End If
                                If Rdib_DLMT_2.Checked Then
                                    wSTR = "."
                                End If
                                If Rdib_DLMT_3.Checked Then
                                    wSTR = vbTab
                                End If
                                If Rdib_DLMT_4.Checked Then
                                    wSTR = " "
                                End If
                                If Rdib_DLMT_5.Checked Then
                                    wSTR = txt_DLM.Text
                                    If wSTR = "" Then
                                        MsgBox("区切り文字が指定されていません。", MsgBoxStyle.Exclamation, "確認")
                                        ProgressDLG.CloseRTN()
                                        Exit Sub
                                    End If
                                End If
                                '-- 分解処理
                                If MainForm.SelColLst.Count > 1 Then
                                    MsgBox("単一の列を選択してください。", MsgBoxStyle.Exclamation, "確認")
                                    ProgressDLG.CloseRTN()
                                    Exit Sub
                                End If
                                Dim nCnt As Integer, a As Integer
                                For a = 0 To MainForm.DataGridView1.RowCount - 1
                                    ' Every row, including the last, is scanned for the most
                                    ' delimiters in one cell. inStrCount("a,b,c", ",") is 2, so
                                    ' two columns are added to hold the second and third pieces.
                                    nCnt = inStrCount(MainForm.DataGridView1.Rows(a).Cells(wSelCol).Value, wSTR)
                                    If wMaxGetCol < nCnt Then wMaxGetCol = nCnt
                                Next

                                ' When no row contains the delimiter there is nothing to split, so
                                ' the run stops without changing the grid.
                                If wMaxGetCol > 0 Then
                                    For iW As Integer = 1 To wMaxGetCol
                                        Dim wNewColumn As New DataGridViewTextBoxColumn
                                        wNewColumn.SortMode = DataGridViewColumnSortMode.NotSortable
                                        ' Names come from the shared counter
                                        ' MainForm.NewColNumber, which is advanced after each use,
                                        ' so new columns get distinct names across runs. Inserting
                                        ' at wSelCol + iW places them in order to the right of the
                                        ' source column.
                                        wNewColumn.Name = "NewCol" & MainForm.NewColNumber.ToString
                                        MainForm.NewColNumber += 1
                                        wNewColumn.HeaderText = wNewColumn.Name
                                        MainForm.DataGridView1.Columns.Insert(wSelCol + iW, wNewColumn)
                                        ' DoEvents runs at most about once a second here, so the
                                        ' window can repaint during a long series of inserts
                                        ' without pumping messages on every column.
                                        If DateAdd(DateInterval.Second, 1, wStartTime) < Now Then
                                            wStartTime = Now
                                            My.Application.DoEvents()
                                        End If
                                    Next
                                Else
                                    MsgBox("追加される列はありませんでした。", MsgBoxStyle.Exclamation, "確認")
                                    ProgressDLG.CloseRTN()
                                    Exit Sub
                                End If
                            End If

                            For iGet As Integer = 0 To wMaxGetCol - 1
                                ' This clears the source cell and the wMaxGetCol - 1 cells to its
                                ' right before the pieces are written.
                                .Cells(wSelCol + iGet).Value = ""
                            Next

                            Try
                                ' Piece ii goes into column wSelCol + ii. For example, with two
                                ' new columns, "a,b,c" puts "a", "b" and "c" into the source and
                                ' the two new cells, and a row with fewer pieces fills fewer
                                ' cells.
                                Dim ary As String() = Split(wDataCellValue, wSTR)
                                For ii As Integer = 0 To ary.Count - 1
                                    .Cells(wSelCol + ii).Value = ary(ii)
                                Next ii
                                wDataCellValue = ary(0)
                            Catch ex As Exception
                                .Cells(wSelCol).Value = wDataCellValue
                            End Try
                            .Cells(wSelCol).Value = wDataCellValue
                        End If '-- 区切り位置で列追加

                        If (RadioButton5.Checked) Then
                            '-- 文字列置換え
                            If txt_FindSTR.Text <> "" Then
                                wDataCellValue = Replace(wDataCellValue, txt_FindSTR.Text, txt_ChngSTR.Text)
                            End If
                            If CheckBox_FindSTR_ck1.Checked Then
                                wDataCellValue = Replace(wDataCellValue, MainForm.CRLF_CODE, txt_ChngSTR.Text)
                            End If
                            If CheckBox_FindSTR_ck2.Checked Then
                                wDataCellValue = Replace(wDataCellValue, vbTab, txt_ChngSTR.Text)
                            End If
                            .Cells(wSelCol).Value = wDataCellValue
                        End If '' --- 文字列置換え
                        '--- 複数列の選択時のみ動作


                        If RadioButton6.Checked Then

                            ' Joining with a separator (Rdib_CellCombineA) needs a non-empty
                            ' separator, and any join needs at least two selected columns.
                            If Rdib_CellCombineA.Checked AndAlso txt_Combine_STR.Text = "" Then
                                MsgBox("結合文字が指定されていません。", MsgBoxStyle.Exclamation, "確認")
                                ProgressDLG.CloseRTN()
                                Exit Sub
                            End If
                            If MainForm.SelColLst.Count < 2 Then
                                MsgBox("結合する列が選択されていません。", MsgBoxStyle.Exclamation, "確認")
                                ProgressDLG.CloseRTN()
                                Exit Sub
                            End If
                            ' When only two columns are selected and the last of them is the
                            ' grid's final column, there is nothing to join. The loops below also
                            ' never join or remove a column at the final index.
                            If MainForm.SelColLst.Count <= 2 And CInt(MainForm.SelColLst(MainForm.SelColLst.Count - 1)) = MainForm.DataGridView1.ColumnCount - 1 Then
                                MsgBox("結合する列が選択されていません。", MsgBoxStyle.Exclamation, "確認")
                                ProgressDLG.CloseRTN()
                                Exit Sub
                            End If

                            '' すでに上のセルで結合している場合、処理を終了
                            If .Cells(CInt(MainForm.SelColLst(1))).Value Is Nothing Then
                            Else
                                If Rdib_CellCombineA.Checked Then
                                    ' For example, "A", "B" and "C" with separator "-" give
                                    ' "A-B-C", and without a separator they give "ABC".
                                    wDataCellValue = wDataCellValue & txt_Combine_STR.Text & .Cells(CInt(MainForm.SelColLst(1))).Value
                                Else
                                    wDataCellValue = wDataCellValue & .Cells(CInt(MainForm.SelColLst(1))).Value
                                End If
                                MainForm.DataGridView1.Rows(wCnt).Tag -= 1
                            End If
                            ' The third and later selected columns are appended the same way,
                            ' skipping Nothing cells and the grid's final column.
                            For icc As Integer = 2 To MainForm.SelColLst.Count - 1
                                If .Cells(CInt(MainForm.SelColLst(icc))).Value Is Nothing Then
                                Else
                                    If CInt(MainForm.SelColLst(icc)) = MainForm.DataGridView1.ColumnCount - 1 Then
                                        '' 追加列指定ならば以降処理を行わない
                                    Else
                                        If Rdib_CellCombineA.Checked Then
                                            wDataCellValue = wDataCellValue & txt_Combine_STR.Text & .Cells(CInt(MainForm.SelColLst(icc))).Value
                                        Else
                                            wDataCellValue = wDataCellValue & .Cells(CInt(MainForm.SelColLst(icc))).Value
                                        End If
                                        MainForm.DataGridView1.Rows(wCnt).Tag -= 1
                                    End If
                                End If
                            Next
                            .Cells(wSelCol).Value = wDataCellValue
                            '' マーク項目は最後の行の処理時に削除。
                            If .Cells(wSelCol).RowIndex = MainForm.DataGridView1.RowCount - 2 Then
                                For icc As Integer = MainForm.SelColLst.Count - 1 To 1 Step -1
                                    If CInt(MainForm.SelColLst(icc)) = MainForm.DataGridView1.ColumnCount - 1 Then
                                    Else
                                        MainForm.DataGridView1.Columns.RemoveAt(CInt(MainForm.SelColLst(icc)))
                                    End If
                                Next
                                ' Setting iCol past the end and leaving the row loop ends the
                                ' outer loop as well. Joining therefore runs only while wSelCol is
                                ' the first selected column.
                                iCol = MainForm.SelColLst.Count
                                Exit For
                            End If
                        End If

                        If RadioButton7.Checked Then

                            ' Mid is 1-based. For example, Mid("abcdef", 2, 3) is "bcd", and a
                            ' start past the end of the text gives an empty string.
                            .Cells(wSelCol).Value = Mid(wDataCellValue, CInt(txt_Mid_Start.Text), CInt(txt_Mid_Len.Text))
                        End If '' --- 文字列トリミング


                        If RadioButton8.Checked Then
                            Try
                                If Rdib_FMT_Date.Checked Then
                                    If IsDate(wDataCellValue) Then
                                        ' A format that begins with "g" is applied through a ja-JP
                                        ' culture whose calendar is JapaneseCalendar, so era-based
                                        ' specifiers use the Japanese era. An empty format box
                                        ' makes Text(0) raise, and that error reaches the Catch
                                        ' below like any other.
                                        If CStr(txt_Format.Text(0)) = "g" Then
                                            Dim jpCalendar As New CultureInfo("ja-JP", True)
                                            jpCalendar.DateTimeFormat.Calendar = New System.Globalization.JapaneseCalendar()
                                            wDataCellValue = (CDate(wDataCellValue)).ToString(txt_Format.Text, jpCalendar)
                                        Else
                                            wDataCellValue = Format(CDate(wDataCellValue), txt_Format.Text)
                                        End If
                                    Else
                                        ' Text that is not a date, or not numeric for the number
                                        ' option, leaves through Exit Try, so the cell keeps its
                                        ' original value.
                                        Exit Try
                                    End If
                                End If
                                If Rdib_FMT_String.Checked Then
                                    wDataCellValue = Format(wDataCellValue, txt_Format.Text)
                                End If
                                If Rdib_FMT_NUMBER.Checked Then
                                    If IsNumeric(wDataCellValue) Then
                                        wDataCellValue = Format(CDec(wDataCellValue), txt_Format.Text)
                                    Else
                                        Exit Try
                                    End If
                                End If
                                .Cells(wSelCol).Value = wDataCellValue
                            Catch ex As Exception
                                ' As in the other Catch blocks, a repeat of an error the user
                                ' already chose to continue past is skipped without asking.
                                If wMaxMode And wErrMsg = ex.Message Then
                                    Exit Try
                                End If
                                If MsgBox("エラーが発生しました。" & vbNewLine & "続行しますか？" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation + vbYesNo, "続行確認") = vbYes Then
                                    wMaxMode = True
                                    wErrMsg = ex.Message
                                Else
                                    ProgressDLG.CloseRTN()
                                    Exit Sub
                                End If
                            End Try
                        End If '' --- 高度なフォーマット


                        If RadioButton9.Checked Then
                            If Rdib_DBCT_OFF.Checked Then
                                '外す。
                                If Microsoft.VisualBasic.Left(wDataCellValue, 1) = ControlChars.Quote Then
                                    wDataCellValue = Microsoft.VisualBasic.Right(wDataCellValue, wDataCellValue.Length - 1)
                                End If
                                If Microsoft.VisualBasic.Right(wDataCellValue, 1) = ControlChars.Quote Then
                                    wDataCellValue = Microsoft.VisualBasic.Left(wDataCellValue, wDataCellValue.Length - 1)
                                End If
                            End If

                            If Rdib_DBCT_ON.Checked Then
                                '外した状態「"」で囲んであればそのまま
                                '外した状態であれば「"」で囲む。
                                If Microsoft.VisualBasic.Left(wDataCellValue, 1) = ControlChars.Quote Then
                                Else : wDataCellValue = ControlChars.Quote & wDataCellValue
                                End If
                                If Microsoft.VisualBasic.Right(wDataCellValue, 1) = ControlChars.Quote Then
                                Else : wDataCellValue = wDataCellValue & ControlChars.Quote
                                End If
                            End If
                            .Cells(wSelCol).Value = wDataCellValue
                        End If
                        If RadioButton10.Checked Then
                            If Rdib_UCase.Checked Then
                                wDataCellValue = StrConv(wDataCellValue, VbStrConv.Uppercase)
                            End If
                            If Rdib_LCase.Checked Then
                                wDataCellValue = StrConv(wDataCellValue, VbStrConv.Lowercase)
                            End If
                            If Rdib_Wide.Checked Then
                                wDataCellValue = StrConv(wDataCellValue, VbStrConv.Wide)
                            End If
                            If Rdib_Narrow.Checked Then
                                wDataCellValue = StrConv(wDataCellValue, VbStrConv.Narrow)
                            End If
                            If Rdib_Hiragana.Checked Then
                                wDataCellValue = StrConv(wDataCellValue, VbStrConv.Hiragana)
                            End If
                            If Rdib_Katakana.Checked Then
                                wDataCellValue = StrConv(wDataCellValue, VbStrConv.Katakana)
                            End If
                            If Rdib_ProperCase.Checked Then
                                wDataCellValue = StrConv(wDataCellValue, VbStrConv.ProperCase)
                            End If
                            If Rdib_CDEC.Checked Then
                                Try
                                    If IsNumeric(wDataCellValue) Then
                                        ' Format with mask "0" rounds to a whole number, e.g.
                                        ' "12.7" becomes "13". Non-numeric text is left alone.
                                        wDataCellValue = Format(CDec(wDataCellValue), "0")
                                    End If
                                Catch ex As Exception
                                    If wMaxMode And wErrMsg = ex.Message Then
                                        Exit Try
                                    End If
                                    If MsgBox("エラーが発生しました。" & vbNewLine & "続行しますか？" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation + vbYesNo, "続行確認") = vbYes Then
                                        wMaxMode = True
                                        wErrMsg = ex.Message
                                    Else
                                        ProgressDLG.CloseRTN()
                                        Exit Sub
                                    End If
                                End Try
                            End If
                            If Rdib_YMD.Checked Then
                                Try
                                    If IsDate(wDataCellValue) Then
                                        wDataCellValue = Format(CDate(wDataCellValue), "yyyy/MM/dd")
                                    End If
                                Catch ex As Exception
                                    If wMaxMode And wErrMsg = ex.Message Then
                                        Exit Try
                                    End If
                                    If MsgBox("エラーが発生しました。" & vbNewLine & "続行しますか？" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation + vbYesNo, "続行確認") = vbYes Then
                                        wMaxMode = True
                                        wErrMsg = ex.Message
                                    Else
                                        ProgressDLG.CloseRTN()
                                        Exit Sub
                                    End If
                                End Try
                            End If
                            If Rdib_YMD_Hms.Checked Then
                                Try
                                    If IsDate(wDataCellValue) Then
                                        wDataCellValue = Format(CDate(wDataCellValue), "yyyy/MM/dd HH:mm:ss")
                                    End If
                                Catch ex As Exception
                                    If wMaxMode And wErrMsg = ex.Message Then
                                        Exit Try
                                    End If
                                    If MsgBox("エラーが発生しました。" & vbNewLine & "続行しますか？" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation + vbYesNo, "続行確認") = vbYes Then
                                        wMaxMode = True
                                        wErrMsg = ex.Message
                                    Else
                                        ProgressDLG.CloseRTN()
                                        Exit Sub
                                    End If
                                End Try
                            End If
                            If Rdib_Hms.Checked Then
                                Try
                                    If IsDate(wDataCellValue) Then
                                        wDataCellValue = Format(CDate(wDataCellValue), "HH:mm:ss")
                                    End If
                                Catch ex As Exception
                                    If wMaxMode And wErrMsg = ex.Message Then
                                        Exit Try
                                    End If
                                    If MsgBox("エラーが発生しました。" & vbNewLine & "続行しますか？" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation + vbYesNo, "続行確認") = vbYes Then
                                        wMaxMode = True
                                        wErrMsg = ex.Message
                                    Else
                                        ProgressDLG.CloseRTN()
                                        Exit Sub
                                    End If
                                End Try
                            End If
                            .Cells(wSelCol).Value = wDataCellValue
                        End If '' --- 各種コンバート

                        If RadioButton11.Checked Then
                            ' Renaming needs a single selected column and a non-empty name. It
                            ' sets the header once and then ends both loops, so no cell is
                            ' touched.
                            If MainForm.SelColLst.Count > 1 Then
                                MsgBox("単一の列を選択してください。", MsgBoxStyle.Exclamation, "確認")
                                ProgressDLG.CloseRTN()
                                Exit Sub
                            End If
                            If txt_aHName.Text = "" Then
                                MsgBox("列名が指定されていません。", MsgBoxStyle.Exclamation, "確認")
                                ProgressDLG.CloseRTN()
                                Exit Sub
                            End If
                            MainForm.DataGridView1.Columns(wSelCol).HeaderText = txt_aHName.Text
                            iCol = MainForm.SelColLst.Count
                            Exit For
                        End If
                    End With
                Next
            Next
        End With
        ' The normal end closes the progress dialog, reports completion and closes this dialog.
        ProgressDLG.CloseRTN()
        MsgBox("編集が完了しました。", MsgBoxStyle.Information, "確認")

        Me.Close()
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns the number of delimiter occurrences as the upper bound of the Split array. For
    ''' example, "a,b,c" with "," gives 2, and text without the delimiter, including empty text,
    ''' gives 0 because Split returns a single element.
    ''' </summary>
    Private Function inStrCount(ByVal wSTR As String, ByVal DLMT As String) As Integer
        Dim ary As String() = Split(wSTR, DLMT)
        inStrCount = UBound(ary)
    End Function

    Private Sub VScrollBar_SP_Scroll(sender As Object, e As ScrollEventArgs) Handles VScrollBar_SP.Scroll
        ' Each scroll handler copies its bar's value into the matching text box, and btn_OK_Click
        ' reads that box rather than the bar.
        txt_SP_Len.Text = VScrollBar_SP.Value
    End Sub

    Private Sub VScrollBar_Mid_S_Scroll(sender As Object, e As ScrollEventArgs) Handles VScrollBar_Mid_S.Scroll
        txt_Mid_Start.Text = VScrollBar_Mid_S.Value
    End Sub

    Private Sub VScrollBar_Mid_Len_Scroll(sender As Object, e As ScrollEventArgs) Handles VScrollBar_Mid_Len.Scroll
        txt_Mid_Len.Text = VScrollBar_Mid_Len.Value
    End Sub

    Private Sub txt_Mid_Start_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txt_Mid_Start.Validating
        ' Non-numeric text, or a value outside the bar's Minimum to Maximum, cancels validation
        ' and keeps focus in the box. An accepted value moves the bar so the two agree. The Mid
        ' length and padding length boxes are handled the same way below.
        If Not IsNumeric(txt_Mid_Start.Text) Then
            e.Cancel = True
            Exit Sub
        End If
        If CInt(txt_Mid_Start.Text) < VScrollBar_Mid_S.Minimum Then
            e.Cancel = True
        End If
        If CInt(txt_Mid_Start.Text) > VScrollBar_Mid_S.Maximum Then
            e.Cancel = True
        End If
        If Not e.Cancel Then
            VScrollBar_Mid_S.Value = CInt(txt_Mid_Start.Text)
        End If
    End Sub

    Private Sub txt_Mid_Len_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txt_Mid_Len.Validating
        If Not IsNumeric(txt_Mid_Len.Text) Then
            e.Cancel = True
            Exit Sub
        End If
        If CInt(txt_Mid_Len.Text) < VScrollBar_Mid_Len.Minimum Then
            e.Cancel = True
        End If
        If CInt(txt_Mid_Len.Text) > VScrollBar_Mid_Len.Maximum Then
            e.Cancel = True
        End If
        If Not e.Cancel Then
            VScrollBar_Mid_Len.Value = CInt(txt_Mid_Len.Text)
        End If
    End Sub

    Private Sub txt_SP_Len_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txt_SP_Len.Validating
        If Not IsNumeric(txt_SP_Len.Text) Then
            e.Cancel = True
            Exit Sub
        End If
        If CInt(txt_SP_Len.Text) < VScrollBar_SP.Minimum Then
            e.Cancel = True
        End If
        If CInt(txt_SP_Len.Text) > VScrollBar_SP.Maximum Then
            e.Cancel = True
        End If
        If Not e.Cancel Then
            VScrollBar_SP.Value = CInt(txt_SP_Len.Text)
        End If
    End Sub

    Private Sub btn_License_Click(sender As Object, e As EventArgs) Handles btn_License.Click
        ' When already activated, only a message is shown. Otherwise frmLicense opens modally and
        ' is checked again afterwards. The option buttons are enabled only in SubEdit_Load, so a
        ' new activation shows in them only when the dialog is opened again.
        If frmLicense.CheckLicenseKey() Then
            MsgBox("アクティベーション済みです。", MsgBoxStyle.OkOnly, "Information")
            Exit Sub
        End If

        frmLicense.ShowDialog()
        If frmLicense.CheckLicenseKey() Then
            MsgBox("アクティベーションされました。", MsgBoxStyle.OkOnly, "Information")
        End If

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        MsgBox("Microsoft.VisualBasic.StringsのメンバーFormat関数の書式を指定してください。" & vbNewLine & "選択ボタンは、元の値の属性を選択します。", MsgBoxStyle.Information, "Help")
    End Sub
End Class
