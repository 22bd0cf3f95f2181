<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SubEdit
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
        Me.txt_Zero = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CheckBox_FUGOU = New System.Windows.Forms.CheckBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Rdib_RTRIM = New System.Windows.Forms.RadioButton()
        Me.Rdib_LTRIM = New System.Windows.Forms.RadioButton()
        Me.Rdib_Trim = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Rdib_RSPACE = New System.Windows.Forms.RadioButton()
        Me.Rdib_LSPACE = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_SP_Len = New System.Windows.Forms.TextBox()
        Me.VScrollBar_SP = New System.Windows.Forms.VScrollBar()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Rdib_DLMT_5 = New System.Windows.Forms.RadioButton()
        Me.Rdib_DLMT_4 = New System.Windows.Forms.RadioButton()
        Me.Rdib_DLMT_3 = New System.Windows.Forms.RadioButton()
        Me.Rdib_DLMT_2 = New System.Windows.Forms.RadioButton()
        Me.Rdib_DLMT_1 = New System.Windows.Forms.RadioButton()
        Me.txt_DLM = New System.Windows.Forms.TextBox()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.CheckBox_FindSTR_ck2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_FindSTR_ck1 = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_ChngSTR = New System.Windows.Forms.TextBox()
        Me.txt_FindSTR = New System.Windows.Forms.TextBox()
        Me.btn_OK = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Rdib_CellCombineB = New System.Windows.Forms.RadioButton()
        Me.Rdib_CellCombineA = New System.Windows.Forms.RadioButton()
        Me.txt_Combine_STR = New System.Windows.Forms.TextBox()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.VScrollBar_Mid_Len = New System.Windows.Forms.VScrollBar()
        Me.VScrollBar_Mid_S = New System.Windows.Forms.VScrollBar()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_Mid_Len = New System.Windows.Forms.TextBox()
        Me.txt_Mid_Start = New System.Windows.Forms.TextBox()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Rdib_FMT_Date = New System.Windows.Forms.RadioButton()
        Me.Rdib_FMT_String = New System.Windows.Forms.RadioButton()
        Me.Rdib_FMT_NUMBER = New System.Windows.Forms.RadioButton()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txt_Format = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txt_aHName = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt_bHName = New System.Windows.Forms.TextBox()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Rdib_DBCT_ON = New System.Windows.Forms.RadioButton()
        Me.Rdib_DBCT_OFF = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Rdib_Hms = New System.Windows.Forms.RadioButton()
        Me.Rdib_YMD_Hms = New System.Windows.Forms.RadioButton()
        Me.Rdib_YMD = New System.Windows.Forms.RadioButton()
        Me.Rdib_CDEC = New System.Windows.Forms.RadioButton()
        Me.Rdib_ProperCase = New System.Windows.Forms.RadioButton()
        Me.Rdib_Katakana = New System.Windows.Forms.RadioButton()
        Me.Rdib_Hiragana = New System.Windows.Forms.RadioButton()
        Me.Rdib_Narrow = New System.Windows.Forms.RadioButton()
        Me.Rdib_Wide = New System.Windows.Forms.RadioButton()
        Me.Rdib_LCase = New System.Windows.Forms.RadioButton()
        Me.Rdib_UCase = New System.Windows.Forms.RadioButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.btn_License = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.SuspendLayout()
        '
        'txt_Zero
        '
        Me.txt_Zero.BackColor = System.Drawing.Color.White
        Me.txt_Zero.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Zero.Location = New System.Drawing.Point(4, 4)
        Me.txt_Zero.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txt_Zero.MaxLength = 20
        Me.txt_Zero.Name = "txt_Zero"
        Me.txt_Zero.ReadOnly = True
        Me.txt_Zero.Size = New System.Drawing.Size(249, 34)
        Me.txt_Zero.TabIndex = 0
        Me.txt_Zero.Text = "0"
        Me.txt_Zero.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 44)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(122, 15)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "現在の設定値 1桁"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(16, 56)
        Me.RadioButton1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(149, 19)
        Me.RadioButton1.TabIndex = 3
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "ゼロ埋め桁数を指定"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'HScrollBar1
        '
        Me.HScrollBar1.LargeChange = 1
        Me.HScrollBar1.Location = New System.Drawing.Point(215, 39)
        Me.HScrollBar1.Maximum = 20
        Me.HScrollBar1.Minimum = 1
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Size = New System.Drawing.Size(39, 20)
        Me.HScrollBar1.TabIndex = 4
        Me.HScrollBar1.Value = 20
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.CheckBox_FUGOU)
        Me.Panel1.Controls.Add(Me.txt_Zero)
        Me.Panel1.Controls.Add(Me.HScrollBar1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(208, 15)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(287, 94)
        Me.Panel1.TabIndex = 5
        '
        'CheckBox_FUGOU
        '
        Me.CheckBox_FUGOU.AutoSize = True
        Me.CheckBox_FUGOU.Location = New System.Drawing.Point(11, 68)
        Me.CheckBox_FUGOU.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CheckBox_FUGOU.Name = "CheckBox_FUGOU"
        Me.CheckBox_FUGOU.Size = New System.Drawing.Size(187, 19)
        Me.CheckBox_FUGOU.TabIndex = 5
        Me.CheckBox_FUGOU.Text = "先頭に符号(＋－)をつける"
        Me.CheckBox_FUGOU.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(16, 160)
        Me.RadioButton2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(120, 19)
        Me.RadioButton2.TabIndex = 6
        Me.RadioButton2.Text = "空白トリム操作"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.Rdib_RTRIM)
        Me.Panel2.Controls.Add(Me.Rdib_LTRIM)
        Me.Panel2.Controls.Add(Me.Rdib_Trim)
        Me.Panel2.Location = New System.Drawing.Point(208, 118)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(287, 103)
        Me.Panel2.TabIndex = 7
        '
        'Rdib_RTRIM
        '
        Me.Rdib_RTRIM.AutoSize = True
        Me.Rdib_RTRIM.Location = New System.Drawing.Point(11, 69)
        Me.Rdib_RTRIM.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Rdib_RTRIM.Name = "Rdib_RTRIM"
        Me.Rdib_RTRIM.Size = New System.Drawing.Size(119, 19)
        Me.Rdib_RTRIM.TabIndex = 16
        Me.Rdib_RTRIM.TabStop = True
        Me.Rdib_RTRIM.Text = "右の空白を除く"
        Me.Rdib_RTRIM.UseVisualStyleBackColor = True
        '
        'Rdib_LTRIM
        '
        Me.Rdib_LTRIM.AutoSize = True
        Me.Rdib_LTRIM.Location = New System.Drawing.Point(11, 40)
        Me.Rdib_LTRIM.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Rdib_LTRIM.Name = "Rdib_LTRIM"
        Me.Rdib_LTRIM.Size = New System.Drawing.Size(119, 19)
        Me.Rdib_LTRIM.TabIndex = 15
        Me.Rdib_LTRIM.TabStop = True
        Me.Rdib_LTRIM.Text = "左の空白を除く"
        Me.Rdib_LTRIM.UseVisualStyleBackColor = True
        '
        'Rdib_Trim
        '
        Me.Rdib_Trim.AutoSize = True
        Me.Rdib_Trim.Checked = True
        Me.Rdib_Trim.Location = New System.Drawing.Point(11, 10)
        Me.Rdib_Trim.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Rdib_Trim.Name = "Rdib_Trim"
        Me.Rdib_Trim.Size = New System.Drawing.Size(134, 19)
        Me.Rdib_Trim.TabIndex = 14
        Me.Rdib_Trim.TabStop = True
        Me.Rdib_Trim.Text = "左右の空白を除く"
        Me.Rdib_Trim.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(16, 295)
        Me.RadioButton3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(134, 19)
        Me.RadioButton3.TabIndex = 8
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "スペース文字操作"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.Rdib_RSPACE)
        Me.Panel3.Controls.Add(Me.Rdib_LSPACE)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.txt_SP_Len)
        Me.Panel3.Controls.Add(Me.VScrollBar_SP)
        Me.Panel3.Location = New System.Drawing.Point(208, 231)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(287, 142)
        Me.Panel3.TabIndex = 9
        '
        'Rdib_RSPACE
        '
        Me.Rdib_RSPACE.AutoSize = True
        Me.Rdib_RSPACE.Checked = True
        Me.Rdib_RSPACE.Location = New System.Drawing.Point(11, 38)
        Me.Rdib_RSPACE.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Rdib_RSPACE.Name = "Rdib_RSPACE"
        Me.Rdib_RSPACE.Size = New System.Drawing.Size(150, 19)
        Me.Rdib_RSPACE.TabIndex = 14
        Me.Rdib_RSPACE.TabStop = True
        Me.Rdib_RSPACE.Text = "右にスペースを付ける"
        Me.Rdib_RSPACE.UseVisualStyleBackColor = True
        '
        'Rdib_LSPACE
        '
        Me.Rdib_LSPACE.AutoSize = True
        Me.Rdib_LSPACE.Location = New System.Drawing.Point(11, 9)
        Me.Rdib_LSPACE.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Rdib_LSPACE.Name = "Rdib_LSPACE"
        Me.Rdib_LSPACE.Size = New System.Drawing.Size(150, 19)
        Me.Rdib_LSPACE.TabIndex = 13
        Me.Rdib_LSPACE.TabStop = True
        Me.Rdib_LSPACE.Text = "左にスペースを付ける"
        Me.Rdib_LSPACE.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 101)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(227, 36)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "対象セルの値が全体の長さを超えている場合、無視されます。"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 69)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 15)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "全体の長さ"
        '
        'txt_SP_Len
        '
        Me.txt_SP_Len.Location = New System.Drawing.Point(144, 65)
        Me.txt_SP_Len.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txt_SP_Len.Name = "txt_SP_Len"
        Me.txt_SP_Len.Size = New System.Drawing.Size(65, 22)
        Me.txt_SP_Len.TabIndex = 10
        Me.txt_SP_Len.Text = "1"
        Me.txt_SP_Len.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'VScrollBar_SP
        '
        Me.VScrollBar_SP.Location = New System.Drawing.Point(215, 61)
        Me.VScrollBar_SP.Maximum = 10000
        Me.VScrollBar_SP.Minimum = 1
        Me.VScrollBar_SP.Name = "VScrollBar_SP"
        Me.VScrollBar_SP.Size = New System.Drawing.Size(18, 29)
        Me.VScrollBar_SP.TabIndex = 9
        Me.VScrollBar_SP.Value = 1
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(16, 416)
        Me.RadioButton4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(154, 19)
        Me.RadioButton4.TabIndex = 10
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "区切り位置で列追加"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.Rdib_DLMT_5)
        Me.Panel4.Controls.Add(Me.Rdib_DLMT_4)
        Me.Panel4.Controls.Add(Me.Rdib_DLMT_3)
        Me.Panel4.Controls.Add(Me.Rdib_DLMT_2)
        Me.Panel4.Controls.Add(Me.Rdib_DLMT_1)
        Me.Panel4.Controls.Add(Me.txt_DLM)
        Me.Panel4.Location = New System.Drawing.Point(208, 384)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(287, 94)
        Me.Panel4.TabIndex = 11
        '
        'Rdib_DLMT_5
        '
        Me.Rdib_DLMT_5.AutoSize = True
        Me.Rdib_DLMT_5.Location = New System.Drawing.Point(109, 32)
        Me.Rdib_DLMT_5.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Rdib_DLMT_5.Name = "Rdib_DLMT_5"
        Me.Rdib_DLMT_5.Size = New System.Drawing.Size(143, 19)
        Me.Rdib_DLMT_5.TabIndex = 16
        Me.Rdib_DLMT_5.TabStop = True
        Me.Rdib_DLMT_5.Text = "任意文字、文字列"
        Me.Rdib_DLMT_5.UseVisualStyleBackColor = True
        '
        'Rdib_DLMT_4
        '
        Me.Rdib_DLMT_4.AutoSize = True
        Me.Rdib_DLMT_4.Location = New System.Drawing.Point(109, 5)
        Me.Rdib_DLMT_4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Rdib_DLMT_4.Name = "Rdib_DLMT_4"
        Me.Rdib_DLMT_4.Size = New System.Drawing.Size(74, 19)
        Me.Rdib_DLMT_4.TabIndex = 15
        Me.Rdib_DLMT_4.TabStop = True
        Me.Rdib_DLMT_4.Text = "スペース"
        Me.Rdib_DLMT_4.UseVisualStyleBackColor = True
        '
        'Rdib_DLMT_3
        '
        Me.Rdib_DLMT_3.AutoSize = True
        Me.Rdib_DLMT_3.Location = New System.Drawing.Point(8, 61)
        Me.Rdib_DLMT_3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Rdib_DLMT_3.Name = "Rdib_DLMT_3"
        Me.Rdib_DLMT_3.Size = New System.Drawing.Size(87, 19)
        Me.Rdib_DLMT_3.TabIndex = 14
        Me.Rdib_DLMT_3.TabStop = True
        Me.Rdib_DLMT_3.Text = "タブ(TAB)"
        Me.Rdib_DLMT_3.UseVisualStyleBackColor = True
        '
        'Rdib_DLMT_2
        '
        Me.Rdib_DLMT_2.AutoSize = True
        Me.Rdib_DLMT_2.Location = New System.Drawing.Point(8, 32)
        Me.Rdib_DLMT_2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Rdib_DLMT_2.Name = "Rdib_DLMT_2"
        Me.Rdib_DLMT_2.Size = New System.Drawing.Size(96, 19)
        Me.Rdib_DLMT_2.TabIndex = 13
        Me.Rdib_DLMT_2.TabStop = True
        Me.Rdib_DLMT_2.Text = "ピリオド（．）"
        Me.Rdib_DLMT_2.UseVisualStyleBackColor = True
        '
        'Rdib_DLMT_1
        '
        Me.Rdib_DLMT_1.AutoSize = True
        Me.Rdib_DLMT_1.Checked = True
        Me.Rdib_DLMT_1.Location = New System.Drawing.Point(8, 5)
        Me.Rdib_DLMT_1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Rdib_DLMT_1.Name = "Rdib_DLMT_1"
        Me.Rdib_DLMT_1.Size = New System.Drawing.Size(87, 19)
        Me.Rdib_DLMT_1.TabIndex = 12
        Me.Rdib_DLMT_1.TabStop = True
        Me.Rdib_DLMT_1.Text = "カンマ（，）"
        Me.Rdib_DLMT_1.UseVisualStyleBackColor = True
        '
        'txt_DLM
        '
        Me.txt_DLM.Location = New System.Drawing.Point(132, 54)
        Me.txt_DLM.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txt_DLM.Name = "txt_DLM"
        Me.txt_DLM.Size = New System.Drawing.Size(129, 22)
        Me.txt_DLM.TabIndex = 11
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(16, 511)
        Me.RadioButton5.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(115, 19)
        Me.RadioButton5.TabIndex = 12
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "文字列置換え"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel5.Controls.Add(Me.CheckBox_FindSTR_ck2)
        Me.Panel5.Controls.Add(Me.CheckBox_FindSTR_ck1)
        Me.Panel5.Controls.Add(Me.Label16)
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Controls.Add(Me.txt_ChngSTR)
        Me.Panel5.Controls.Add(Me.txt_FindSTR)
        Me.Panel5.Location = New System.Drawing.Point(208, 486)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(287, 66)
        Me.Panel5.TabIndex = 13
        '
        'CheckBox_FindSTR_ck2
        '
        Me.CheckBox_FindSTR_ck2.AutoSize = True
        Me.CheckBox_FindSTR_ck2.Location = New System.Drawing.Point(204, 8)
        Me.CheckBox_FindSTR_ck2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CheckBox_FindSTR_ck2.Name = "CheckBox_FindSTR_ck2"
        Me.CheckBox_FindSTR_ck2.Size = New System.Drawing.Size(57, 19)
        Me.CheckBox_FindSTR_ck2.TabIndex = 18
        Me.CheckBox_FindSTR_ck2.Text = "TAB"
        Me.CheckBox_FindSTR_ck2.UseVisualStyleBackColor = True
        '
        'CheckBox_FindSTR_ck1
        '
        Me.CheckBox_FindSTR_ck1.AutoSize = True
        Me.CheckBox_FindSTR_ck1.Location = New System.Drawing.Point(143, 8)
        Me.CheckBox_FindSTR_ck1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CheckBox_FindSTR_ck1.Name = "CheckBox_FindSTR_ck1"
        Me.CheckBox_FindSTR_ck1.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox_FindSTR_ck1.TabIndex = 17
        Me.CheckBox_FindSTR_ck1.Text = "改行"
        Me.CheckBox_FindSTR_ck1.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(265, 10)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(15, 15)
        Me.Label16.TabIndex = 16
        Me.Label16.Text = "）"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(172, 38)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(82, 15)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "に、置換える"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(116, 10)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(26, 15)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "を（"
        '
        'txt_ChngSTR
        '
        Me.txt_ChngSTR.Location = New System.Drawing.Point(33, 34)
        Me.txt_ChngSTR.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txt_ChngSTR.Name = "txt_ChngSTR"
        Me.txt_ChngSTR.Size = New System.Drawing.Size(129, 22)
        Me.txt_ChngSTR.TabIndex = 13
        '
        'txt_FindSTR
        '
        Me.txt_FindSTR.Location = New System.Drawing.Point(8, 6)
        Me.txt_FindSTR.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txt_FindSTR.Name = "txt_FindSTR"
        Me.txt_FindSTR.Size = New System.Drawing.Size(107, 22)
        Me.txt_FindSTR.TabIndex = 12
        '
        'btn_OK
        '
        Me.btn_OK.Location = New System.Drawing.Point(747, 584)
        Me.btn_OK.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(127, 45)
        Me.btn_OK.TabIndex = 14
        Me.btn_OK.Text = "ＯＫ"
        Me.btn_OK.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Location = New System.Drawing.Point(881, 584)
        Me.btn_Cancel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(127, 45)
        Me.btn_Cancel.TabIndex = 15
        Me.btn_Cancel.Text = "Ｃａｎｃｅｌ"
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.Location = New System.Drawing.Point(23, 322)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(157, 15)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "※指定した長さにそろえる"
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(16, 572)
        Me.RadioButton6.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(73, 19)
        Me.RadioButton6.TabIndex = 17
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Text = "列結合"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Controls.Add(Me.Rdib_CellCombineB)
        Me.Panel6.Controls.Add(Me.Rdib_CellCombineA)
        Me.Panel6.Controls.Add(Me.txt_Combine_STR)
        Me.Panel6.Location = New System.Drawing.Point(208, 561)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(287, 65)
        Me.Panel6.TabIndex = 18
        '
        'Rdib_CellCombineB
        '
        Me.Rdib_CellCombineB.AutoSize = True
        Me.Rdib_CellCombineB.Location = New System.Drawing.Point(8, 35)
        Me.Rdib_CellCombineB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Rdib_CellCombineB.Name = "Rdib_CellCombineB"
        Me.Rdib_CellCombineB.Size = New System.Drawing.Size(88, 19)
        Me.Rdib_CellCombineB.TabIndex = 15
        Me.Rdib_CellCombineB.TabStop = True
        Me.Rdib_CellCombineB.Text = "単純結合"
        Me.Rdib_CellCombineB.UseVisualStyleBackColor = True
        '
        'Rdib_CellCombineA
        '
        Me.Rdib_CellCombineA.AutoSize = True
        Me.Rdib_CellCombineA.Checked = True
        Me.Rdib_CellCombineA.Location = New System.Drawing.Point(8, 8)
        Me.Rdib_CellCombineA.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Rdib_CellCombineA.Name = "Rdib_CellCombineA"
        Me.Rdib_CellCombineA.Size = New System.Drawing.Size(130, 19)
        Me.Rdib_CellCombineA.TabIndex = 14
        Me.Rdib_CellCombineA.TabStop = True
        Me.Rdib_CellCombineA.Text = "指定文字で結合"
        Me.Rdib_CellCombineA.UseVisualStyleBackColor = True
        '
        'txt_Combine_STR
        '
        Me.txt_Combine_STR.Location = New System.Drawing.Point(156, 8)
        Me.txt_Combine_STR.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txt_Combine_STR.Name = "txt_Combine_STR"
        Me.txt_Combine_STR.Size = New System.Drawing.Size(100, 22)
        Me.txt_Combine_STR.TabIndex = 13
        Me.txt_Combine_STR.Text = "+"
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(537, 42)
        Me.RadioButton7.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(125, 19)
        Me.RadioButton7.TabIndex = 19
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.Text = "文字列トリミング"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel7.Controls.Add(Me.VScrollBar_Mid_Len)
        Me.Panel7.Controls.Add(Me.VScrollBar_Mid_S)
        Me.Panel7.Controls.Add(Me.Label8)
        Me.Panel7.Controls.Add(Me.Label7)
        Me.Panel7.Controls.Add(Me.txt_Mid_Len)
        Me.Panel7.Controls.Add(Me.txt_Mid_Start)
        Me.Panel7.Location = New System.Drawing.Point(719, 15)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(287, 76)
        Me.Panel7.TabIndex = 20
        '
        'VScrollBar_Mid_Len
        '
        Me.VScrollBar_Mid_Len.Location = New System.Drawing.Point(75, 39)
        Me.VScrollBar_Mid_Len.Maximum = 10000
        Me.VScrollBar_Mid_Len.Minimum = 1
        Me.VScrollBar_Mid_Len.Name = "VScrollBar_Mid_Len"
        Me.VScrollBar_Mid_Len.Size = New System.Drawing.Size(25, 34)
        Me.VScrollBar_Mid_Len.TabIndex = 18
        Me.VScrollBar_Mid_Len.Value = 8
        '
        'VScrollBar_Mid_S
        '
        Me.VScrollBar_Mid_S.Location = New System.Drawing.Point(75, 2)
        Me.VScrollBar_Mid_S.Maximum = 10000
        Me.VScrollBar_Mid_S.Minimum = 1
        Me.VScrollBar_Mid_S.Name = "VScrollBar_Mid_S"
        Me.VScrollBar_Mid_S.Size = New System.Drawing.Size(25, 34)
        Me.VScrollBar_Mid_S.TabIndex = 17
        Me.VScrollBar_Mid_S.Value = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(120, 45)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(114, 15)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "文字目までを残す"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(120, 12)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, 15)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "文字目から"
        '
        'txt_Mid_Len
        '
        Me.txt_Mid_Len.Location = New System.Drawing.Point(11, 42)
        Me.txt_Mid_Len.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txt_Mid_Len.Name = "txt_Mid_Len"
        Me.txt_Mid_Len.Size = New System.Drawing.Size(59, 22)
        Me.txt_Mid_Len.TabIndex = 1
        Me.txt_Mid_Len.Text = "8"
        Me.txt_Mid_Len.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_Mid_Start
        '
        Me.txt_Mid_Start.Location = New System.Drawing.Point(11, 9)
        Me.txt_Mid_Start.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txt_Mid_Start.Name = "txt_Mid_Start"
        Me.txt_Mid_Start.Size = New System.Drawing.Size(59, 22)
        Me.txt_Mid_Start.TabIndex = 0
        Me.txt_Mid_Start.Text = "1"
        Me.txt_Mid_Start.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(537, 120)
        Me.RadioButton8.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(164, 19)
        Me.RadioButton8.TabIndex = 21
        Me.RadioButton8.TabStop = True
        Me.RadioButton8.Text = "高度なフォーマット指定"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel8.Controls.Add(Me.Label15)
        Me.Panel8.Controls.Add(Me.Rdib_FMT_Date)
        Me.Panel8.Controls.Add(Me.Rdib_FMT_String)
        Me.Panel8.Controls.Add(Me.Rdib_FMT_NUMBER)
        Me.Panel8.Controls.Add(Me.Label14)
        Me.Panel8.Controls.Add(Me.txt_Format)
        Me.Panel8.Location = New System.Drawing.Point(719, 99)
        Me.Panel8.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(287, 62)
        Me.Panel8.TabIndex = 22
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(4, 36)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(71, 15)
        Me.Label15.TabIndex = 20
        Me.Label15.Text = "データ種別"
        '
        'Rdib_FMT_Date
        '
        Me.Rdib_FMT_Date.AutoSize = True
        Me.Rdib_FMT_Date.Checked = True
        Me.Rdib_FMT_Date.Location = New System.Drawing.Point(215, 34)
        Me.Rdib_FMT_Date.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Rdib_FMT_Date.Name = "Rdib_FMT_Date"
        Me.Rdib_FMT_Date.Size = New System.Drawing.Size(58, 19)
        Me.Rdib_FMT_Date.TabIndex = 19
        Me.Rdib_FMT_Date.TabStop = True
        Me.Rdib_FMT_Date.Text = "日付"
        Me.Rdib_FMT_Date.UseVisualStyleBackColor = True
        '
        'Rdib_FMT_String
        '
        Me.Rdib_FMT_String.AutoSize = True
        Me.Rdib_FMT_String.Location = New System.Drawing.Point(147, 34)
        Me.Rdib_FMT_String.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Rdib_FMT_String.Name = "Rdib_FMT_String"
        Me.Rdib_FMT_String.Size = New System.Drawing.Size(58, 19)
        Me.Rdib_FMT_String.TabIndex = 18
        Me.Rdib_FMT_String.Text = "文字"
        Me.Rdib_FMT_String.UseVisualStyleBackColor = True
        '
        'Rdib_FMT_NUMBER
        '
        Me.Rdib_FMT_NUMBER.AutoSize = True
        Me.Rdib_FMT_NUMBER.Location = New System.Drawing.Point(81, 34)
        Me.Rdib_FMT_NUMBER.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Rdib_FMT_NUMBER.Name = "Rdib_FMT_NUMBER"
        Me.Rdib_FMT_NUMBER.Size = New System.Drawing.Size(58, 19)
        Me.Rdib_FMT_NUMBER.TabIndex = 17
        Me.Rdib_FMT_NUMBER.Text = "数値"
        Me.Rdib_FMT_NUMBER.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(5, 10)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(67, 15)
        Me.Label14.TabIndex = 15
        Me.Label14.Text = "書式設定"
        '
        'txt_Format
        '
        Me.txt_Format.Location = New System.Drawing.Point(80, 6)
        Me.txt_Format.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txt_Format.Name = "txt_Format"
        Me.txt_Format.Size = New System.Drawing.Size(197, 22)
        Me.txt_Format.TabIndex = 13
        Me.txt_Format.Text = "gggy年MM月dd日"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(20, 44)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(52, 15)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "変更後"
        '
        'txt_aHName
        '
        Me.txt_aHName.Location = New System.Drawing.Point(91, 40)
        Me.txt_aHName.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txt_aHName.Name = "txt_aHName"
        Me.txt_aHName.Size = New System.Drawing.Size(171, 22)
        Me.txt_aHName.TabIndex = 24
        Me.txt_aHName.Text = "NewColumn"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(20, 11)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 15)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "変更前"
        '
        'txt_bHName
        '
        Me.txt_bHName.Location = New System.Drawing.Point(91, 8)
        Me.txt_bHName.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txt_bHName.Name = "txt_bHName"
        Me.txt_bHName.ReadOnly = True
        Me.txt_bHName.Size = New System.Drawing.Size(171, 22)
        Me.txt_bHName.TabIndex = 14
        Me.txt_bHName.Text = "NewColumn"
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Location = New System.Drawing.Point(537, 188)
        Me.RadioButton9.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(148, 19)
        Me.RadioButton9.TabIndex = 24
        Me.RadioButton9.TabStop = True
        Me.RadioButton9.Text = "ダブルクォーテーション"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel9.Controls.Add(Me.Label12)
        Me.Panel9.Controls.Add(Me.Rdib_DBCT_ON)
        Me.Panel9.Controls.Add(Me.Rdib_DBCT_OFF)
        Me.Panel9.Location = New System.Drawing.Point(719, 169)
        Me.Panel9.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(287, 69)
        Me.Panel9.TabIndex = 25
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(11, 22)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(134, 15)
        Me.Label12.TabIndex = 18
        Me.Label12.Text = "すべてのセルの前後に"
        '
        'Rdib_DBCT_ON
        '
        Me.Rdib_DBCT_ON.AutoSize = True
        Me.Rdib_DBCT_ON.Location = New System.Drawing.Point(181, 38)
        Me.Rdib_DBCT_ON.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Rdib_DBCT_ON.Name = "Rdib_DBCT_ON"
        Me.Rdib_DBCT_ON.Size = New System.Drawing.Size(66, 19)
        Me.Rdib_DBCT_ON.TabIndex = 17
        Me.Rdib_DBCT_ON.TabStop = True
        Me.Rdib_DBCT_ON.Text = "付ける"
        Me.Rdib_DBCT_ON.UseVisualStyleBackColor = True
        '
        'Rdib_DBCT_OFF
        '
        Me.Rdib_DBCT_OFF.AutoSize = True
        Me.Rdib_DBCT_OFF.Checked = True
        Me.Rdib_DBCT_OFF.Location = New System.Drawing.Point(181, 9)
        Me.Rdib_DBCT_OFF.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Rdib_DBCT_OFF.Name = "Rdib_DBCT_OFF"
        Me.Rdib_DBCT_OFF.Size = New System.Drawing.Size(56, 19)
        Me.Rdib_DBCT_OFF.TabIndex = 16
        Me.Rdib_DBCT_OFF.TabStop = True
        Me.Rdib_DBCT_OFF.Text = "外す"
        Me.Rdib_DBCT_OFF.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Location = New System.Drawing.Point(537, 360)
        Me.RadioButton10.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(130, 19)
        Me.RadioButton10.TabIndex = 26
        Me.RadioButton10.TabStop = True
        Me.RadioButton10.Text = "テキストコンバート"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel10.Controls.Add(Me.Label13)
        Me.Panel10.Controls.Add(Me.Rdib_Hms)
        Me.Panel10.Controls.Add(Me.Rdib_YMD_Hms)
        Me.Panel10.Controls.Add(Me.Rdib_YMD)
        Me.Panel10.Controls.Add(Me.Rdib_CDEC)
        Me.Panel10.Controls.Add(Me.Rdib_ProperCase)
        Me.Panel10.Controls.Add(Me.Rdib_Katakana)
        Me.Panel10.Controls.Add(Me.Rdib_Hiragana)
        Me.Panel10.Controls.Add(Me.Rdib_Narrow)
        Me.Panel10.Controls.Add(Me.Rdib_Wide)
        Me.Panel10.Controls.Add(Me.Rdib_LCase)
        Me.Panel10.Controls.Add(Me.Rdib_UCase)
        Me.Panel10.Location = New System.Drawing.Point(719, 246)
        Me.Panel10.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(287, 248)
        Me.Panel10.TabIndex = 27
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(27, 225)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(188, 15)
        Me.Label13.TabIndex = 29
        Me.Label13.Text = "※日付として判断できる値のみ"
        '
        'Rdib_Hms
        '
        Me.Rdib_Hms.AutoSize = True
        Me.Rdib_Hms.Location = New System.Drawing.Point(11, 196)
        Me.Rdib_Hms.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Rdib_Hms.Name = "Rdib_Hms"
        Me.Rdib_Hms.Size = New System.Drawing.Size(155, 19)
        Me.Rdib_Hms.TabIndex = 28
        Me.Rdib_Hms.Text = "時刻変換 HH:mm:ss"
        Me.Rdib_Hms.UseVisualStyleBackColor = True
        '
        'Rdib_YMD_Hms
        '
        Me.Rdib_YMD_Hms.AutoSize = True
        Me.Rdib_YMD_Hms.Location = New System.Drawing.Point(11, 169)
        Me.Rdib_YMD_Hms.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Rdib_YMD_Hms.Name = "Rdib_YMD_Hms"
        Me.Rdib_YMD_Hms.Size = New System.Drawing.Size(240, 19)
        Me.Rdib_YMD_Hms.TabIndex = 27
        Me.Rdib_YMD_Hms.Text = "日時変換 yyyy/MM/dd HH:mm:ss"
        Me.Rdib_YMD_Hms.UseVisualStyleBackColor = True
        '
        'Rdib_YMD
        '
        Me.Rdib_YMD.AutoSize = True
        Me.Rdib_YMD.Location = New System.Drawing.Point(11, 141)
        Me.Rdib_YMD.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Rdib_YMD.Name = "Rdib_YMD"
        Me.Rdib_YMD.Size = New System.Drawing.Size(173, 19)
        Me.Rdib_YMD.TabIndex = 26
        Me.Rdib_YMD.Text = "日付変換 yyyy/MM/dd"
        Me.Rdib_YMD.UseVisualStyleBackColor = True
        '
        'Rdib_CDEC
        '
        Me.Rdib_CDEC.AutoSize = True
        Me.Rdib_CDEC.Location = New System.Drawing.Point(11, 115)
        Me.Rdib_CDEC.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Rdib_CDEC.Name = "Rdib_CDEC"
        Me.Rdib_CDEC.Size = New System.Drawing.Size(223, 19)
        Me.Rdib_CDEC.TabIndex = 25
        Me.Rdib_CDEC.Text = "10進数表示変換（123D→123）"
        Me.Rdib_CDEC.UseVisualStyleBackColor = True
        '
        'Rdib_ProperCase
        '
        Me.Rdib_ProperCase.AutoSize = True
        Me.Rdib_ProperCase.Location = New System.Drawing.Point(11, 88)
        Me.Rdib_ProperCase.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Rdib_ProperCase.Name = "Rdib_ProperCase"
        Me.Rdib_ProperCase.Size = New System.Drawing.Size(236, 19)
        Me.Rdib_ProperCase.TabIndex = 24
        Me.Rdib_ProperCase.Text = "名前：先頭の文字を大文字に変換"
        Me.Rdib_ProperCase.UseVisualStyleBackColor = True
        '
        'Rdib_Katakana
        '
        Me.Rdib_Katakana.AutoSize = True
        Me.Rdib_Katakana.Location = New System.Drawing.Point(132, 61)
        Me.Rdib_Katakana.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Rdib_Katakana.Name = "Rdib_Katakana"
        Me.Rdib_Katakana.Size = New System.Drawing.Size(72, 19)
        Me.Rdib_Katakana.TabIndex = 23
        Me.Rdib_Katakana.Text = "カタカナ"
        Me.Rdib_Katakana.UseVisualStyleBackColor = True
        '
        'Rdib_Hiragana
        '
        Me.Rdib_Hiragana.AutoSize = True
        Me.Rdib_Hiragana.Location = New System.Drawing.Point(11, 61)
        Me.Rdib_Hiragana.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Rdib_Hiragana.Name = "Rdib_Hiragana"
        Me.Rdib_Hiragana.Size = New System.Drawing.Size(75, 19)
        Me.Rdib_Hiragana.TabIndex = 22
        Me.Rdib_Hiragana.Text = "ひらがな"
        Me.Rdib_Hiragana.UseVisualStyleBackColor = True
        '
        'Rdib_Narrow
        '
        Me.Rdib_Narrow.AutoSize = True
        Me.Rdib_Narrow.Location = New System.Drawing.Point(132, 35)
        Me.Rdib_Narrow.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Rdib_Narrow.Name = "Rdib_Narrow"
        Me.Rdib_Narrow.Size = New System.Drawing.Size(58, 19)
        Me.Rdib_Narrow.TabIndex = 21
        Me.Rdib_Narrow.Text = "半角"
        Me.Rdib_Narrow.UseVisualStyleBackColor = True
        '
        'Rdib_Wide
        '
        Me.Rdib_Wide.AutoSize = True
        Me.Rdib_Wide.Location = New System.Drawing.Point(11, 35)
        Me.Rdib_Wide.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Rdib_Wide.Name = "Rdib_Wide"
        Me.Rdib_Wide.Size = New System.Drawing.Size(58, 19)
        Me.Rdib_Wide.TabIndex = 20
        Me.Rdib_Wide.Text = "全角"
        Me.Rdib_Wide.UseVisualStyleBackColor = True
        '
        'Rdib_LCase
        '
        Me.Rdib_LCase.AutoSize = True
        Me.Rdib_LCase.Location = New System.Drawing.Point(132, 10)
        Me.Rdib_LCase.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Rdib_LCase.Name = "Rdib_LCase"
        Me.Rdib_LCase.Size = New System.Drawing.Size(73, 19)
        Me.Rdib_LCase.TabIndex = 19
        Me.Rdib_LCase.Text = "小文字"
        Me.Rdib_LCase.UseVisualStyleBackColor = True
        '
        'Rdib_UCase
        '
        Me.Rdib_UCase.AutoSize = True
        Me.Rdib_UCase.Checked = True
        Me.Rdib_UCase.Location = New System.Drawing.Point(11, 10)
        Me.Rdib_UCase.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Rdib_UCase.Name = "Rdib_UCase"
        Me.Rdib_UCase.Size = New System.Drawing.Size(73, 19)
        Me.Rdib_UCase.TabIndex = 18
        Me.Rdib_UCase.TabStop = True
        Me.Rdib_UCase.Text = "大文字"
        Me.Rdib_UCase.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.DimGray
        Me.Label11.Location = New System.Drawing.Point(23, 85)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(119, 15)
        Me.Label11.TabIndex = 28
        Me.Label11.Text = "※数値のみが対象"
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel11.Controls.Add(Me.Label10)
        Me.Panel11.Controls.Add(Me.Label9)
        Me.Panel11.Controls.Add(Me.txt_aHName)
        Me.Panel11.Controls.Add(Me.txt_bHName)
        Me.Panel11.Location = New System.Drawing.Point(719, 502)
        Me.Panel11.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(287, 75)
        Me.Panel11.TabIndex = 29
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Location = New System.Drawing.Point(537, 526)
        Me.RadioButton11.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(123, 19)
        Me.RadioButton11.TabIndex = 30
        Me.RadioButton11.TabStop = True
        Me.RadioButton11.Text = "列名を変更する"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'btn_License
        '
        Me.btn_License.Location = New System.Drawing.Point(520, 584)
        Me.btn_License.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btn_License.Name = "btn_License"
        Me.btn_License.Size = New System.Drawing.Size(219, 45)
        Me.btn_License.TabIndex = 31
        Me.btn_License.Text = "ライセンスアクティベーション"
        Me.btn_License.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.DimGray
        Me.Label17.Location = New System.Drawing.Point(23, 601)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(149, 15)
        Me.Label17.TabIndex = 32
        Me.Label17.Text = "※複数列の選択時のみ"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.DimGray
        Me.Label18.Location = New System.Drawing.Point(23, 444)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(166, 30)
        Me.Label18.TabIndex = 33
        Me.Label18.Text = "※対象セルを指定文字で" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "区切り、列を切り出します。"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(663, 141)
        Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(42, 15)
        Me.LinkLabel1.TabIndex = 34
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "HELP"
        '
        'SubEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 640)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.btn_License)
        Me.Controls.Add(Me.RadioButton11)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.RadioButton10)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.RadioButton9)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.RadioButton8)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.RadioButton7)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.RadioButton6)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_OK)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.RadioButton5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.RadioButton4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.RadioButton3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.RadioButton1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SubEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "一括列編集"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_Zero As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox_FUGOU As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Rdib_RTRIM As System.Windows.Forms.RadioButton
    Friend WithEvents Rdib_LTRIM As System.Windows.Forms.RadioButton
    Friend WithEvents Rdib_Trim As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Rdib_RSPACE As System.Windows.Forms.RadioButton
    Friend WithEvents Rdib_LSPACE As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_SP_Len As System.Windows.Forms.TextBox
    Friend WithEvents VScrollBar_SP As System.Windows.Forms.VScrollBar
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Rdib_DLMT_5 As System.Windows.Forms.RadioButton
    Friend WithEvents Rdib_DLMT_4 As System.Windows.Forms.RadioButton
    Friend WithEvents Rdib_DLMT_3 As System.Windows.Forms.RadioButton
    Friend WithEvents Rdib_DLMT_2 As System.Windows.Forms.RadioButton
    Friend WithEvents Rdib_DLMT_1 As System.Windows.Forms.RadioButton
    Friend WithEvents txt_DLM As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_ChngSTR As System.Windows.Forms.TextBox
    Friend WithEvents txt_FindSTR As System.Windows.Forms.TextBox
    Friend WithEvents btn_OK As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Rdib_CellCombineB As System.Windows.Forms.RadioButton
    Friend WithEvents Rdib_CellCombineA As System.Windows.Forms.RadioButton
    Friend WithEvents txt_Combine_STR As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents VScrollBar_Mid_Len As System.Windows.Forms.VScrollBar
    Friend WithEvents VScrollBar_Mid_S As System.Windows.Forms.VScrollBar
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_Mid_Len As System.Windows.Forms.TextBox
    Friend WithEvents txt_Mid_Start As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txt_aHName As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txt_bHName As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Rdib_DBCT_ON As System.Windows.Forms.RadioButton
    Friend WithEvents Rdib_DBCT_OFF As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Rdib_Narrow As System.Windows.Forms.RadioButton
    Friend WithEvents Rdib_Wide As System.Windows.Forms.RadioButton
    Friend WithEvents Rdib_LCase As System.Windows.Forms.RadioButton
    Friend WithEvents Rdib_UCase As System.Windows.Forms.RadioButton
    Friend WithEvents Rdib_Hiragana As System.Windows.Forms.RadioButton
    Friend WithEvents Rdib_ProperCase As System.Windows.Forms.RadioButton
    Friend WithEvents Rdib_Katakana As System.Windows.Forms.RadioButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents Rdib_YMD As System.Windows.Forms.RadioButton
    Friend WithEvents Rdib_CDEC As System.Windows.Forms.RadioButton
    Friend WithEvents Rdib_YMD_Hms As System.Windows.Forms.RadioButton
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Rdib_Hms As System.Windows.Forms.RadioButton
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txt_Format As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Rdib_FMT_Date As System.Windows.Forms.RadioButton
    Friend WithEvents Rdib_FMT_String As System.Windows.Forms.RadioButton
    Friend WithEvents Rdib_FMT_NUMBER As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox_FindSTR_ck2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_FindSTR_ck1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents btn_License As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
End Class
