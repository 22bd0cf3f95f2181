<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LoadOption
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Rdib_DLMT_5 = New System.Windows.Forms.RadioButton()
        Me.Rdib_DLMT_1 = New System.Windows.Forms.RadioButton()
        Me.Rdib_DLMT_4 = New System.Windows.Forms.RadioButton()
        Me.txt_DLM = New System.Windows.Forms.TextBox()
        Me.Rdib_DLMT_3 = New System.Windows.Forms.RadioButton()
        Me.Rdib_DLMT_2 = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txt_CRLF_CODE = New System.Windows.Forms.TextBox()
        Me.Rdib_CRLF_User = New System.Windows.Forms.RadioButton()
        Me.Rdib_LF = New System.Windows.Forms.RadioButton()
        Me.Rdib_CR = New System.Windows.Forms.RadioButton()
        Me.Rdib_CRLF = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Rdib_Enc_UTF8 = New System.Windows.Forms.RadioButton()
        Me.Rdib_Enc_SJIS = New System.Windows.Forms.RadioButton()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Chk_MIDASHI = New System.Windows.Forms.CheckBox()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Rdib_DLMT_5)
        Me.GroupBox3.Controls.Add(Me.Rdib_DLMT_1)
        Me.GroupBox3.Controls.Add(Me.Rdib_DLMT_4)
        Me.GroupBox3.Controls.Add(Me.txt_DLM)
        Me.GroupBox3.Controls.Add(Me.Rdib_DLMT_3)
        Me.GroupBox3.Controls.Add(Me.Rdib_DLMT_2)
        Me.GroupBox3.Location = New System.Drawing.Point(190, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(155, 155)
        Me.GroupBox3.TabIndex = 19
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "以下の区切り文字で開く"
        '
        'Rdib_DLMT_5
        '
        Me.Rdib_DLMT_5.AutoSize = True
        Me.Rdib_DLMT_5.Location = New System.Drawing.Point(21, 106)
        Me.Rdib_DLMT_5.Name = "Rdib_DLMT_5"
        Me.Rdib_DLMT_5.Size = New System.Drawing.Size(115, 16)
        Me.Rdib_DLMT_5.TabIndex = 16
        Me.Rdib_DLMT_5.TabStop = True
        Me.Rdib_DLMT_5.Text = "任意文字、文字列"
        Me.Rdib_DLMT_5.UseVisualStyleBackColor = True
        '
        'Rdib_DLMT_1
        '
        Me.Rdib_DLMT_1.AutoSize = True
        Me.Rdib_DLMT_1.Checked = True
        Me.Rdib_DLMT_1.Location = New System.Drawing.Point(21, 18)
        Me.Rdib_DLMT_1.Name = "Rdib_DLMT_1"
        Me.Rdib_DLMT_1.Size = New System.Drawing.Size(70, 16)
        Me.Rdib_DLMT_1.TabIndex = 12
        Me.Rdib_DLMT_1.TabStop = True
        Me.Rdib_DLMT_1.Text = "カンマ（，）"
        Me.Rdib_DLMT_1.UseVisualStyleBackColor = True
        '
        'Rdib_DLMT_4
        '
        Me.Rdib_DLMT_4.AutoSize = True
        Me.Rdib_DLMT_4.Location = New System.Drawing.Point(21, 84)
        Me.Rdib_DLMT_4.Name = "Rdib_DLMT_4"
        Me.Rdib_DLMT_4.Size = New System.Drawing.Size(61, 16)
        Me.Rdib_DLMT_4.TabIndex = 15
        Me.Rdib_DLMT_4.TabStop = True
        Me.Rdib_DLMT_4.Text = "スペース"
        Me.Rdib_DLMT_4.UseVisualStyleBackColor = True
        '
        'txt_DLM
        '
        Me.txt_DLM.Location = New System.Drawing.Point(38, 125)
        Me.txt_DLM.Name = "txt_DLM"
        Me.txt_DLM.Size = New System.Drawing.Size(98, 19)
        Me.txt_DLM.TabIndex = 11
        '
        'Rdib_DLMT_3
        '
        Me.Rdib_DLMT_3.AutoSize = True
        Me.Rdib_DLMT_3.Location = New System.Drawing.Point(21, 62)
        Me.Rdib_DLMT_3.Name = "Rdib_DLMT_3"
        Me.Rdib_DLMT_3.Size = New System.Drawing.Size(71, 16)
        Me.Rdib_DLMT_3.TabIndex = 14
        Me.Rdib_DLMT_3.TabStop = True
        Me.Rdib_DLMT_3.Text = "タブ(TAB)"
        Me.Rdib_DLMT_3.UseVisualStyleBackColor = True
        '
        'Rdib_DLMT_2
        '
        Me.Rdib_DLMT_2.AutoSize = True
        Me.Rdib_DLMT_2.Location = New System.Drawing.Point(21, 40)
        Me.Rdib_DLMT_2.Name = "Rdib_DLMT_2"
        Me.Rdib_DLMT_2.Size = New System.Drawing.Size(77, 16)
        Me.Rdib_DLMT_2.TabIndex = 13
        Me.Rdib_DLMT_2.TabStop = True
        Me.Rdib_DLMT_2.Text = "ピリオド（．）"
        Me.Rdib_DLMT_2.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txt_CRLF_CODE)
        Me.GroupBox2.Controls.Add(Me.Rdib_CRLF_User)
        Me.GroupBox2.Controls.Add(Me.Rdib_LF)
        Me.GroupBox2.Controls.Add(Me.Rdib_CR)
        Me.GroupBox2.Controls.Add(Me.Rdib_CRLF)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 97)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(164, 136)
        Me.GroupBox2.TabIndex = 18
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "改行コード"
        '
        'txt_CRLF_CODE
        '
        Me.txt_CRLF_CODE.Location = New System.Drawing.Point(44, 103)
        Me.txt_CRLF_CODE.Name = "txt_CRLF_CODE"
        Me.txt_CRLF_CODE.Size = New System.Drawing.Size(100, 19)
        Me.txt_CRLF_CODE.TabIndex = 10
        '
        'Rdib_CRLF_User
        '
        Me.Rdib_CRLF_User.AutoSize = True
        Me.Rdib_CRLF_User.Location = New System.Drawing.Point(28, 84)
        Me.Rdib_CRLF_User.Name = "Rdib_CRLF_User"
        Me.Rdib_CRLF_User.Size = New System.Drawing.Size(126, 16)
        Me.Rdib_CRLF_User.TabIndex = 9
        Me.Rdib_CRLF_User.Text = "任意の文字列を指定"
        Me.Rdib_CRLF_User.UseVisualStyleBackColor = True
        '
        'Rdib_LF
        '
        Me.Rdib_LF.AutoSize = True
        Me.Rdib_LF.Location = New System.Drawing.Point(28, 62)
        Me.Rdib_LF.Name = "Rdib_LF"
        Me.Rdib_LF.Size = New System.Drawing.Size(91, 16)
        Me.Rdib_LF.TabIndex = 3
        Me.Rdib_LF.Text = "LFで読み込む"
        Me.Rdib_LF.UseVisualStyleBackColor = True
        '
        'Rdib_CR
        '
        Me.Rdib_CR.AutoSize = True
        Me.Rdib_CR.Location = New System.Drawing.Point(28, 40)
        Me.Rdib_CR.Name = "Rdib_CR"
        Me.Rdib_CR.Size = New System.Drawing.Size(94, 16)
        Me.Rdib_CR.TabIndex = 2
        Me.Rdib_CR.Text = "CRで読み込む"
        Me.Rdib_CR.UseVisualStyleBackColor = True
        '
        'Rdib_CRLF
        '
        Me.Rdib_CRLF.AutoSize = True
        Me.Rdib_CRLF.Checked = True
        Me.Rdib_CRLF.Location = New System.Drawing.Point(28, 18)
        Me.Rdib_CRLF.Name = "Rdib_CRLF"
        Me.Rdib_CRLF.Size = New System.Drawing.Size(107, 16)
        Me.Rdib_CRLF.TabIndex = 1
        Me.Rdib_CRLF.TabStop = True
        Me.Rdib_CRLF.Text = "CRLFで読み込む"
        Me.Rdib_CRLF.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Rdib_Enc_UTF8)
        Me.GroupBox1.Controls.Add(Me.Rdib_Enc_SJIS)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(165, 82)
        Me.GroupBox1.TabIndex = 17
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "エンコード"
        '
        'Rdib_Enc_UTF8
        '
        Me.Rdib_Enc_UTF8.AutoSize = True
        Me.Rdib_Enc_UTF8.Location = New System.Drawing.Point(29, 48)
        Me.Rdib_Enc_UTF8.Name = "Rdib_Enc_UTF8"
        Me.Rdib_Enc_UTF8.Size = New System.Drawing.Size(116, 16)
        Me.Rdib_Enc_UTF8.TabIndex = 1
        Me.Rdib_Enc_UTF8.Text = "UTF-8 で読み込む"
        Me.Rdib_Enc_UTF8.UseVisualStyleBackColor = True
        '
        'Rdib_Enc_SJIS
        '
        Me.Rdib_Enc_SJIS.AutoSize = True
        Me.Rdib_Enc_SJIS.Checked = True
        Me.Rdib_Enc_SJIS.Location = New System.Drawing.Point(29, 26)
        Me.Rdib_Enc_SJIS.Name = "Rdib_Enc_SJIS"
        Me.Rdib_Enc_SJIS.Size = New System.Drawing.Size(129, 16)
        Me.Rdib_Enc_SJIS.TabIndex = 0
        Me.Rdib_Enc_SJIS.TabStop = True
        Me.Rdib_Enc_SJIS.Text = "Shift-JIS で読み込む"
        Me.Rdib_Enc_SJIS.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(272, 200)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(73, 29)
        Me.Button2.TabIndex = 16
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(190, 200)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(73, 29)
        Me.Button1.TabIndex = 15
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Chk_MIDASHI
        '
        Me.Chk_MIDASHI.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chk_MIDASHI.AutoSize = True
        Me.Chk_MIDASHI.Checked = True
        Me.Chk_MIDASHI.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_MIDASHI.Location = New System.Drawing.Point(183, 179)
        Me.Chk_MIDASHI.Name = "Chk_MIDASHI"
        Me.Chk_MIDASHI.Size = New System.Drawing.Size(173, 16)
        Me.Chk_MIDASHI.TabIndex = 20
        Me.Chk_MIDASHI.Text = "先頭行を見出しとして読み込む"
        Me.Chk_MIDASHI.UseVisualStyleBackColor = True
        '
        'LoadOption
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(357, 265)
        Me.Controls.Add(Me.Chk_MIDASHI)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LoadOption"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "読込設定"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Rdib_DLMT_5 As System.Windows.Forms.RadioButton
    Friend WithEvents Rdib_DLMT_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Rdib_DLMT_4 As System.Windows.Forms.RadioButton
    Friend WithEvents txt_DLM As System.Windows.Forms.TextBox
    Friend WithEvents Rdib_DLMT_3 As System.Windows.Forms.RadioButton
    Friend WithEvents Rdib_DLMT_2 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_CRLF_CODE As System.Windows.Forms.TextBox
    Friend WithEvents Rdib_CRLF_User As System.Windows.Forms.RadioButton
    Friend WithEvents Rdib_LF As System.Windows.Forms.RadioButton
    Friend WithEvents Rdib_CR As System.Windows.Forms.RadioButton
    Friend WithEvents Rdib_CRLF As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Rdib_Enc_UTF8 As System.Windows.Forms.RadioButton
    Friend WithEvents Rdib_Enc_SJIS As System.Windows.Forms.RadioButton
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Chk_MIDASHI As System.Windows.Forms.CheckBox
End Class
