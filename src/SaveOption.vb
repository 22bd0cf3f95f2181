''' <summary>
''' Copies the save settings held on MainForm (encoding, line ending, delimiter, header flag and
''' DBCT) into the dialog's controls when it loads, and writes them back only when Button1 is
''' pressed. Loading maps each standard value to its radio button and sends any other value to a
''' user-entry button whose text box shows it; Button1 reverses that mapping. Button2 closes without
''' touching MainForm, so the caller must check DialogResult to tell a save from a cancel.
''' </summary>
Public Class SaveOption

    Private Sub SaveOption_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Mono's ShowDialog keeps the DialogResult of the previous showing, so after one OK every
        ' later Cancel or close returned OK; .NET starts each showing afresh.
        Me.DialogResult = DialogResult.None

        ' Is compares references, so the Shift-JIS button is checked only when EncType is the very
        ' object GetEncoding returns. Any other encoding checks UTF-8, so pressing OK saves it
        ' back as UTF-8.
        If MainForm.EncType Is System.Text.Encoding.GetEncoding("Shift-jis") Then
            Me.Rdib_Enc_SJIS.Checked = True
        Else
            Me.Rdib_UTF8.Checked = True
        End If

        If MainForm.CRLF_CODE = vbCrLf Then
            Me.Rdib_CRLF.Checked = True
        End If
        If MainForm.CRLF_CODE = vbCr Then
            Me.Rdib_CR.Checked = True
        End If
        If MainForm.CRLF_CODE = vbLf Then
            Me.Rdib_LF.Checked = True
        End If
        ' A line ending such as vbCr & vbCr matches none of the three standard buttons, so the
        ' user-entry button is checked and its text appears in txt_CRLF_CODE.
        If MainForm.CRLF_CODE <> vbCrLf AndAlso MainForm.CRLF_CODE <> vbCr AndAlso MainForm.CRLF_CODE <> vbLf Then
            Me.Rdib_CRLF_User.Checked = True
        End If
        If Me.Rdib_CRLF_User.Checked = True Then
            Me.txt_CRLF_CODE.Text = MainForm.CRLF_CODE
        End If

        If MainForm.DLMT = "," Then
            Me.Rdib_DLMT_1.Checked = True
        End If
        If MainForm.DLMT = "." Then
            Me.Rdib_DLMT_2.Checked = True
        End If
        If MainForm.DLMT = vbTab Then
            Me.Rdib_DLMT_3.Checked = True
        End If
        If MainForm.DLMT = " " Then
            Me.Rdib_DLMT_4.Checked = True
        End If
        ' The delimiter uses the same fallback: ";" checks Rdib_DLMT_5 and is shown in txt_DLM.
        If MainForm.DLMT <> "," AndAlso MainForm.DLMT <> "." AndAlso MainForm.DLMT <> vbTab AndAlso MainForm.DLMT <> " " Then
            Me.Rdib_DLMT_5.Checked = True
        End If
        If Me.Rdib_DLMT_5.Checked = True Then
            Me.txt_DLM.Text = MainForm.DLMT
        End If

        Me.Chk_MIDASHI.Checked = MainForm.MidashiFLG


        Me.CheckBox1.Checked = MainForm.DBCT

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

        If Me.Rdib_Enc_SJIS.Checked = True Then
            MainForm.EncType = System.Text.Encoding.GetEncoding("Shift-jis")
        Else
            MainForm.EncType = System.Text.Encoding.GetEncoding("UTF-8")
        End If
        If Me.Rdib_CRLF.Checked = True Then
            MainForm.CRLF_CODE = vbCrLf
        End If
        If Me.Rdib_CR.Checked = True Then
            MainForm.CRLF_CODE = vbCr
        End If
        If Me.Rdib_LF.Checked = True Then
            MainForm.CRLF_CODE = vbLf
        End If
        If Me.Rdib_CRLF_User.Checked = True Then
            ' The text box value is stored exactly as typed and becomes the line ending.
            MainForm.CRLF_CODE = txt_CRLF_CODE.Text
        End If

        MainForm.DBCT = Me.CheckBox1.Checked

        If Me.Rdib_DLMT_1.Checked = True Then
            MainForm.DLMT = ","
        End If
        If Me.Rdib_DLMT_2.Checked = True Then
            MainForm.DLMT = "."
        End If
        If Me.Rdib_DLMT_3.Checked = True Then
            MainForm.DLMT = vbTab
        End If
        If Me.Rdib_DLMT_4.Checked = True Then
            MainForm.DLMT = " "
        End If

        If Me.Rdib_DLMT_5.Checked = True Then
            MainForm.DLMT = Me.txt_DLM.Text
        End If

        MainForm.MidashiFLG = Me.Chk_MIDASHI.Checked

        ' Button2 leaves the None set in Load, which ShowDialog reports as Cancel, so only this
        ' path returns OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
