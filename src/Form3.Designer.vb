<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form3))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.G = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.開始 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.終了 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ファイル名 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.行削除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.行コピーToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.行貼付挿入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.行直上に貼付挿入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.行切取ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.分割グループ指定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.グループ１ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.グループ２ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.グループ３ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.グループ４ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.グループ５ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.指定解除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.VlcControl1 = New Vlc.DotNet.Forms.VlcControl()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Label8 = New System.Windows.Forms.Label()
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown()
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VlcControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(198, 361)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "送り"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(117, 361)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "戻り"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 200
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(55, 363)
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(34, 19)
        Me.NumericUpDown1.TabIndex = 3
        Me.NumericUpDown1.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 366)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "移動量"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(94, 365)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 12)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "秒"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(13, 422)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(88, 16)
        Me.CheckBox1.TabIndex = 6
        Me.CheckBox1.Text = "ﾎｲｰﾙを使用"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 397)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 12)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "移動量"
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Location = New System.Drawing.Point(55, 394)
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(34, 19)
        Me.NumericUpDown2.TabIndex = 7
        Me.NumericUpDown2.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(94, 398)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 12)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "秒"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.G, Me.開始, Me.終了, Me.ファイル名})
        Me.DataGridView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView1.Location = New System.Drawing.Point(499, 13)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowTemplate.Height = 21
        Me.DataGridView1.Size = New System.Drawing.Size(289, 292)
        Me.DataGridView1.TabIndex = 10
        '
        'G
        '
        Me.G.FillWeight = 20.0!
        Me.G.HeaderText = "G"
        Me.G.Name = "G"
        Me.G.Width = 20
        '
        '開始
        '
        Me.開始.HeaderText = "開始"
        Me.開始.Name = "開始"
        Me.開始.Width = 60
        '
        '終了
        '
        Me.終了.HeaderText = "終了"
        Me.終了.Name = "終了"
        Me.終了.Width = 60
        '
        'ファイル名
        '
        Me.ファイル名.HeaderText = "ファイル名"
        Me.ファイル名.Name = "ファイル名"
        Me.ファイル名.Width = 1000
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.行削除ToolStripMenuItem, Me.行コピーToolStripMenuItem, Me.行貼付挿入ToolStripMenuItem, Me.行直上に貼付挿入ToolStripMenuItem, Me.行切取ToolStripMenuItem, Me.分割グループ指定ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(168, 136)
        '
        '行削除ToolStripMenuItem
        '
        Me.行削除ToolStripMenuItem.Name = "行削除ToolStripMenuItem"
        Me.行削除ToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.行削除ToolStripMenuItem.Text = "行削除"
        '
        '行コピーToolStripMenuItem
        '
        Me.行コピーToolStripMenuItem.Name = "行コピーToolStripMenuItem"
        Me.行コピーToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.行コピーToolStripMenuItem.Text = "行コピー"
        '
        '行貼付挿入ToolStripMenuItem
        '
        Me.行貼付挿入ToolStripMenuItem.Name = "行貼付挿入ToolStripMenuItem"
        Me.行貼付挿入ToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.行貼付挿入ToolStripMenuItem.Text = "行直下に貼付挿入"
        '
        '行直上に貼付挿入ToolStripMenuItem
        '
        Me.行直上に貼付挿入ToolStripMenuItem.Name = "行直上に貼付挿入ToolStripMenuItem"
        Me.行直上に貼付挿入ToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.行直上に貼付挿入ToolStripMenuItem.Text = "行直上に貼付挿入"
        '
        '行切取ToolStripMenuItem
        '
        Me.行切取ToolStripMenuItem.Name = "行切取ToolStripMenuItem"
        Me.行切取ToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.行切取ToolStripMenuItem.Text = "行切取"
        '
        '分割グループ指定ToolStripMenuItem
        '
        Me.分割グループ指定ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.グループ１ToolStripMenuItem, Me.グループ２ToolStripMenuItem, Me.グループ３ToolStripMenuItem, Me.グループ４ToolStripMenuItem, Me.グループ５ToolStripMenuItem, Me.指定解除ToolStripMenuItem})
        Me.分割グループ指定ToolStripMenuItem.Name = "分割グループ指定ToolStripMenuItem"
        Me.分割グループ指定ToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.分割グループ指定ToolStripMenuItem.Text = "分割グループ指定"
        '
        'グループ１ToolStripMenuItem
        '
        Me.グループ１ToolStripMenuItem.Name = "グループ１ToolStripMenuItem"
        Me.グループ１ToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.グループ１ToolStripMenuItem.Text = "グループ１"
        '
        'グループ２ToolStripMenuItem
        '
        Me.グループ２ToolStripMenuItem.Name = "グループ２ToolStripMenuItem"
        Me.グループ２ToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.グループ２ToolStripMenuItem.Text = "グループ２"
        '
        'グループ３ToolStripMenuItem
        '
        Me.グループ３ToolStripMenuItem.Name = "グループ３ToolStripMenuItem"
        Me.グループ３ToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.グループ３ToolStripMenuItem.Text = "グループ３"
        '
        'グループ４ToolStripMenuItem
        '
        Me.グループ４ToolStripMenuItem.Name = "グループ４ToolStripMenuItem"
        Me.グループ４ToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.グループ４ToolStripMenuItem.Text = "グループ４"
        '
        'グループ５ToolStripMenuItem
        '
        Me.グループ５ToolStripMenuItem.Name = "グループ５ToolStripMenuItem"
        Me.グループ５ToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.グループ５ToolStripMenuItem.Text = "グループ５"
        '
        '指定解除ToolStripMenuItem
        '
        Me.指定解除ToolStripMenuItem.Name = "指定解除ToolStripMenuItem"
        Me.指定解除ToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.指定解除ToolStripMenuItem.Text = "指定解除"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(448, 334)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 12)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Label5"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(286, 362)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 12
        Me.Button3.Text = "開始追加"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(367, 362)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 13
        Me.Button4.Text = "終了追加"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(499, 332)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(289, 35)
        Me.TextBox1.TabIndex = 14
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(498, 317)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 12)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "保存ファイル名"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(499, 406)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(288, 23)
        Me.Button5.TabIndex = 16
        Me.Button5.Text = "時間設定保存"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(499, 377)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(97, 23)
        Me.Button6.TabIndex = 17
        Me.Button6.Text = "ファイル選択進む"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(599, 377)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(94, 23)
        Me.Button7.TabIndex = 18
        Me.Button7.Text = "ファイル選択戻る"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(117, 392)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(75, 23)
        Me.Button8.TabIndex = 20
        Me.Button8.Text = "戻り"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(198, 392)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(75, 23)
        Me.Button9.TabIndex = 19
        Me.Button9.Text = "送り"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(117, 422)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(75, 23)
        Me.Button10.TabIndex = 21
        Me.Button10.Text = "CMｶｯﾄ開始"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(383, 387)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(58, 32)
        Me.PictureBox1.TabIndex = 22
        Me.PictureBox1.TabStop = False
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(198, 422)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(75, 23)
        Me.Button11.TabIndex = 23
        Me.Button11.Text = "CMｶｯﾄ停止"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Timer2
        '
        Me.Timer2.Interval = 200
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(383, 419)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(58, 31)
        Me.PictureBox2.TabIndex = 24
        Me.PictureBox2.TabStop = False
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(13, 162)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox2.Size = New System.Drawing.Size(479, 128)
        Me.TextBox2.TabIndex = 25
        Me.TextBox2.Visible = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(286, 428)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(93, 16)
        Me.CheckBox2.TabIndex = 26
        Me.CheckBox2.Text = "トレースを表示"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(704, 380)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox3.TabIndex = 27
        Me.CheckBox3.Text = "連続処理"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(286, 392)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(75, 23)
        Me.Button12.TabIndex = 28
        Me.Button12.Text = "開終変更"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'VlcControl1
        '
        Me.VlcControl1.BackColor = System.Drawing.Color.Black
        Me.VlcControl1.Location = New System.Drawing.Point(12, 12)
        Me.VlcControl1.Name = "VlcControl1"
        Me.VlcControl1.Size = New System.Drawing.Size(480, 270)
        Me.VlcControl1.Spu = -1
        Me.VlcControl1.TabIndex = 29
        Me.VlcControl1.Text = "VlcControl1"
        Me.VlcControl1.VlcLibDirectory = Nothing
        Me.VlcControl1.VlcMediaplayerOptions = Nothing
        '
        'TrackBar1
        '
        Me.TrackBar1.Location = New System.Drawing.Point(3, 297)
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(490, 45)
        Me.TrackBar1.TabIndex = 30
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(13, 328)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(39, 23)
        Me.Button13.TabIndex = 31
        Me.Button13.Text = "再生"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(55, 328)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(65, 23)
        Me.Button14.TabIndex = 32
        Me.Button14.Text = "一時停止"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(126, 328)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(45, 23)
        Me.Button15.TabIndex = 33
        Me.Button15.Text = "停止"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(400, 334)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 12)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "Label7"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(177, 333)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 12)
        Me.Label8.TabIndex = 36
        Me.Label8.Text = "Rate"
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Location = New System.Drawing.Point(210, 330)
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(34, 19)
        Me.NumericUpDown3.TabIndex = 35
        Me.NumericUpDown3.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Checked = True
        Me.CheckBox4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox4.Location = New System.Drawing.Point(257, 333)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(49, 16)
        Me.CheckBox4.TabIndex = 37
        Me.CheckBox4.Text = "Mute"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(308, 334)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 12)
        Me.Label9.TabIndex = 39
        Me.Label9.Text = "PTime"
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.Location = New System.Drawing.Point(345, 331)
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Size = New System.Drawing.Size(34, 19)
        Me.NumericUpDown4.TabIndex = 38
        Me.NumericUpDown4.Value = New Decimal(New Integer() {33, 0, 0, 0})
        '
        'Timer5
        '
        Me.Timer5.Interval = 10
        '
        'Form3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.NumericUpDown4)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.NumericUpDown3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.TrackBar1)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.NumericUpDown2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.NumericUpDown1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.VlcControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form3"
        Me.Text = "分割設定"
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VlcControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Timer1 As Timer
    Friend WithEvents NumericUpDown1 As NumericUpDown
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents Label3 As Label
    Friend WithEvents NumericUpDown2 As NumericUpDown
    Friend WithEvents Label4 As Label
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents Label5 As Label
    Friend WithEvents Button3 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Button5 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents Button8 As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents 行削除ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Button10 As Button
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Button11 As Button
    Friend WithEvents Timer2 As Timer
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents Button12 As Button
    Friend WithEvents 行コピーToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 行貼付挿入ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 行直上に貼付挿入ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 行切取ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents G As DataGridViewTextBoxColumn
    Friend WithEvents 開始 As DataGridViewTextBoxColumn
    Friend WithEvents 終了 As DataGridViewTextBoxColumn
    Friend WithEvents ファイル名 As DataGridViewTextBoxColumn
    Friend WithEvents 分割グループ指定ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents グループ１ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents グループ２ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents グループ３ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents グループ４ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents グループ５ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 指定解除ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VlcControl1 As Vlc.DotNet.Forms.VlcControl
    Friend WithEvents TrackBar1 As TrackBar
    Friend WithEvents Button13 As Button
    Friend WithEvents Button14 As Button
    Friend WithEvents Button15 As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents Timer3 As Timer
    Friend WithEvents Timer4 As Timer
    Friend WithEvents Label8 As Label
    Friend WithEvents NumericUpDown3 As NumericUpDown
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents Label9 As Label
    Friend WithEvents NumericUpDown4 As NumericUpDown
    Friend WithEvents Timer5 As Timer
End Class
