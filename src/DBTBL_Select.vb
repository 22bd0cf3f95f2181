''' <summary>
''' Lets the user pick a database table from two lists, narrow them with a search text, and see the
''' chosen table's row count before confirming. Selecting an entry in any of the four list boxes
''' copies its name to lbl_TblName and runs a count query through DbAccess.DBA, quoting the name by
''' provider. Typing a filter rebuilds ListBox1_1 and ListBox2_1 from ListBox1 and ListBox2 and
''' swaps which pair is visible. Every button hides the form instead of closing it, and reports
''' through DialogResult and Tag.
''' </summary>
Public Class DBTBL_Select

    Private Sub DBTBL_Select_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Mono's ShowDialog keeps the DialogResult of the previous showing, so after one OK every
        ' later Cancel or close returned OK; .NET starts each showing afresh.
        Me.DialogResult = DialogResult.None

    End Sub

    Private Sub btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_OK.Click
        ' Tag carries whatever lbl_TblName shows, which is empty if nothing was ever selected.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Tag = lbl_TblName.Text
        Me.Hide()
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        ' Clearing the label and Tag means a caller reading Tag after Cancel gets an empty string,
        ' not the previous selection.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        lbl_Count.Text = "0"
        lbl_TblName.Text = ""

        Me.Tag = ""
        Me.Hide()
    End Sub

    Private Sub txt_Find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Find.Click
        ' Selecting all the text on click and on focus lets the first keystroke replace the
        ' placeholder.
        txt_Find.SelectionStart = 0
        txt_Find.SelectionLength = txt_Find.Text.Length
    End Sub

    Private Sub txt_Find_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Find.GotFocus
        txt_Find.SelectionStart = 0
        txt_Find.SelectionLength = txt_Find.Text.Length
    End Sub

    Private Sub txt_Find_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Find.TextChanged
        ' Emptying the box puts the placeholder back, so the box never stays blank.
        If txt_Find.Text = "" Then
            txt_Find.Text = "(絞込み文字列)"
            txt_Find.SelectionStart = 0
            txt_Find.SelectionLength = txt_Find.Text.Length
        End If


        ' The placeholder text means no filter, so the full lists show, also when DbAccess puts the
        ' placeholder back for the next connection. Setting it above raises this event again.
        If txt_Find.Text = "(絞込み文字列)" Then
            ListBox1.Visible = True
            ListBox1_1.Visible = False

            ListBox2.Visible = True
            ListBox2_1.Visible = False
            Exit Sub

        End If


        ' The filtered lists are rebuilt from nothing on each change and the full lists are only
        ' read, so leaving the filter restores them unchanged.
        ListBox1_1.Items.Clear()
        ListBox2_1.Items.Clear()


        For i As Integer = 0 To ListBox1.Items.Count - 1
            ' This is a case-insensitive substring test, because InStr returns the 1-based
            ' position or 0 when absent; filter "ord" matches "ORDERS" at 1 and "T_ORDER" at 3.
            If InStr(UCase(ListBox1.Items(i).ToString()), UCase(txt_Find.Text)) <> 0 Then

                ListBox1_1.Items.Add(ListBox1.Items(i))

            End If
        Next

        For i As Integer = 0 To ListBox2.Items.Count - 1
            If InStr(UCase(ListBox2.Items(i).ToString()), UCase(txt_Find.Text)) <> 0 Then

                ListBox2_1.Items.Add(ListBox2.Items(i))

            End If
        Next


        ListBox1.Visible = False
        ListBox1_1.Visible = True

        ListBox2.Visible = False
        ListBox2_1.Visible = True


    End Sub

    Private Sub ListBoxOBJ_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged, ListBox1_1.SelectedIndexChanged, ListBox2.SelectedIndexChanged, ListBox2_1.SelectedIndexChanged

        ' One handler serves all four list boxes, so sender decides which box supplies the name.
        Dim LisBox As System.Windows.Forms.ListBox = sender

        ' Clearing items or selection raises this event with SelectedIndex -1, which is ignored
        ' here.
        If LisBox.Items.Count > 0 And LisBox.SelectedIndex <> -1 Then
            lbl_TblName.Text = LisBox.Items(LisBox.SelectedIndex).ToString
            lbl_TblName.Refresh()
        Else
            Exit Sub
        End If

        lbl_Count.Text = "取得中・・・"
        lbl_Count.Refresh()

        ' The list and OK stay disabled while the count query runs, so no second selection or
        ' confirmation can start meanwhile.
        LisBox.Enabled = False
        btn_OK.Enabled = False

        With DbAccess.DBA


            ' Oracle providers quote the name in double quotes, others in brackets. Embedded
            ' closers are doubled, so a]b becomes [a]]b].
            If DbAccess.cmb_Provider.Text = "OraOLEDB.Oracle" Or DbAccess.cmb_Provider.Text = "MSDAORA" Or DbAccess.cmb_Provider.Text = "ODP" Then
                .getRecord("SELECT count(*) as cnt FROM """ & lbl_TblName.Text.Trim.Replace("""", """""") & """")

            Else
                .getRecord("SELECT count(*) as cnt FROM [" & lbl_TblName.Text.Trim.Replace("]", "]]") & "]")

            End If


            ' An empty ErrMSG means the query succeeded, and only then is the reader closed.
            If .ErrMSG = "" Then
                If .Read Then
                    lbl_Count.Text = .GetValue(0)
                    If lbl_Count.Text = "" Then
                        lbl_Count.Text = "0"
                    End If
                End If

                .Close()

            Else
                ' An error containing "存在しません" shows a count of 0 silently. Other errors show a
                ' message box, but only while the form is visible.
                If InStr(.ErrMSG, "存在しません") <> 0 Then
                    lbl_Count.Text = "0"
                Else
                    If Me.Visible = True Then
                        MsgBox("エラーが発生しました。" + vbCrLf + .ErrMSG, MsgBoxStyle.Exclamation, "DB Access Error")
                    End If
                    lbl_Count.Text = "0"

                End If

            End If

        End With

        LisBox.Enabled = True
        LisBox.Focus()
        btn_OK.Enabled = True

    End Sub

    Private Sub btn_GetTBL_List_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_GetTBL_List.Click
        ' OK is paired with a fixed marker in Tag instead of a table name, so the caller can tell
        ' this request from a real selection.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Tag = "_TBL一覧"
        Me.Hide()
    End Sub
End Class
