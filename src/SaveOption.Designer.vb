<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SaveOption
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Rdib_Enc_SJIS = New System.Windows.Forms.RadioButton()
        Me.Rdib_UTF8 = New System.Windows.Forms.RadioButton()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txt_CRLF_CODE = New System.Windows.Forms.TextBox()
        Me.Rdib_CRLF_User = New System.Windows.Forms.RadioButton()
        Me.Rdib_LF = New System.Windows.Forms.RadioButton()
        Me.Rdib_CR = New System.Windows.Forms.RadioButton()
        Me.Rdib_CRLF = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Rdib_DLMT_5 = New System.Windows.Forms.RadioButton()
        Me.Rdib_DLMT_1 = New System.Windows.Forms.RadioButton()
        Me.Rdib_DLMT_4 = New System.Windows.Forms.RadioButton()
        Me.txt_DLM = New System.Windows.Forms.TextBox()
        Me.Rdib_DLMT_3 = New System.Windows.Forms.RadioButton()
        Me.Rdib_DLMT_2 = New System.Windows.Forms.RadioButton()
        Me.Chk_MIDASHI = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Rdib_Enc_SJIS
        '
        Me.Rdib_Enc_SJIS.AutoSize = True
        Me.Rdib_Enc_SJIS.Checked = True
        Me.Rdib_Enc_SJIS.Location = New System.Drawing.Point(29, 26)
        Me.Rdib_Enc_SJIS.Name = "Rdib_Enc_SJIS"
        Me.Rdib_Enc_SJIS.Size = New System.Drawing.Size(127, 16)
        Me.Rdib_Enc_SJIS.TabIndex = 0
        Me.Rdib_Enc_SJIS.TabStop = True
        Me.Rdib_Enc_SJIS.Text = "Shift-JIS で保存する"
        Me.Rdib_Enc_SJIS.UseVisualStyleBackColor = True
        '
        'Rdib_UTF8
        '
        Me.Rdib_UTF8.AutoSize = True
        Me.Rdib_UTF8.Location = New System.Drawing.Point(29, 48)
        Me.Rdib_UTF8.Name = "Rdib_UTF8"
        Me.Rdib_UTF8.Size = New System.Drawing.Size(114, 16)
        Me.Rdib_UTF8.TabIndex = 1
        Me.Rdib_UTF8.Text = "UTF-8 で保存する"
        Me.Rdib_UTF8.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(12, 242)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(272, 16)
        Me.CheckBox1.TabIndex = 4
        Me.CheckBox1.Text = "項目の前後にダブルクォーテーションを付けて保存する"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(190, 199)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(73, 29)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(272, 199)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(73, 29)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Rdib_UTF8)
        Me.GroupBox1.Controls.Add(Me.Rdib_Enc_SJIS)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(165, 82)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "エンコード"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 265)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(294, 12)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "※セルの値に改行や区切り文字が含まれる場合に必要です。"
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
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "改行コード"
        '
        'txt_CRLF_CODE
        '
        Me.txt_CRLF_CODE.Location = New System.Drawing.Point(42, 106)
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
        Me.Rdib_LF.Size = New System.Drawing.Size(89, 16)
        Me.Rdib_LF.TabIndex = 3
        Me.Rdib_LF.Text = "LFで保存する"
        Me.Rdib_LF.UseVisualStyleBackColor = True
        '
        'Rdib_CR
        '
        Me.Rdib_CR.AutoSize = True
        Me.Rdib_CR.Location = New System.Drawing.Point(28, 40)
        Me.Rdib_CR.Name = "Rdib_CR"
        Me.Rdib_CR.Size = New System.Drawing.Size(92, 16)
        Me.Rdib_CR.TabIndex = 2
        Me.Rdib_CR.Text = "CRで保存する"
        Me.Rdib_CR.UseVisualStyleBackColor = True
        '
        'Rdib_CRLF
        '
        Me.Rdib_CRLF.AutoSize = True
        Me.Rdib_CRLF.Checked = True
        Me.Rdib_CRLF.Location = New System.Drawing.Point(28, 18)
        Me.Rdib_CRLF.Name = "Rdib_CRLF"
        Me.Rdib_CRLF.Size = New System.Drawing.Size(105, 16)
        Me.Rdib_CRLF.TabIndex = 1
        Me.Rdib_CRLF.TabStop = True
        Me.Rdib_CRLF.Text = "CRLFで保存する"
        Me.Rdib_CRLF.UseVisualStyleBackColor = True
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
        Me.GroupBox3.TabIndex = 14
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
        'Chk_MIDASHI
        '
        Me.Chk_MIDASHI.AutoSize = True
        Me.Chk_MIDASHI.Checked = True
        Me.Chk_MIDASHI.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_MIDASHI.Location = New System.Drawing.Point(190, 177)
        Me.Chk_MIDASHI.Name = "Chk_MIDASHI"
        Me.Chk_MIDASHI.Size = New System.Drawing.Size(135, 16)
        Me.Chk_MIDASHI.TabIndex = 21
        Me.Chk_MIDASHI.Text = "見出しヘッダを保存する"
        Me.Chk_MIDASHI.UseVisualStyleBackColor = True
        '
        'SaveOption
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(357, 292)
        Me.Controls.Add(Me.Chk_MIDASHI)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.CheckBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SaveOption"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "保存設定"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Rdib_Enc_SJIS As System.Windows.Forms.RadioButton
    Friend WithEvents Rdib_UTF8 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Rdib_LF As System.Windows.Forms.RadioButton
    Friend WithEvents Rdib_CR As System.Windows.Forms.RadioButton
    Friend WithEvents Rdib_CRLF As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Rdib_DLMT_5 As System.Windows.Forms.RadioButton
    Friend WithEvents Rdib_DLMT_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Rdib_DLMT_4 As System.Windows.Forms.RadioButton
    Friend WithEvents txt_DLM As System.Windows.Forms.TextBox
    Friend WithEvents Rdib_DLMT_3 As System.Windows.Forms.RadioButton
    Friend WithEvents Rdib_DLMT_2 As System.Windows.Forms.RadioButton
    Friend WithEvents txt_CRLF_CODE As System.Windows.Forms.TextBox
    Friend WithEvents Rdib_CRLF_User As System.Windows.Forms.RadioButton
    Friend WithEvents Chk_MIDASHI As System.Windows.Forms.CheckBox
End Class
