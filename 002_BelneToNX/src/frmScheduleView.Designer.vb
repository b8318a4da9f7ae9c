<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScheduleView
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScheduleView))
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.InfoLabel = New System.Windows.Forms.Label()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.MemoLargeBtn = New System.Windows.Forms.Button()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.BackBtn1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DateSelBtn = New System.Windows.Forms.Button()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BackBtn2 = New System.Windows.Forms.Button()
        Me.NextBtn1 = New System.Windows.Forms.Button()
        Me.BackBtn3 = New System.Windows.Forms.Button()
        Me.HomeBtn = New System.Windows.Forms.Button()
        Me.NextBtn3 = New System.Windows.Forms.Button()
        Me.NextBtn2 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.VisibleBtn = New System.Windows.Forms.Button()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.csInput = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.csDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.csCancel = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip3 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1})
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowTemplate.Height = 21
        Me.DataGridView1.Size = New System.Drawing.Size(820, 392)
        Me.DataGridView1.TabIndex = 0
        '
        'Column1
        '
        Me.Column1.HeaderText = "Column1"
        Me.Column1.Name = "Column1"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.Panel3)
        Me.GroupBox4.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(5, 205)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(8, 6, 8, 6)
        Me.GroupBox4.Size = New System.Drawing.Size(165, 186)
        Me.GroupBox4.TabIndex = 63
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "菜園写真"
        '
        'Panel3
        '
        Me.Panel3.AutoScroll = True
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(8, 24)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(149, 156)
        Me.Panel3.TabIndex = 0
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.InfoLabel)
        Me.GroupBox5.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(5, 17)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(8, 6, 8, 6)
        Me.GroupBox5.Size = New System.Drawing.Size(165, 182)
        Me.GroupBox5.TabIndex = 62
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "菜園情報"
        '
        'InfoLabel
        '
        Me.InfoLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InfoLabel.Location = New System.Drawing.Point(8, 24)
        Me.InfoLabel.Margin = New System.Windows.Forms.Padding(3)
        Me.InfoLabel.Name = "InfoLabel"
        Me.InfoLabel.Size = New System.Drawing.Size(149, 152)
        Me.InfoLabel.TabIndex = 0
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 578)
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.GroupBox3)
        Me.SplitContainer3.Panel1.Padding = New System.Windows.Forms.Padding(4, 0, 0, 8)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.GroupBox1)
        Me.SplitContainer3.Panel2.Controls.Add(Me.GroupBox2)
        Me.SplitContainer3.Panel2.Padding = New System.Windows.Forms.Padding(0, 0, 0, 8)
        Me.SplitContainer3.Size = New System.Drawing.Size(980, 127)
        Me.SplitContainer3.SplitterDistance = 332
        Me.SplitContainer3.TabIndex = 62
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.MemoLargeBtn)
        Me.GroupBox3.Controls.Add(Me.RichTextBox1)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(4, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(10, 2, 26, 8)
        Me.GroupBox3.Size = New System.Drawing.Size(328, 119)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "メモ"
        '
        'MemoLargeBtn
        '
        Me.MemoLargeBtn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MemoLargeBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MemoLargeBtn.FlatAppearance.BorderSize = 0
        Me.MemoLargeBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MemoLargeBtn.Image = CType(resources.GetObject("MemoLargeBtn.Image"), System.Drawing.Image)
        Me.MemoLargeBtn.Location = New System.Drawing.Point(303, 12)
        Me.MemoLargeBtn.Name = "MemoLargeBtn"
        Me.MemoLargeBtn.Size = New System.Drawing.Size(21, 24)
        Me.MemoLargeBtn.TabIndex = 2
        Me.MemoLargeBtn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip3.SetToolTip(Me.MemoLargeBtn, "メモを大きなビューアで開く")
        Me.MemoLargeBtn.UseVisualStyleBackColor = True
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox1.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RichTextBox1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.RichTextBox1.Location = New System.Drawing.Point(10, 20)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.RichTextBox1.Size = New System.Drawing.Size(292, 91)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(6, 2, 6, 6)
        Me.GroupBox1.Size = New System.Drawing.Size(219, 119)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "お気に入りURL"
        '
        'Panel1
        '
        Me.Panel1.AllowDrop = True
        Me.Panel1.AutoScroll = True
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(6, 20)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(207, 93)
        Me.Panel1.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel2)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupBox2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(397, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(8, 2, 8, 6)
        Me.GroupBox2.Size = New System.Drawing.Size(247, 119)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ファイルリンク"
        '
        'Panel2
        '
        Me.Panel2.AllowDrop = True
        Me.Panel2.AutoScroll = True
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(8, 20)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(231, 93)
        Me.Panel2.TabIndex = 2
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 36)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.DataGridView1)
        Me.SplitContainer2.Panel1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 8)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.GroupBox4)
        Me.SplitContainer2.Panel2.Controls.Add(Me.GroupBox5)
        Me.SplitContainer2.Panel2.Padding = New System.Windows.Forms.Padding(0, 0, 0, 8)
        Me.SplitContainer2.Size = New System.Drawing.Size(1000, 400)
        Me.SplitContainer2.SplitterDistance = 820
        Me.SplitContainer2.TabIndex = 104
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.Control
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1000, 35)
        Me.Panel4.TabIndex = 111
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Transparent
        Me.Panel5.Controls.Add(Me.CheckBox1)
        Me.Panel5.Controls.Add(Me.BackBtn1)
        Me.Panel5.Controls.Add(Me.Label2)
        Me.Panel5.Controls.Add(Me.DateSelBtn)
        Me.Panel5.Controls.Add(Me.ComboBox1)
        Me.Panel5.Controls.Add(Me.Label1)
        Me.Panel5.Controls.Add(Me.BackBtn2)
        Me.Panel5.Controls.Add(Me.NextBtn1)
        Me.Panel5.Controls.Add(Me.BackBtn3)
        Me.Panel5.Controls.Add(Me.HomeBtn)
        Me.Panel5.Controls.Add(Me.NextBtn3)
        Me.Panel5.Controls.Add(Me.NextBtn2)
        Me.Panel5.Location = New System.Drawing.Point(14, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(966, 35)
        Me.Panel5.TabIndex = 107
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(756, 9)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(111, 22)
        Me.CheckBox1.TabIndex = 107
        Me.CheckBox1.Text = "日付順に並べる"
        Me.ToolTip3.SetToolTip(Me.CheckBox1, "チェックを外すとデフォルトの順（分類の昇順→作物の昇順）に並ぶ")
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'BackBtn1
        '
        Me.BackBtn1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BackBtn1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BackBtn1.Image = CType(resources.GetObject("BackBtn1.Image"), System.Drawing.Image)
        Me.BackBtn1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BackBtn1.Location = New System.Drawing.Point(131, 5)
        Me.BackBtn1.Name = "BackBtn1"
        Me.BackBtn1.Size = New System.Drawing.Size(64, 25)
        Me.BackBtn1.TabIndex = 105
        Me.BackBtn1.Text = "1日"
        Me.BackBtn1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BackBtn1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(645, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "日数"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DateSelBtn
        '
        Me.DateSelBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DateSelBtn.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DateSelBtn.Image = CType(resources.GetObject("DateSelBtn.Image"), System.Drawing.Image)
        Me.DateSelBtn.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.DateSelBtn.Location = New System.Drawing.Point(522, 5)
        Me.DateSelBtn.Name = "DateSelBtn"
        Me.DateSelBtn.Size = New System.Drawing.Size(102, 25)
        Me.DateSelBtn.TabIndex = 106
        Me.DateSelBtn.Text = "先頭年月日"
        Me.DateSelBtn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip3.SetToolTip(Me.DateSelBtn, "表示範囲の先頭日を指定する")
        Me.DateSelBtn.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"小", "中", "大"})
        Me.ComboBox1.Location = New System.Drawing.Point(679, 5)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(40, 26)
        Me.ComboBox1.TabIndex = 0
        Me.ToolTip3.SetToolTip(Me.ComboBox1, "表示日数を指定する")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(477, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 18)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "先頭日"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BackBtn2
        '
        Me.BackBtn2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BackBtn2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BackBtn2.Image = CType(resources.GetObject("BackBtn2.Image"), System.Drawing.Image)
        Me.BackBtn2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BackBtn2.Location = New System.Drawing.Point(67, 5)
        Me.BackBtn2.Name = "BackBtn2"
        Me.BackBtn2.Size = New System.Drawing.Size(64, 25)
        Me.BackBtn2.TabIndex = 2
        Me.BackBtn2.Text = "1画面"
        Me.BackBtn2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BackBtn2.UseVisualStyleBackColor = True
        '
        'NextBtn1
        '
        Me.NextBtn1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NextBtn1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NextBtn1.Image = CType(resources.GetObject("NextBtn1.Image"), System.Drawing.Image)
        Me.NextBtn1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.NextBtn1.Location = New System.Drawing.Point(259, 6)
        Me.NextBtn1.Name = "NextBtn1"
        Me.NextBtn1.Size = New System.Drawing.Size(64, 25)
        Me.NextBtn1.TabIndex = 104
        Me.NextBtn1.Text = "1日"
        Me.NextBtn1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.NextBtn1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.NextBtn1.UseVisualStyleBackColor = True
        '
        'BackBtn3
        '
        Me.BackBtn3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BackBtn3.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BackBtn3.Image = CType(resources.GetObject("BackBtn3.Image"), System.Drawing.Image)
        Me.BackBtn3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BackBtn3.Location = New System.Drawing.Point(3, 5)
        Me.BackBtn3.Name = "BackBtn3"
        Me.BackBtn3.Size = New System.Drawing.Size(64, 25)
        Me.BackBtn3.TabIndex = 2
        Me.BackBtn3.Text = "1か月"
        Me.BackBtn3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BackBtn3.UseVisualStyleBackColor = True
        '
        'HomeBtn
        '
        Me.HomeBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HomeBtn.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HomeBtn.Image = CType(resources.GetObject("HomeBtn.Image"), System.Drawing.Image)
        Me.HomeBtn.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.HomeBtn.Location = New System.Drawing.Point(195, 6)
        Me.HomeBtn.Name = "HomeBtn"
        Me.HomeBtn.Size = New System.Drawing.Size(64, 25)
        Me.HomeBtn.TabIndex = 2
        Me.HomeBtn.Text = "当日"
        Me.HomeBtn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.HomeBtn.UseVisualStyleBackColor = True
        '
        'NextBtn3
        '
        Me.NextBtn3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NextBtn3.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NextBtn3.Image = CType(resources.GetObject("NextBtn3.Image"), System.Drawing.Image)
        Me.NextBtn3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.NextBtn3.Location = New System.Drawing.Point(387, 6)
        Me.NextBtn3.Name = "NextBtn3"
        Me.NextBtn3.Size = New System.Drawing.Size(64, 25)
        Me.NextBtn3.TabIndex = 2
        Me.NextBtn3.Text = "1か月"
        Me.NextBtn3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.NextBtn3.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.NextBtn3.UseVisualStyleBackColor = True
        '
        'NextBtn2
        '
        Me.NextBtn2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NextBtn2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NextBtn2.Image = CType(resources.GetObject("NextBtn2.Image"), System.Drawing.Image)
        Me.NextBtn2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.NextBtn2.Location = New System.Drawing.Point(323, 6)
        Me.NextBtn2.Name = "NextBtn2"
        Me.NextBtn2.Size = New System.Drawing.Size(64, 25)
        Me.NextBtn2.TabIndex = 2
        Me.NextBtn2.Text = "1画面"
        Me.NextBtn2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.NextBtn2.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.NextBtn2.UseVisualStyleBackColor = True
        '
        'VisibleBtn
        '
        Me.VisibleBtn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VisibleBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VisibleBtn.FlatAppearance.BorderSize = 0
        Me.VisibleBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.VisibleBtn.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.VisibleBtn.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.VisibleBtn.Image = CType(resources.GetObject("VisibleBtn.Image"), System.Drawing.Image)
        Me.VisibleBtn.Location = New System.Drawing.Point(979, 685)
        Me.VisibleBtn.Name = "VisibleBtn"
        Me.VisibleBtn.Size = New System.Drawing.Size(20, 20)
        Me.VisibleBtn.TabIndex = 112
        Me.ToolTip2.SetToolTip(Me.VisibleBtn, "メモ、お気に入り、ファイルリンク領域を縮小化する。あるいは元のサイズに戻す")
        Me.VisibleBtn.UseVisualStyleBackColor = False
        '
        'ToolTip2
        '
        Me.ToolTip2.IsBalloon = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.csInput, Me.ToolStripSeparator1, Me.csDelete, Me.ToolStripSeparator2, Me.csCancel})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(193, 82)
        '
        'csInput
        '
        Me.csInput.Image = CType(resources.GetObject("csInput.Image"), System.Drawing.Image)
        Me.csInput.Name = "csInput"
        Me.csInput.Size = New System.Drawing.Size(192, 22)
        Me.csInput.Text = "入力画面に切り替える"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(189, 6)
        '
        'csDelete
        '
        Me.csDelete.Image = CType(resources.GetObject("csDelete.Image"), System.Drawing.Image)
        Me.csDelete.Name = "csDelete"
        Me.csDelete.Size = New System.Drawing.Size(192, 22)
        Me.csDelete.Text = "この栽培予定を削除する"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(189, 6)
        '
        'csCancel
        '
        Me.csCancel.Name = "csCancel"
        Me.csCancel.Size = New System.Drawing.Size(192, 22)
        Me.csCancel.Text = "キャンセル"
        '
        'ToolTip3
        '
        Me.ToolTip3.IsBalloon = True
        '
        'frmScheduleView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1000, 705)
        Me.ControlBox = False
        Me.Controls.Add(Me.VisibleBtn)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.SplitContainer2)
        Me.Controls.Add(Me.SplitContainer3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frmScheduleView"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents InfoLabel As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents BackBtn3 As System.Windows.Forms.Button
    Friend WithEvents BackBtn2 As System.Windows.Forms.Button
    Friend WithEvents HomeBtn As System.Windows.Forms.Button
    Friend WithEvents NextBtn2 As System.Windows.Forms.Button
    Friend WithEvents NextBtn3 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents NextBtn1 As System.Windows.Forms.Button
    Friend WithEvents BackBtn1 As System.Windows.Forms.Button
    Friend WithEvents MemoLargeBtn As System.Windows.Forms.Button
    Friend WithEvents DateSelBtn As System.Windows.Forms.Button
    Friend WithEvents VisibleBtn As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents csInput As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents csCancel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents csDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip3 As System.Windows.Forms.ToolTip
End Class
