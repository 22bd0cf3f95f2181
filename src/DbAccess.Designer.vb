<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DbAccess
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
        Me.txt_Server = New System.Windows.Forms.TextBox()
        Me.cmb_Provider = New System.Windows.Forms.ComboBox()
        Me.txt_UID = New System.Windows.Forms.TextBox()
        Me.txt_Pass = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_Connection = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btn_OpenFile = New System.Windows.Forms.Button()
        Me.btn_Connection = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_Initial_Catalog = New System.Windows.Forms.TextBox()
        Me.btn_SaveCon = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Label7 = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txt_Server
        '
        Me.txt_Server.Location = New System.Drawing.Point(12, 31)
        Me.txt_Server.Name = "txt_Server"
        Me.txt_Server.Size = New System.Drawing.Size(264, 19)
        Me.txt_Server.TabIndex = 0
        '
        'cmb_Provider
        '
        Me.cmb_Provider.FormattingEnabled = True
        Me.cmb_Provider.Items.AddRange(New Object() {"MSDAORA", "OraOLEDB.Oracle", "ODP", "Microsoft.Jet.OLEDB.4.0", "Microsoft.ACE.OLEDB.12.0", "SQLOLEDB"})
        Me.cmb_Provider.Location = New System.Drawing.Point(83, 60)
        Me.cmb_Provider.Name = "cmb_Provider"
        Me.cmb_Provider.Size = New System.Drawing.Size(165, 20)
        Me.cmb_Provider.TabIndex = 2
        '
        'txt_UID
        '
        Me.txt_UID.Location = New System.Drawing.Point(83, 132)
        Me.txt_UID.Name = "txt_UID"
        Me.txt_UID.Size = New System.Drawing.Size(165, 19)
        Me.txt_UID.TabIndex = 4
        '
        'txt_Pass
        '
        Me.txt_Pass.Location = New System.Drawing.Point(83, 160)
        Me.txt_Pass.Name = "txt_Pass"
        Me.txt_Pass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txt_Pass.Size = New System.Drawing.Size(165, 19)
        Me.txt_Pass.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(316, 12)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "サーバー名／インスタンス　または、ファイル名 もしくは、設定ファイル"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 63)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 12)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "プロバイダ"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 135)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 12)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "ユーザー"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(14, 163)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 12)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "パスワード"
        '
        'txt_Connection
        '
        Me.txt_Connection.Location = New System.Drawing.Point(14, 213)
        Me.txt_Connection.Multiline = True
        Me.txt_Connection.Name = "txt_Connection"
        Me.txt_Connection.Size = New System.Drawing.Size(343, 41)
        Me.txt_Connection.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 198)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(122, 12)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "データベース接続文字列"
        '
        'btn_OpenFile
        '
        Me.btn_OpenFile.Location = New System.Drawing.Point(282, 29)
        Me.btn_OpenFile.Name = "btn_OpenFile"
        Me.btn_OpenFile.Size = New System.Drawing.Size(75, 23)
        Me.btn_OpenFile.TabIndex = 1
        Me.btn_OpenFile.Text = "ファイル参照"
        Me.btn_OpenFile.UseVisualStyleBackColor = True
        '
        'btn_Connection
        '
        Me.btn_Connection.Location = New System.Drawing.Point(282, 72)
        Me.btn_Connection.Name = "btn_Connection"
        Me.btn_Connection.Size = New System.Drawing.Size(75, 35)
        Me.btn_Connection.TabIndex = 6
        Me.btn_Connection.Text = "接続"
        Me.btn_Connection.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Location = New System.Drawing.Point(282, 113)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(75, 23)
        Me.btn_Cancel.TabIndex = 7
        Me.btn_Cancel.Text = "キャンセル"
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(12, 187)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(345, 5)
        Me.PictureBox1.TabIndex = 12
        Me.PictureBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(14, 91)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 12)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "データベース"
        '
        'txt_Initial_Catalog
        '
        Me.txt_Initial_Catalog.Location = New System.Drawing.Point(83, 88)
        Me.txt_Initial_Catalog.Name = "txt_Initial_Catalog"
        Me.txt_Initial_Catalog.Size = New System.Drawing.Size(165, 19)
        Me.txt_Initial_Catalog.TabIndex = 3
        '
        'btn_SaveCon
        '
        Me.btn_SaveCon.Location = New System.Drawing.Point(282, 144)
        Me.btn_SaveCon.Name = "btn_SaveCon"
        Me.btn_SaveCon.Size = New System.Drawing.Size(75, 23)
        Me.btn_SaveCon.TabIndex = 17
        Me.btn_SaveCon.Text = "設定保存"
        Me.btn_SaveCon.UseVisualStyleBackColor = True
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.SupportMultiDottedExtensions = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(38, 112)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(97, 12)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "※SID/サービスなど"
        '
        'DbAccess
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(372, 260)
        Me.Controls.Add(Me.btn_SaveCon)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txt_Initial_Catalog)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_Connection)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btn_OpenFile)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txt_Connection)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_Pass)
        Me.Controls.Add(Me.txt_UID)
        Me.Controls.Add(Me.cmb_Provider)
        Me.Controls.Add(Me.txt_Server)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "DbAccess"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "データベースアクセス"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_Server As System.Windows.Forms.TextBox
    Friend WithEvents cmb_Provider As System.Windows.Forms.ComboBox
    Friend WithEvents txt_UID As System.Windows.Forms.TextBox
    Friend WithEvents txt_Pass As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt_Connection As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btn_OpenFile As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btn_Connection As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_Initial_Catalog As System.Windows.Forms.TextBox
    Friend WithEvents btn_SaveCon As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
