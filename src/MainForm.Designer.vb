<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btn_Filter = New System.Windows.Forms.Button()
        Me.btn_Lock = New System.Windows.Forms.Button()
        Me.btn_DB = New System.Windows.Forms.Button()
        Me.Chk_LoadOption = New System.Windows.Forms.CheckBox()
        Me.btn_Find = New System.Windows.Forms.Button()
        Me.txt_Find = New System.Windows.Forms.TextBox()
        Me.btn_Edit = New System.Windows.Forms.Button()
        Me.btn_Sort = New System.Windows.Forms.Button()
        Me.btn_ClearColor = New System.Windows.Forms.Button()
        Me.btn_Paint = New System.Windows.Forms.Button()
        Me.btn_SaveAS = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Panel_Sort = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ListBox_SortSelKey_Index = New System.Windows.Forms.ListBox()
        Me.ListBox_Sort = New System.Windows.Forms.ListBox()
        Me.btn_SortSelKey_DEL = New System.Windows.Forms.Button()
        Me.btn_Sort_OK = New System.Windows.Forms.Button()
        Me.btn_SortSelKey_ADD = New System.Windows.Forms.Button()
        Me.btn_Sort_Cancel = New System.Windows.Forms.Button()
        Me.ListBox_SortSelKey = New System.Windows.Forms.ListBox()
        Me.Chk_Sort_DESC = New System.Windows.Forms.CheckBox()
        Me.ContextMenu_RowEdit = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.挿入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.削除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lbl_Msg = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lbl_FilePath = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lbl_CRLF = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lbl_DLMT = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lbl_EncType = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lbl_Zoom = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.拡張子の関連付けToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CSVを関連付けるToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CSVの関連付けを解除するToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.接続設定conを関連付けるToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.接続設定conの関連付けを解除するToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.バージョン情報ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Sort.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.ContextMenu_RowEdit.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.btn_Filter)
        Me.Panel1.Controls.Add(Me.btn_Lock)
        Me.Panel1.Controls.Add(Me.btn_DB)
        Me.Panel1.Controls.Add(Me.Chk_LoadOption)
        Me.Panel1.Controls.Add(Me.btn_Find)
        Me.Panel1.Controls.Add(Me.txt_Find)
        Me.Panel1.Controls.Add(Me.btn_Edit)
        Me.Panel1.Controls.Add(Me.btn_Sort)
        Me.Panel1.Controls.Add(Me.btn_ClearColor)
        Me.Panel1.Controls.Add(Me.btn_Paint)
        Me.Panel1.Controls.Add(Me.btn_SaveAS)
        Me.Panel1.Controls.Add(Me.btn_Save)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(674, 23)
        Me.Panel1.TabIndex = 0
        '
        'btn_Filter
        '
        Me.btn_Filter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Filter.AutoSize = True
        Me.btn_Filter.BackgroundImage = My.Resources.Resources.btn_Filter
        Me.btn_Filter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_Filter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Filter.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.btn_Filter.Location = New System.Drawing.Point(492, 0)
        Me.btn_Filter.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Filter.Name = "btn_Filter"
        Me.btn_Filter.Size = New System.Drawing.Size(26, 23)
        Me.btn_Filter.TabIndex = 14
        Me.btn_Filter.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btn_Filter.UseVisualStyleBackColor = True
        '
        'btn_Lock
        '
        Me.btn_Lock.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Lock.AutoSize = True
        Me.btn_Lock.BackgroundImage = My.Resources.Resources.btn_Pin
        Me.btn_Lock.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_Lock.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Lock.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.btn_Lock.Location = New System.Drawing.Point(517, 0)
        Me.btn_Lock.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Lock.Name = "btn_Lock"
        Me.btn_Lock.Size = New System.Drawing.Size(26, 23)
        Me.btn_Lock.TabIndex = 13
        Me.btn_Lock.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btn_Lock.UseVisualStyleBackColor = True
        '
        'btn_DB
        '
        Me.btn_DB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_DB.AutoSize = True
        Me.btn_DB.BackgroundImage = My.Resources.Resources.btn_DB
        Me.btn_DB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_DB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_DB.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.btn_DB.Location = New System.Drawing.Point(567, 0)
        Me.btn_DB.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_DB.Name = "btn_DB"
        Me.btn_DB.Size = New System.Drawing.Size(26, 23)
        Me.btn_DB.TabIndex = 12
        Me.btn_DB.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btn_DB.UseVisualStyleBackColor = True
        '
        'Chk_LoadOption
        '
        Me.Chk_LoadOption.AutoSize = True
        Me.Chk_LoadOption.Location = New System.Drawing.Point(216, 4)
        Me.Chk_LoadOption.Name = "Chk_LoadOption"
        Me.Chk_LoadOption.Size = New System.Drawing.Size(237, 19)
        Me.Chk_LoadOption.TabIndex = 11
        Me.Chk_LoadOption.Text = "ファイルオープン時に読込設定を開く"
        Me.Chk_LoadOption.UseVisualStyleBackColor = True
        '
        'btn_Find
        '
        Me.btn_Find.AutoSize = True
        Me.btn_Find.BackgroundImage = My.Resources.Resources.btn_Find
        Me.btn_Find.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_Find.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Find.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.btn_Find.Location = New System.Drawing.Point(184, 0)
        Me.btn_Find.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Find.Name = "btn_Find"
        Me.btn_Find.Size = New System.Drawing.Size(26, 23)
        Me.btn_Find.TabIndex = 10
        Me.btn_Find.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btn_Find.UseVisualStyleBackColor = True
        '
        'txt_Find
        '
        Me.txt_Find.Location = New System.Drawing.Point(56, 2)
        Me.txt_Find.Name = "txt_Find"
        Me.txt_Find.Size = New System.Drawing.Size(126, 22)
        Me.txt_Find.TabIndex = 9
        '
        'btn_Edit
        '
        Me.btn_Edit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Edit.AutoSize = True
        Me.btn_Edit.BackgroundImage = My.Resources.Resources.btn_Edit
        Me.btn_Edit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_Edit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Edit.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.btn_Edit.Location = New System.Drawing.Point(542, 0)
        Me.btn_Edit.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Edit.Name = "btn_Edit"
        Me.btn_Edit.Size = New System.Drawing.Size(26, 23)
        Me.btn_Edit.TabIndex = 8
        Me.btn_Edit.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btn_Edit.UseVisualStyleBackColor = True
        '
        'btn_Sort
        '
        Me.btn_Sort.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Sort.AutoSize = True
        Me.btn_Sort.BackgroundImage = My.Resources.Resources.btn_Sort
        Me.btn_Sort.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_Sort.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Sort.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.btn_Sort.Location = New System.Drawing.Point(592, 0)
        Me.btn_Sort.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Sort.Name = "btn_Sort"
        Me.btn_Sort.Size = New System.Drawing.Size(26, 23)
        Me.btn_Sort.TabIndex = 6
        Me.btn_Sort.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btn_Sort.UseVisualStyleBackColor = True
        '
        'btn_ClearColor
        '
        Me.btn_ClearColor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_ClearColor.AutoSize = True
        Me.btn_ClearColor.BackgroundImage = My.Resources.Resources.btn_Clear
        Me.btn_ClearColor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_ClearColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_ClearColor.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.btn_ClearColor.Location = New System.Drawing.Point(642, 0)
        Me.btn_ClearColor.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_ClearColor.Name = "btn_ClearColor"
        Me.btn_ClearColor.Size = New System.Drawing.Size(27, 23)
        Me.btn_ClearColor.TabIndex = 5
        Me.btn_ClearColor.UseVisualStyleBackColor = True
        '
        'btn_Paint
        '
        Me.btn_Paint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Paint.AutoSize = True
        Me.btn_Paint.BackgroundImage = My.Resources.Resources.btn_Paint
        Me.btn_Paint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_Paint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Paint.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.btn_Paint.Location = New System.Drawing.Point(617, 0)
        Me.btn_Paint.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Paint.Name = "btn_Paint"
        Me.btn_Paint.Size = New System.Drawing.Size(26, 23)
        Me.btn_Paint.TabIndex = 4
        Me.btn_Paint.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btn_Paint.UseVisualStyleBackColor = True
        '
        'btn_SaveAS
        '
        Me.btn_SaveAS.AutoSize = True
        Me.btn_SaveAS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SaveAS.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.btn_SaveAS.Image = My.Resources.Resources.btn_UpdAs
        Me.btn_SaveAS.Location = New System.Drawing.Point(26, 0)
        Me.btn_SaveAS.Name = "btn_SaveAS"
        Me.btn_SaveAS.Size = New System.Drawing.Size(24, 24)
        Me.btn_SaveAS.TabIndex = 1
        Me.btn_SaveAS.UseVisualStyleBackColor = True
        '
        'btn_Save
        '
        Me.btn_Save.AutoSize = True
        Me.btn_Save.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Save.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.btn_Save.Image = My.Resources.Resources.btn_Upd
        Me.btn_Save.Location = New System.Drawing.Point(3, 0)
        Me.btn_Save.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(24, 24)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowDrop = True
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(674, 286)
        Me.DataGridView1.TabIndex = 1
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Panel_Sort
        '
        Me.Panel_Sort.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Sort.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Panel_Sort.Controls.Add(Me.GroupBox2)
        Me.Panel_Sort.Location = New System.Drawing.Point(343, 24)
        Me.Panel_Sort.Name = "Panel_Sort"
        Me.Panel_Sort.Padding = New System.Windows.Forms.Padding(8)
        Me.Panel_Sort.Size = New System.Drawing.Size(329, 278)
        Me.Panel_Sort.TabIndex = 2
        Me.Panel_Sort.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ListBox_SortSelKey_Index)
        Me.GroupBox2.Controls.Add(Me.ListBox_Sort)
        Me.GroupBox2.Controls.Add(Me.btn_SortSelKey_DEL)
        Me.GroupBox2.Controls.Add(Me.btn_Sort_OK)
        Me.GroupBox2.Controls.Add(Me.btn_SortSelKey_ADD)
        Me.GroupBox2.Controls.Add(Me.btn_Sort_Cancel)
        Me.GroupBox2.Controls.Add(Me.ListBox_SortSelKey)
        Me.GroupBox2.Controls.Add(Me.Chk_Sort_DESC)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.ForeColor = System.Drawing.Color.White
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(3, 8, 3, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(313, 262)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "キー列を指定した並び替え"
        '
        'ListBox_SortSelKey_Index
        '
        Me.ListBox_SortSelKey_Index.FormattingEnabled = True
        Me.ListBox_SortSelKey_Index.ItemHeight = 15
        Me.ListBox_SortSelKey_Index.Location = New System.Drawing.Point(207, 97)
        Me.ListBox_SortSelKey_Index.Name = "ListBox_SortSelKey_Index"
        Me.ListBox_SortSelKey_Index.Size = New System.Drawing.Size(120, 79)
        Me.ListBox_SortSelKey_Index.TabIndex = 6
        Me.ListBox_SortSelKey_Index.Visible = False
        '
        'ListBox_Sort
        '
        Me.ListBox_Sort.Dock = System.Windows.Forms.DockStyle.Left
        Me.ListBox_Sort.FormattingEnabled = True
        Me.ListBox_Sort.ItemHeight = 15
        Me.ListBox_Sort.Location = New System.Drawing.Point(3, 37)
        Me.ListBox_Sort.Name = "ListBox_Sort"
        Me.ListBox_Sort.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBox_Sort.Size = New System.Drawing.Size(120, 222)
        Me.ListBox_Sort.TabIndex = 0
        '
        'btn_SortSelKey_DEL
        '
        Me.btn_SortSelKey_DEL.ForeColor = System.Drawing.Color.Black
        Me.btn_SortSelKey_DEL.Location = New System.Drawing.Point(129, 76)
        Me.btn_SortSelKey_DEL.Name = "btn_SortSelKey_DEL"
        Me.btn_SortSelKey_DEL.Size = New System.Drawing.Size(53, 23)
        Me.btn_SortSelKey_DEL.TabIndex = 5
        Me.btn_SortSelKey_DEL.Text = "<<"
        Me.btn_SortSelKey_DEL.UseVisualStyleBackColor = True
        '
        'btn_Sort_OK
        '
        Me.btn_Sort_OK.ForeColor = System.Drawing.Color.Black
        Me.btn_Sort_OK.Location = New System.Drawing.Point(129, 138)
        Me.btn_Sort_OK.Name = "btn_Sort_OK"
        Me.btn_Sort_OK.Size = New System.Drawing.Size(53, 34)
        Me.btn_Sort_OK.TabIndex = 1
        Me.btn_Sort_OK.Text = "OK"
        Me.btn_Sort_OK.UseVisualStyleBackColor = True
        '
        'btn_SortSelKey_ADD
        '
        Me.btn_SortSelKey_ADD.ForeColor = System.Drawing.Color.Black
        Me.btn_SortSelKey_ADD.Location = New System.Drawing.Point(129, 47)
        Me.btn_SortSelKey_ADD.Name = "btn_SortSelKey_ADD"
        Me.btn_SortSelKey_ADD.Size = New System.Drawing.Size(53, 23)
        Me.btn_SortSelKey_ADD.TabIndex = 4
        Me.btn_SortSelKey_ADD.Text = ">>"
        Me.btn_SortSelKey_ADD.UseVisualStyleBackColor = True
        '
        'btn_Sort_Cancel
        '
        Me.btn_Sort_Cancel.ForeColor = System.Drawing.Color.Black
        Me.btn_Sort_Cancel.Location = New System.Drawing.Point(129, 177)
        Me.btn_Sort_Cancel.Name = "btn_Sort_Cancel"
        Me.btn_Sort_Cancel.Size = New System.Drawing.Size(53, 34)
        Me.btn_Sort_Cancel.TabIndex = 2
        Me.btn_Sort_Cancel.Text = "Cancel"
        Me.btn_Sort_Cancel.UseVisualStyleBackColor = True
        '
        'ListBox_SortSelKey
        '
        Me.ListBox_SortSelKey.Dock = System.Windows.Forms.DockStyle.Right
        Me.ListBox_SortSelKey.FormattingEnabled = True
        Me.ListBox_SortSelKey.ItemHeight = 15
        Me.ListBox_SortSelKey.Location = New System.Drawing.Point(190, 37)
        Me.ListBox_SortSelKey.Name = "ListBox_SortSelKey"
        Me.ListBox_SortSelKey.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBox_SortSelKey.Size = New System.Drawing.Size(120, 222)
        Me.ListBox_SortSelKey.TabIndex = 3
        '
        'Chk_Sort_DESC
        '
        Me.Chk_Sort_DESC.AutoSize = True
        Me.Chk_Sort_DESC.Dock = System.Windows.Forms.DockStyle.Top
        Me.Chk_Sort_DESC.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Chk_Sort_DESC.ForeColor = System.Drawing.Color.White
        Me.Chk_Sort_DESC.Location = New System.Drawing.Point(3, 18)
        Me.Chk_Sort_DESC.Name = "Chk_Sort_DESC"
        Me.Chk_Sort_DESC.Size = New System.Drawing.Size(307, 19)
        Me.Chk_Sort_DESC.TabIndex = 9
        Me.Chk_Sort_DESC.Text = "降順で並び替える"
        Me.Chk_Sort_DESC.UseVisualStyleBackColor = True
        '
        'ContextMenu_RowEdit
        '
        Me.ContextMenu_RowEdit.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenu_RowEdit.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.挿入ToolStripMenuItem, Me.削除ToolStripMenuItem})
        Me.ContextMenu_RowEdit.Name = "ContextMenu_RowEdit"
        Me.ContextMenu_RowEdit.Size = New System.Drawing.Size(109, 52)
        '
        '挿入ToolStripMenuItem
        '
        Me.挿入ToolStripMenuItem.Name = "挿入ToolStripMenuItem"
        Me.挿入ToolStripMenuItem.Size = New System.Drawing.Size(108, 24)
        Me.挿入ToolStripMenuItem.Text = "挿入"
        '
        '削除ToolStripMenuItem
        '
        Me.削除ToolStripMenuItem.Name = "削除ToolStripMenuItem"
        Me.削除ToolStripMenuItem.Size = New System.Drawing.Size(108, 24)
        Me.削除ToolStripMenuItem.Text = "削除"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lbl_Msg, Me.lbl_FilePath, Me.lbl_CRLF, Me.lbl_DLMT, Me.lbl_EncType, Me.ToolStripStatusLabel2, Me.lbl_Zoom})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 309)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(674, 28)
        Me.StatusStrip1.TabIndex = 7
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lbl_Msg
        '
        Me.lbl_Msg.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lbl_Msg.Name = "lbl_Msg"
        Me.lbl_Msg.Size = New System.Drawing.Size(64, 23)
        Me.lbl_Msg.Text = "           "
        Me.lbl_Msg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_FilePath
        '
        Me.lbl_FilePath.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lbl_FilePath.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenInner
        Me.lbl_FilePath.Name = "lbl_FilePath"
        Me.lbl_FilePath.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.lbl_FilePath.Size = New System.Drawing.Size(370, 23)
        Me.lbl_FilePath.Spring = True
        Me.lbl_FilePath.Text = "ヒント：「ファイルを開く」・CSVファイルをドラッグ＆ドロップ。"
        Me.lbl_FilePath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_CRLF
        '
        Me.lbl_CRLF.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lbl_CRLF.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.lbl_CRLF.Name = "lbl_CRLF"
        Me.lbl_CRLF.Size = New System.Drawing.Size(50, 23)
        Me.lbl_CRLF.Text = "CRLF"
        '
        'lbl_DLMT
        '
        Me.lbl_DLMT.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lbl_DLMT.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.lbl_DLMT.Name = "lbl_DLMT"
        Me.lbl_DLMT.Size = New System.Drawing.Size(54, 23)
        Me.lbl_DLMT.Text = "DLMT"
        '
        'lbl_EncType
        '
        Me.lbl_EncType.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lbl_EncType.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.lbl_EncType.Name = "lbl_EncType"
        Me.lbl_EncType.Size = New System.Drawing.Size(66, 23)
        Me.lbl_EncType.Text = "Encode"
        Me.lbl_EncType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(55, 23)
        Me.ToolStripStatusLabel2.Text = "Zoom"
        '
        'lbl_Zoom
        '
        Me.lbl_Zoom.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lbl_Zoom.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.lbl_Zoom.Name = "lbl_Zoom"
        Me.lbl_Zoom.Overflow = System.Windows.Forms.ToolStripItemOverflow.Always
        Me.lbl_Zoom.Size = New System.Drawing.Size(40, 23)
        Me.lbl_Zoom.Text = "100"
        Me.lbl_Zoom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.DataGridView1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panel2.Location = New System.Drawing.Point(0, 23)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(674, 286)
        Me.Panel2.TabIndex = 8
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Csv Editor DB+"
        Me.NotifyIcon1.Visible = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.拡張子の関連付けToolStripMenuItem, Me.バージョン情報ToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(193, 76)
        '
        '拡張子の関連付けToolStripMenuItem
        '
        Me.拡張子の関連付けToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CSVを関連付けるToolStripMenuItem, Me.CSVの関連付けを解除するToolStripMenuItem, Me.接続設定conを関連付けるToolStripMenuItem, Me.接続設定conの関連付けを解除するToolStripMenuItem})
        Me.拡張子の関連付けToolStripMenuItem.Name = "拡張子の関連付けToolStripMenuItem"
        Me.拡張子の関連付けToolStripMenuItem.Size = New System.Drawing.Size(192, 24)
        Me.拡張子の関連付けToolStripMenuItem.Text = "拡張子の関連付け"
        '
        'CSVを関連付けるToolStripMenuItem
        '
        Me.CSVを関連付けるToolStripMenuItem.Name = "CSVを関連付けるToolStripMenuItem"
        Me.CSVを関連付けるToolStripMenuItem.Size = New System.Drawing.Size(312, 24)
        Me.CSVを関連付けるToolStripMenuItem.Text = "CSVを関連付ける"
        '
        'CSVの関連付けを解除するToolStripMenuItem
        '
        Me.CSVの関連付けを解除するToolStripMenuItem.Name = "CSVの関連付けを解除するToolStripMenuItem"
        Me.CSVの関連付けを解除するToolStripMenuItem.Size = New System.Drawing.Size(312, 24)
        Me.CSVの関連付けを解除するToolStripMenuItem.Text = "CSVの関連付けを解除する"
        '
        '接続設定conを関連付けるToolStripMenuItem
        '
        Me.接続設定conを関連付けるToolStripMenuItem.Name = "接続設定conを関連付けるToolStripMenuItem"
        Me.接続設定conを関連付けるToolStripMenuItem.Size = New System.Drawing.Size(312, 24)
        Me.接続設定conを関連付けるToolStripMenuItem.Text = "接続設定(con)を関連付ける"
        '
        '接続設定conの関連付けを解除するToolStripMenuItem
        '
        Me.接続設定conの関連付けを解除するToolStripMenuItem.Name = "接続設定conの関連付けを解除するToolStripMenuItem"
        Me.接続設定conの関連付けを解除するToolStripMenuItem.Size = New System.Drawing.Size(312, 24)
        Me.接続設定conの関連付けを解除するToolStripMenuItem.Text = "接続設定(con)の関連付けを解除する"
        '
        'バージョン情報ToolStripMenuItem
        '
        Me.バージョン情報ToolStripMenuItem.Name = "バージョン情報ToolStripMenuItem"
        Me.バージョン情報ToolStripMenuItem.Size = New System.Drawing.Size(192, 24)
        Me.バージョン情報ToolStripMenuItem.Text = "バージョン情報"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(192, 24)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 3000
        '
        'MainForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(674, 337)
        Me.Controls.Add(Me.Panel_Sort)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(690, 375)
        Me.Name = "MainForm"
        Me.Text = "CSV Editr DB+"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Sort.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ContextMenu_RowEdit.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_SaveAS As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btn_ClearColor As System.Windows.Forms.Button
    Friend WithEvents btn_Paint As System.Windows.Forms.Button
    Friend WithEvents btn_Sort As System.Windows.Forms.Button
    Friend WithEvents Panel_Sort As System.Windows.Forms.Panel
    Friend WithEvents btn_Sort_Cancel As System.Windows.Forms.Button
    Friend WithEvents btn_Sort_OK As System.Windows.Forms.Button
    Friend WithEvents ListBox_Sort As System.Windows.Forms.ListBox
    Friend WithEvents btn_SortSelKey_DEL As System.Windows.Forms.Button
    Friend WithEvents btn_SortSelKey_ADD As System.Windows.Forms.Button
    Friend WithEvents ListBox_SortSelKey As System.Windows.Forms.ListBox
    Friend WithEvents ListBox_SortSelKey_Index As System.Windows.Forms.ListBox
    Friend WithEvents btn_Edit As System.Windows.Forms.Button
    Friend WithEvents ContextMenu_RowEdit As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 挿入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 削除ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents btn_Find As System.Windows.Forms.Button
    Friend WithEvents txt_Find As System.Windows.Forms.TextBox
    Friend WithEvents Chk_LoadOption As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lbl_Msg As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lbl_FilePath As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lbl_Zoom As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lbl_CRLF As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lbl_EncType As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lbl_DLMT As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Chk_Sort_DESC As System.Windows.Forms.CheckBox
    Friend WithEvents btn_DB As System.Windows.Forms.Button
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 拡張子の関連付けToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents バージョン情報ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CSVを関連付けるToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CSVの関連付けを解除するToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 接続設定conを関連付けるToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 接続設定conの関連付けを解除するToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btn_Lock As System.Windows.Forms.Button
    Friend WithEvents btn_Filter As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

End Class
