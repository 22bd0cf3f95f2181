''' <summary>
''' Dialog for editing MainForm's shared load settings: encoding, line ending, delimiter and
''' MidashiFLG. On load it copies the current MainForm values into the radio buttons, check box and
''' text boxes. Only Button1 writes the controls back to MainForm and returns OK. Button2 closes
''' without writing, so MainForm keeps its earlier values.
''' </summary>
Public Class LoadOption

    Private Sub LoadOption_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Mono's ShowDialog keeps the DialogResult of the previous showing, so after one OK every
        ' later Cancel or close returned OK; .NET starts each showing afresh.
        Me.DialogResult = DialogResult.None


        ' Any encoding other than Shift-JIS is shown as UTF-8, so pressing OK then stores UTF-8.
        If MainForm.EncType.WebName = "shift_jis" Then
            Rdib_Enc_SJIS.Checked = True
        Else
            Rdib_Enc_UTF8.Checked = True
        End If

        ' If no preset matches, the custom option is checked and shows the line ending.
        If MainForm.CRLF_CODE = vbCrLf Then

            Rdib_CRLF.Checked = True
        End If
        If MainForm.CRLF_CODE = vbCr Then

            Rdib_CR.Checked = True
        End If
        If MainForm.CRLF_CODE = vbLf Then

            Rdib_LF.Checked = True
        End If
        If MainForm.CRLF_CODE <> vbCrLf AndAlso MainForm.CRLF_CODE <> vbCr AndAlso MainForm.CRLF_CODE <> vbLf Then
            Rdib_CRLF_User.Checked = True
        End If
        If Rdib_CRLF_User.Checked = True Then

            ' A preset match leaves the custom text box untouched, so it keeps whatever text it
            ' already had.
            txt_CRLF_CODE.Text = MainForm.CRLF_CODE
        End If

        ' If no preset matches, the custom option is checked and shows the delimiter.
        If MainForm.DLMT = "," Then

            Rdib_DLMT_1.Checked = True
        End If
        If MainForm.DLMT = "." Then

            Rdib_DLMT_2.Checked = True
        End If
        If MainForm.DLMT = vbTab Then

            Rdib_DLMT_3.Checked = True
        End If
        If MainForm.DLMT = " " Then

            Rdib_DLMT_4.Checked = True
        End If
        If MainForm.DLMT <> "," AndAlso MainForm.DLMT <> "." AndAlso MainForm.DLMT <> vbTab AndAlso MainForm.DLMT <> " " Then
            Rdib_DLMT_5.Checked = True
        End If
        If Rdib_DLMT_5.Checked = True Then

            txt_DLM.Text = MainForm.DLMT
        End If

        Chk_MIDASHI.Checked = MainForm.MidashiFLG

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click


        ' This mirrors the encoding check in Load: an unchecked Shift-JIS option always results in
        ' UTF-8.
        If Rdib_Enc_SJIS.Checked = True Then

            MainForm.EncType = System.Text.Encoding.GetEncoding("Shift-jis")
        Else

            MainForm.EncType = System.Text.Encoding.GetEncoding("UTF-8")

        End If

        ' Each check is a separate If, so if several options were checked, the last matching
        ' assignment would win.
        If Rdib_CRLF.Checked = True Then

            MainForm.CRLF_CODE = vbCrLf
        End If
        If Rdib_CR.Checked = True Then

            MainForm.CRLF_CODE = vbCr
        End If
        If Rdib_LF.Checked = True Then

            MainForm.CRLF_CODE = vbLf
        End If
        If Rdib_CRLF_User.Checked = True Then

            ' Custom text is stored exactly as typed, with no validation or escape handling.
            MainForm.CRLF_CODE = txt_CRLF_CODE.Text
        End If

        If Rdib_DLMT_1.Checked = True Then

            MainForm.DLMT = ","
        End If
        If Rdib_DLMT_2.Checked = True Then

            MainForm.DLMT = "."
        End If
        If Rdib_DLMT_3.Checked = True Then

            MainForm.DLMT = vbTab
        End If
        If Rdib_DLMT_4.Checked = True Then

            MainForm.DLMT = " "
        End If
        If Rdib_DLMT_5.Checked = True Then

            ' As with line endings, the custom delimiter is copied verbatim from the text box.
            MainForm.DLMT = txt_DLM.Text

        End If

        MainForm.MidashiFLG = Chk_MIDASHI.Checked

        ' Setting OK here matters because Load resets DialogResult on every showing.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' No DialogResult is set here, so the caller does not get OK and MainForm is unchanged.
        Me.Close()
    End Sub

End Class
