''' <summary>
''' Lets the user build an OLE DB or ODP connection string, connect through the shared DBAccessClass
''' instance, pick a table in the DBTBL_Select dialog, and load it into MainForm's grid as if it
''' were a comma-delimited file. Picking a file or a .con settings file fills the text boxes, and
''' every edit to them rebuilds txt_Connection through a single TextChanged handler.
''' btn_Connection_Click then opens the connection and fills both table lists before showing the
''' dialog. It loads either a table-of-tables view or the chosen table's records, then closes the
''' connection. All handlers share DBA, whose ErrMSG is checked after each call to decide whether to
''' go on.
''' </summary>
Public Class DbAccess
    ''' <summary>
    ''' One DBAccessClass instance serves every handler, so the connection, the table list, the open
    ''' record reader and ErrMSG all carry over from one call to the next.
    ''' </summary>
    Public DBA As New DBAccessClass.DBAccessClass

    Private Sub DbAccess_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cmb_Provider.Items.Clear()

        ' PROVIDER_LIST is comma-separated and each piece becomes one combo item, so "A,B" adds
        ' two items; the string is split again on every pass.
        For vcnt As Integer = 0 To Split(DBA.PROVIDER_LIST, ",").Count - 1
            cmb_Provider.Items.Add(Split(DBA.PROVIDER_LIST, ",")(vcnt))
        Next
    End Sub

    Private Sub btn_OpenFile_Click(sender As Object, e As EventArgs) Handles btn_OpenFile.Click
        OpenFileDialog1.AddExtension = False
        OpenFileDialog1.Filter = "関連ファイル(*.con,*.xls,*.xlsx,*.MDB,*.accdb)|*.con;*.xls;*.xlsx;*.MDB;*.accdb|Microsoft Excel(*.xls,*.xlsx)|*.xls;*.xlsx|Microsoft Access(*.MDB,*.accdb)|*.MDB;*.accdb|接続設定ファイル(*.con)|*.con"
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Multiselect = False

        ' A non-OK result leaves every field as it was.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            If My.Computer.FileSystem.FileExists(OpenFileDialog1.FileName) Then
                '.Conファイルの場合
                If Strings.Right(OpenFileDialog1.FileName, 4) = ".con" Then
                    Try
                        '接続情報コントロールへ表示
                        Using sr As New System.IO.StreamReader(OpenFileDialog1.FileName, _
                                System.Text.Encoding.GetEncoding("shift-jis"))
                            ' Each field assignment fires the TextChanged rebuild, and
                            ' txt_Connection is read last, so the saved string overwrites whatever
                            ' was rebuilt. The line order must match what btn_SaveCon_Click
                            ' writes.
                            txt_Server.Text = sr.ReadLine
                            cmb_Provider.Text = sr.ReadLine
                            txt_Initial_Catalog.Text = sr.ReadLine
                            txt_UID.Text = sr.ReadLine
                            txt_Pass.Text = sr.ReadLine
                            txt_Connection.Text = sr.ReadLine
                        End Using
                    Catch ex As Exception
                        MsgBox("エラーが発生しました。" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Error")
                    End Try
                Else
                    ' The path becomes the Data Source through the TextChanged rebuild, which is
                    ' what the Jet and ACE cases use.
                    txt_Server.Text = OpenFileDialog1.FileName
                End If
            End If
        End If
    End Sub

    Private Sub txt_Pass_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_Pass.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' KeyDown runs before the KeyPress handler below suppresses Enter, so Enter in the
            ' password box moves focus to the connect button.
            btn_Connection.Focus()
        End If
    End Sub

    ''' <summary>
    ''' txt_Connection is not in the Handles list, so rewriting it here does not call this handler
    ''' again. Both the provider and the server must be non-empty before anything is built.
    ''' </summary>
    Private Sub txt_Server_TextChanged(sender As Object, e As EventArgs) Handles txt_Server.TextChanged, txt_UID.TextChanged, txt_Pass.TextChanged, cmb_Provider.TextChanged, txt_Initial_Catalog.TextChanged
        If cmb_Provider.Text = "" Then Exit Sub
        If txt_Server.Text = "" Then Exit Sub


        Try
            ' An unlisted provider keeps just this "Provider=x;" prefix.
            txt_Connection.Text = "Provider=" & cmb_Provider.Text & ";"

            Select Case cmb_Provider.Text
                Case "MSDAORA"
                    txt_Connection.Text = txt_Connection.Text & "Data Source=" & txt_Server.Text.Trim & _
                                                                ";User ID=" & txt_UID.Text.Trim & _
                                                                ";Password=" & txt_Pass.Text.Trim & ";"

                Case "OraOLEDB.Oracle"
                    txt_Connection.Text = txt_Connection.Text & "Data Source=" & txt_Server.Text.Trim & _
                                                                ";User ID=" & txt_UID.Text.Trim & _
                                                                ";Password=" & txt_Pass.Text.Trim & ";"

                Case "ODP"
                    ' ODP drops the Provider= prefix altogether. With server "host:1521" and
                    ' catalog "ORCL" the result is "Data Source=host:1521/ORCL;User
                    ' ID=…;Password=…;".
                    txt_Connection.Text = ""
                    If txt_Server.Text.Trim <> "" And txt_Initial_Catalog.Text.Trim <> "" Then
                        txt_Connection.Text = txt_Connection.Text & "Data Source=" & txt_Server.Text.Trim & "/" & _
                                                                txt_Initial_Catalog.Text.Trim & _
                                                                ";User ID=" & txt_UID.Text.Trim & _
                                                                ";Password=" & txt_Pass.Text.Trim & ";"
                    Else
                        ' Reached when the catalog is blank, so only the server is appended and no
                        ' slash is added.
                        txt_Connection.Text = txt_Connection.Text & "Data Source=" & txt_Server.Text.Trim & _
                                                                txt_Initial_Catalog.Text.Trim & _
                                                                ";User ID=" & txt_UID.Text.Trim & _
                                                                ";Password=" & txt_Pass.Text.Trim & ";"
                    End If


                Case "Microsoft.Jet.OLEDB.4.0"
                    ' HDR=Yes makes the first sheet row the column names; the doubled quotes put
                    ' the inner properties in one quoted value.
                    txt_Connection.Text = txt_Connection.Text & "Data Source=" & txt_Server.Text.Trim & ";Extended Properties=""Excel 8.0;HDR=Yes;"""

                Case "Microsoft.ACE.OLEDB.12.0"
                    txt_Connection.Text = txt_Connection.Text & "Data Source=" & txt_Server.Text.Trim & ";Extended Properties=""Excel 12.0 Xml;HDR=Yes;"""


                Case "SQLOLEDB"
                    '標準コード
                    If txt_UID.Text = "" Then
                        txt_Connection.Text = txt_Connection.Text & "Data Source=" & txt_Server.Text.Trim & ";"

                        If txt_Initial_Catalog.Text.Trim <> "" Then
                            txt_Connection.Text = txt_Connection.Text & "Initial Catalog=" & txt_Initial_Catalog.Text.Trim & ";"
                        End If
                        ' With server "srv" and catalog "db" this gives "Provider=SQLOLEDB;Data
                        ' Source=srv;Initial Catalog=db;Integrated Security=SSPI;".
                        txt_Connection.Text = txt_Connection.Text & "Integrated Security=SSPI;"

                    Else
                        txt_Connection.Text = txt_Connection.Text & "Data Source=" & txt_Server.Text.Trim & ";"
                        If txt_Initial_Catalog.Text.Trim <> "" Then
                            txt_Connection.Text = txt_Connection.Text & "Initial Catalog=" & txt_Initial_Catalog.Text.Trim & ";"
                        End If
                        txt_Connection.Text = txt_Connection.Text & "User ID=" & txt_UID.Text.Trim & ";"
                        txt_Connection.Text = txt_Connection.Text & "Password=" & txt_Pass.Text.Trim & ";"
                    End If
            End Select

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btn_Connection_Click(sender As Object, e As EventArgs) Handles btn_Connection.Click

        If txt_Server.Text = "" Then Exit Sub
        If cmb_Provider.Text = "" Then Exit Sub

        ' Only the literal "ODP" selects the ODP type; every other provider text is opened as OLE
        ' DB.
        If cmb_Provider.Text = "ODP" Then
            DBA.Use_Provider = DBAccessClass.DBAccessClass.DBA_PROVIDER_TYPE.ODP
        Else
            DBA.Use_Provider = DBAccessClass.DBAccessClass.DBA_PROVIDER_TYPE.OLEDB
        End If

        ' The start time for the once-per-second DoEvents throttle used while filling the grid.
        Dim tdt As Date = Now

        btn_Connection.Text = "接続中"
        ' The form stays disabled until the final block re-enables it on both the success path and
        ' the error path.
        Me.Enabled = False
        DBA.DB_Open(txt_Connection.Text.Trim)
        btn_Connection.Text = "接続"

        If DBA.ErrMSG = "" Then
            'TBLリストデータを装填
            DBA.getTblList(DBAccessClass.DBAccessClass.TBL_TYPE.TYPE_SYSTEM)

            If DBA.ErrMSG = "" Then
                ' Clearing DataSource before assigning makes the list bind afresh to the current
                ' TblNameList.
                DBTBL_Select.ListBox2.DataSource = Nothing
                DBTBL_Select.ListBox2.DataSource = DBA.TblNameList
            End If

            DBA.getTblList(DBAccessClass.DBAccessClass.TBL_TYPE.TYPE_NORMAL)

            If DBA.ErrMSG = "" Then
                DBTBL_Select.ListBox1.DataSource = Nothing
                DBTBL_Select.ListBox1.DataSource = DBA.TblNameList

                DBTBL_Select.txt_Find.Text = "(絞込み文字列)"

                If DBTBL_Select.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Dim SelectTBLNM As String
                    Dim cnt As Integer
                    Dim cnt1 As Integer

                    ' The dialog returns the chosen name in its Tag; the value "_TBL一覧" requests
                    ' the table-list view instead of a table's records.
                    SelectTBLNM = DBTBL_Select.Tag

                    ' The three content flags are cleared here and set only while record values
                    ' are scanned, so the warnings after loading reflect this load alone.
                    MainForm.ck_CRLF = False
                    MainForm.ck_KANMA = False
                    MainForm.ck_TAB = False

                    If SelectTBLNM = "_TBL一覧" Then
                        SelectTBLNM = "TBL一覧"

                        Me.Visible = False
                        My.Application.DoEvents()

                        ' With 3 normal and 2 system tables, the maximum is 5. Normal tables fill
                        ' rows 0–2, numbered 1–3 with type "-", and system tables fill rows 3–4,
                        ' numbered 4–5 with type "SYSTEM".
                        ProgressDLG.ProgressBar1.Maximum = DBTBL_Select.ListBox1.Items.Count + DBTBL_Select.ListBox2.Items.Count
                        ProgressDLG.StartRTN(MainForm)


                        MainForm.DataGridView1.Rows.Clear()
                        MainForm.DataGridView1.Columns.Clear()
                        MainForm.DataGridView1.SelectionMode = DataGridViewSelectionMode.CellSelect

                        MainForm.DataGridView1.Columns.Add("Col_1", "No")
                        MainForm.DataGridView1.Columns.Add("Col_2", "Table_ID")
                        MainForm.DataGridView1.Columns.Add("Col_3", "TYPE")

                        MainForm.DataGridView1.Columns("Col_1").SortMode = DataGridViewColumnSortMode.NotSortable
                        MainForm.DataGridView1.Columns("Col_2").SortMode = DataGridViewColumnSortMode.NotSortable
                        MainForm.DataGridView1.Columns("Col_3").SortMode = DataGridViewColumnSortMode.NotSortable

                        For cnt = 0 To DBTBL_Select.ListBox1.Items.Count - 1
                            ProgressDLG.ProgressBar1.Value = cnt
                            MainForm.DataGridView1.Rows.Add()
                            MainForm.DataGridView1.Rows(cnt).Cells(0).Value = (cnt + 1).ToString
                            ' Each cell's Tag holds its column index, which is the same scheme the
                            ' record branch uses.
                            MainForm.DataGridView1.Rows(cnt).Cells(0).Tag = 0
                            MainForm.DataGridView1.Rows(cnt).Cells(1).Value = DBTBL_Select.ListBox1.Items(cnt)
                            MainForm.DataGridView1.Rows(cnt).Cells(1).Tag = 1
                            MainForm.DataGridView1.Rows(cnt).Cells(2).Value = "-"
                            MainForm.DataGridView1.Rows(cnt).Cells(2).Tag = 2
                        Next

                        For cnt = 0 To DBTBL_Select.ListBox2.Items.Count - 1
                            ProgressDLG.ProgressBar1.Value = DBTBL_Select.ListBox1.Items.Count + cnt
                            MainForm.DataGridView1.Rows.Add()
                            MainForm.DataGridView1.Rows(DBTBL_Select.ListBox1.Items.Count + cnt).Cells(0).Value = (DBTBL_Select.ListBox1.Items.Count + cnt + 1).ToString
                            MainForm.DataGridView1.Rows(DBTBL_Select.ListBox1.Items.Count + cnt).Cells(0).Tag = 0
                            MainForm.DataGridView1.Rows(DBTBL_Select.ListBox1.Items.Count + cnt).Cells(1).Value = DBTBL_Select.ListBox2.Items(cnt)
                            MainForm.DataGridView1.Rows(DBTBL_Select.ListBox1.Items.Count + cnt).Cells(1).Tag = 1
                            MainForm.DataGridView1.Rows(DBTBL_Select.ListBox1.Items.Count + cnt).Cells(2).Value = "SYSTEM"
                            MainForm.DataGridView1.Rows(DBTBL_Select.ListBox1.Items.Count + cnt).Cells(2).Tag = 2
                        Next
                        ProgressDLG.CloseRTN()
                    Else
                        If cmb_Provider.Text = "OraOLEDB.Oracle" Or _
                           cmb_Provider.Text = "MSDAORA" Or _
                           cmb_Provider.Text = "ODP" Then
                            ' Oracle-style providers quote the name with double quotes and double
                            ' any embedded quote. Other providers use brackets and double any "]",
                            ' so a]b becomes [a]]b].
                            DBA.getRecord("SELECT * FROM """ & Replace(SelectTBLNM, """", """""") & """")
                        Else

                            DBA.getRecord("SELECT * FROM [" & Replace(SelectTBLNM, "]", "]]") & "]")
                        End If

                        If DBA.ErrMSG <> "" Then
                            ' Jumping past the grid work leaves ErrMSG set, so the END_RTN block
                            ' does nothing and the error message below is shown.
                            GoTo END_RTN
                        End If

                        Me.Visible = False
                        My.Application.DoEvents()

                        ' The maximum comes from the count label text on DBTBL_Select rather than
                        ' from the reader.
                        ProgressDLG.ProgressBar1.Maximum = DBTBL_Select.lbl_Count.Text
                        ProgressDLG.StartRTN(MainForm)


                        MainForm.DataGridView1.Rows.Clear()
                        MainForm.DataGridView1.Columns.Clear()
                        MainForm.DataGridView1.SelectionMode = DataGridViewSelectionMode.CellSelect

                        ' cnt starts at 0 and serves as the progress value, the row index and the
                        ' first-record test. If the query returns no rows, no data columns are
                        ' created.
                        Do While DBA.Read
                            ProgressDLG.ProgressBar1.Value = cnt
                            ' The columns are made on the first record; without the header flag they
                            ' are named as a file's are.
                            If cnt = 0 Then
                                For cnt1 = 0 To DBA.FieldCount - 1
                                    MainForm.DataGridView1.Columns.Add("Col_" & cnt1.ToString, If(MainForm.MidashiFLG, DBA.GetName(cnt1), "Col_" & cnt1.ToString))
                                    MainForm.lbl_Msg.Text = "列展開・・・" & (cnt1 + 1).ToString & "列目"
                                    MainForm.DataGridView1.Columns("Col_" & cnt1.ToString).SortMode = DataGridViewColumnSortMode.NotSortable
                                    ' The UI is pumped at most about once a second, measured from
                                    ' tdt, to keep the window responsive without calling DoEvents
                                    ' for every cell.
                                    If DateAdd(DateInterval.Second, 1, tdt) < Now Then
                                        tdt = Now
                                        My.Application.DoEvents()
                                    End If
                                Next
                            End If

                            MainForm.DataGridView1.Rows.Add()

                            For cnt1 = 0 To DBA.FieldCount - 1
                                ' A database null is shown as the text "<NULL>", so it cannot be
                                ' told apart afterwards from a stored string with that value.
                                If IsDBNull(DBA.GetValue(cnt1)) Then
                                    MainForm.DataGridView1.Rows(cnt).Cells(cnt1).Value = "<NULL>"
                                Else
                                    MainForm.DataGridView1.Rows(cnt).Cells(cnt1).Value = DBA.GetValue(cnt1).ToString
                                    ' These scans set the MainForm flags that trigger the save
                                    ' warnings once loading finishes.
                                    If InStr(DBA.GetValue(cnt1).ToString, vbCrLf) Then
                                        MainForm.ck_CRLF = True
                                    End If

                                    If InStr(DBA.GetValue(cnt1).ToString, ",") Then
                                        MainForm.ck_KANMA = True
                                    End If

                                    If InStr(DBA.GetValue(cnt1).ToString, vbTab) Then
                                        MainForm.ck_TAB = True
                                    End If

                                End If

                                ' The Tag stores the column index, as in the table-list branch.
                                MainForm.DataGridView1.Rows(cnt).Cells(cnt1).Tag = cnt1
                                '画面表示を逐次更新する処理
                                If DateAdd(DateInterval.Second, 1, tdt) < Now Then
                                    tdt = Now
                                    My.Application.DoEvents()
                                End If
                            Next
                            cnt = cnt + 1
                        Loop
                        ProgressDLG.CloseRTN()
                    End If

END_RTN:

                    If DBA.ErrMSG = "" Then
                        '読込完了表示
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
                        MainForm.DataGridView1.Columns.Add(EndDummyCol)

                        ' The grid is marked as comma-delimited, CRLF and Shift-JIS, so MainForm
                        ' treats it like a CSV file loaded with those settings.
                        MainForm.DLMT = ","
                        MainForm.lbl_DLMT.Text = "DLMT=(,)"
                        MainForm.CRLF_CODE = vbCrLf
                        MainForm.lbl_CRLF.Text = "改行=" & "CRLF"
                        MainForm.lbl_EncType.Text = System.Text.Encoding.GetEncoding("shift-jis").EncodingName
                        MainForm.StatusStrip1.Refresh()

                        ' The count shown is the grid's row count minus one.
                        MainForm.lbl_Msg.Text = "読込完了 ：" & (MainForm.DataGridView1.Rows.Count - 1).ToString & "行"
                        MainForm.StatusStrip1.Refresh()

                        If MainForm.vLenFLG = True Then
                            MsgBox("このファイルは可変長レコードとして読み込まれました。", MsgBoxStyle.Information, "確認")
                        End If

                        If MainForm.ck_CRLF = True Then
                            MsgBox("改行コードを含んだセルが存在します。" & vbCrLf & _
                                   "保存する時に注意が必要です。", MsgBoxStyle.Information, "確認")
                        End If

                        If MainForm.ck_KANMA = True Then
                            MsgBox("カンマを含んだセルが存在します。" & vbCrLf & _
                                   "保存する時に注意が必要です。", MsgBoxStyle.Exclamation, "確認")
                        End If

                        If MainForm.ck_TAB = True Then
                            MsgBox("ＴＡＢコードを含んだセルが存在します。" & vbCrLf & _
                                   "保存する時に注意が必要です。", MsgBoxStyle.Exclamation, "確認")
                        End If

                        MainForm.DefCellStyle = New DataGridViewCellStyle
                        ' The table name plus ".csv" becomes MainForm's file path, for example
                        ' "TBL一覧.csv" in the table-list view.
                        MainForm.lbl_FilePath.Text = SelectTBLNM & ".csv"
                        MainForm.FilePath = SelectTBLNM & ".csv"
                    End If
                End If
            End If
        End If

        ' The connection is closed in both cases. On error the form stays open and enabled for
        ' another try; on success it closes.
        If DBA.ErrMSG <> "" Then
            MsgBox("エラーが発生しました。" & vbCrLf & DBA.ErrMSG, MsgBoxStyle.Exclamation, "DB Access Error")
            DBA.DB_Close()
            Me.Enabled = True
        Else
            DBA.DB_Close()
            Me.Enabled = True
            Me.Close()
        End If


    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Me.Close()
    End Sub

    Private Sub cmb_Provider_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmb_Provider.KeyPress, txt_UID.KeyPress, _
                                                                                       txt_Pass.KeyPress, txt_Server.KeyPress, _
                                                                                       txt_Initial_Catalog.KeyPress, txt_Connection.KeyPress
        ' Enter and Escape (Chr(27)) are marked handled, so these controls do not process them as
        ' typed characters.
        If e.KeyChar = vbCr Or e.KeyChar = Chr(27) Then
            e.Handled = True
        End If
    End Sub

    Private Sub btn_SaveCon_Click(sender As Object, e As EventArgs) Handles btn_SaveCon.Click

        SaveFileDialog1.Filter = "接続設定ファイル(*.con)|*.con"
        SaveFileDialog1.DefaultExt = "con"

        '保存先ファイル名の指定
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                ' The six lines are written in the same order and with the same Shift-JIS encoding
                ' that btn_OpenFile_Click reads, so the two must change together. The password is
                ' saved as entered.
                Using sw As New System.IO.StreamWriter(SaveFileDialog1.FileName, False, System.Text.Encoding.GetEncoding("shift-jis"))
                    sw.WriteLine(txt_Server.Text)
                    sw.WriteLine(cmb_Provider.Text)
                    sw.WriteLine(txt_Initial_Catalog.Text)
                    sw.WriteLine(txt_UID.Text)
                    sw.WriteLine(txt_Pass.Text)
                    sw.WriteLine(txt_Connection.Text)
                End Using

            Catch ex As Exception
                MsgBox("エラーが発生しました。" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Error")
            End Try
        End If
    End Sub

End Class
