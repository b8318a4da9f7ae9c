<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSummaryView
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSummaryView))
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.MemoLargeBtn = New System.Windows.Forms.Button()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.InfoLabel = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.DateSelBtn = New System.Windows.Forms.Button()
        Me.BackBtn1 = New System.Windows.Forms.Button()
        Me.NextBtn1 = New System.Windows.Forms.Button()
        Me.BackBtn4 = New System.Windows.Forms.Button()
        Me.BackBtn3 = New System.Windows.Forms.Button()
        Me.BackBtn2 = New System.Windows.Forms.Button()
        Me.HomeBtn = New System.Windows.Forms.Button()
        Me.NextBtn2 = New System.Windows.Forms.Button()
        Me.NextBtn3 = New System.Windows.Forms.Button()
        Me.NextBtn4 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.VisibleBtn = New System.Windows.Forms.Button()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox3.SuspendLayout()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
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
        Me.GroupBox3.Size = New System.Drawing.Size(334, 119)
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
        Me.MemoLargeBtn.Location = New System.Drawing.Point(310, 12)
        Me.MemoLargeBtn.Name = "MemoLargeBtn"
        Me.MemoLargeBtn.Size = New System.Drawing.Size(21, 24)
        Me.MemoLargeBtn.TabIndex = 3
        Me.MemoLargeBtn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip2.SetToolTip(Me.MemoLargeBtn, "メモを大きなビューアで開く")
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
        Me.RichTextBox1.Size = New System.Drawing.Size(298, 91)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = ""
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
        Me.SplitContainer3.Size = New System.Drawing.Size(1000, 127)
        Me.SplitContainer3.SplitterDistance = 338
        Me.SplitContainer3.TabIndex = 105
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(6, 2, 6, 6)
        Me.GroupBox1.Size = New System.Drawing.Size(218, 119)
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
        Me.Panel1.Size = New System.Drawing.Size(206, 93)
        Me.Panel1.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel2)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupBox2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(441, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(8, 2, 8, 6)
        Me.GroupBox2.Size = New System.Drawing.Size(217, 119)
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
        Me.Panel2.Size = New System.Drawing.Size(201, 93)
        Me.Panel2.TabIndex = 2
        '
        'Panel3
        '
        Me.Panel3.AutoScroll = True
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(8, 24)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(141, 307)
        Me.Panel3.TabIndex = 0
        '
        'InfoLabel
        '
        Me.InfoLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InfoLabel.Location = New System.Drawing.Point(8, 24)
        Me.InfoLabel.Margin = New System.Windows.Forms.Padding(3)
        Me.InfoLabel.Name = "InfoLabel"
        Me.InfoLabel.Size = New System.Drawing.Size(141, 152)
        Me.InfoLabel.TabIndex = 0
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
        Me.GroupBox5.Size = New System.Drawing.Size(157, 182)
        Me.GroupBox5.TabIndex = 62
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "菜園情報"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.Panel3)
        Me.GroupBox4.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(5, 198)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(8, 6, 8, 6)
        Me.GroupBox4.Size = New System.Drawing.Size(157, 337)
        Me.GroupBox4.TabIndex = 63
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "菜園写真"
        '
        'DataGridView1
        '
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(3, 3)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowTemplate.Height = 21
        Me.DataGridView1.Size = New System.Drawing.Size(834, 499)
        Me.DataGridView1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.DataGridView1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 27)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(840, 505)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(333, 236)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(325, 176)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "編集中です" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "暫くお待ち下さい"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(848, 536)
        Me.TabControl1.TabIndex = 101
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 35)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.TabControl1)
        Me.SplitContainer2.Panel1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 8)
        Me.SplitContainer2.Panel1MinSize = 5
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.GroupBox4)
        Me.SplitContainer2.Panel2.Controls.Add(Me.GroupBox5)
        Me.SplitContainer2.Panel2.Padding = New System.Windows.Forms.Padding(0, 0, 0, 8)
        Me.SplitContainer2.Panel2MinSize = 5
        Me.SplitContainer2.Size = New System.Drawing.Size(1020, 544)
        Me.SplitContainer2.SplitterDistance = 848
        Me.SplitContainer2.TabIndex = 109
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.Controls.Add(Me.DateSelBtn)
        Me.Panel4.Controls.Add(Me.BackBtn1)
        Me.Panel4.Controls.Add(Me.NextBtn1)
        Me.Panel4.Controls.Add(Me.BackBtn4)
        Me.Panel4.Controls.Add(Me.BackBtn3)
        Me.Panel4.Controls.Add(Me.BackBtn2)
        Me.Panel4.Controls.Add(Me.HomeBtn)
        Me.Panel4.Controls.Add(Me.NextBtn2)
        Me.Panel4.Controls.Add(Me.NextBtn3)
        Me.Panel4.Controls.Add(Me.NextBtn4)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.ComboBox3)
        Me.Panel4.Controls.Add(Me.ComboBox2)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1020, 35)
        Me.Panel4.TabIndex = 110
        '
        'DateSelBtn
        '
        Me.DateSelBtn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DateSelBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DateSelBtn.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DateSelBtn.Image = CType(resources.GetObject("DateSelBtn.Image"), System.Drawing.Image)
        Me.DateSelBtn.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.DateSelBtn.Location = New System.Drawing.Point(667, 4)
        Me.DateSelBtn.Name = "DateSelBtn"
        Me.DateSelBtn.Size = New System.Drawing.Size(108, 25)
        Me.DateSelBtn.TabIndex = 107
        Me.DateSelBtn.Text = "先頭年月日"
        Me.DateSelBtn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip2.SetToolTip(Me.DateSelBtn, "表示範囲の先頭日を指定する")
        Me.DateSelBtn.UseVisualStyleBackColor = True
        '
        'BackBtn1
        '
        Me.BackBtn1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BackBtn1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BackBtn1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BackBtn1.Image = CType(resources.GetObject("BackBtn1.Image"), System.Drawing.Image)
        Me.BackBtn1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BackBtn1.Location = New System.Drawing.Point(204, 4)
        Me.BackBtn1.Name = "BackBtn1"
        Me.BackBtn1.Size = New System.Drawing.Size(66, 25)
        Me.BackBtn1.TabIndex = 4
        Me.BackBtn1.Text = "1日"
        Me.BackBtn1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BackBtn1.UseVisualStyleBackColor = True
        '
        'NextBtn1
        '
        Me.NextBtn1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NextBtn1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NextBtn1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NextBtn1.Image = CType(resources.GetObject("NextBtn1.Image"), System.Drawing.Image)
        Me.NextBtn1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.NextBtn1.Location = New System.Drawing.Point(336, 4)
        Me.NextBtn1.Name = "NextBtn1"
        Me.NextBtn1.Size = New System.Drawing.Size(66, 25)
        Me.NextBtn1.TabIndex = 3
        Me.NextBtn1.Text = "1日"
        Me.NextBtn1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.NextBtn1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.NextBtn1.UseVisualStyleBackColor = True
        '
        'BackBtn4
        '
        Me.BackBtn4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BackBtn4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BackBtn4.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BackBtn4.Image = CType(resources.GetObject("BackBtn4.Image"), System.Drawing.Image)
        Me.BackBtn4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BackBtn4.Location = New System.Drawing.Point(6, 4)
        Me.BackBtn4.Name = "BackBtn4"
        Me.BackBtn4.Size = New System.Drawing.Size(66, 25)
        Me.BackBtn4.TabIndex = 2
        Me.BackBtn4.Text = "1年"
        Me.BackBtn4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BackBtn4.UseVisualStyleBackColor = True
        '
        'BackBtn3
        '
        Me.BackBtn3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BackBtn3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BackBtn3.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BackBtn3.Image = CType(resources.GetObject("BackBtn3.Image"), System.Drawing.Image)
        Me.BackBtn3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BackBtn3.Location = New System.Drawing.Point(72, 4)
        Me.BackBtn3.Name = "BackBtn3"
        Me.BackBtn3.Size = New System.Drawing.Size(66, 25)
        Me.BackBtn3.TabIndex = 2
        Me.BackBtn3.Text = "半年"
        Me.BackBtn3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BackBtn3.UseVisualStyleBackColor = True
        '
        'BackBtn2
        '
        Me.BackBtn2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BackBtn2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BackBtn2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BackBtn2.Image = CType(resources.GetObject("BackBtn2.Image"), System.Drawing.Image)
        Me.BackBtn2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BackBtn2.Location = New System.Drawing.Point(138, 4)
        Me.BackBtn2.Name = "BackBtn2"
        Me.BackBtn2.Size = New System.Drawing.Size(66, 25)
        Me.BackBtn2.TabIndex = 2
        Me.BackBtn2.Text = "1か月"
        Me.BackBtn2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BackBtn2.UseVisualStyleBackColor = True
        '
        'HomeBtn
        '
        Me.HomeBtn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HomeBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HomeBtn.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HomeBtn.Image = CType(resources.GetObject("HomeBtn.Image"), System.Drawing.Image)
        Me.HomeBtn.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.HomeBtn.Location = New System.Drawing.Point(270, 4)
        Me.HomeBtn.Name = "HomeBtn"
        Me.HomeBtn.Size = New System.Drawing.Size(66, 25)
        Me.HomeBtn.TabIndex = 2
        Me.HomeBtn.Text = "当日"
        Me.HomeBtn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.HomeBtn.UseVisualStyleBackColor = True
        '
        'NextBtn2
        '
        Me.NextBtn2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NextBtn2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NextBtn2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NextBtn2.Image = CType(resources.GetObject("NextBtn2.Image"), System.Drawing.Image)
        Me.NextBtn2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.NextBtn2.Location = New System.Drawing.Point(402, 4)
        Me.NextBtn2.Name = "NextBtn2"
        Me.NextBtn2.Size = New System.Drawing.Size(66, 25)
        Me.NextBtn2.TabIndex = 2
        Me.NextBtn2.Text = "1か月"
        Me.NextBtn2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.NextBtn2.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.NextBtn2.UseVisualStyleBackColor = True
        '
        'NextBtn3
        '
        Me.NextBtn3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NextBtn3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NextBtn3.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NextBtn3.Image = CType(resources.GetObject("NextBtn3.Image"), System.Drawing.Image)
        Me.NextBtn3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.NextBtn3.Location = New System.Drawing.Point(468, 4)
        Me.NextBtn3.Name = "NextBtn3"
        Me.NextBtn3.Size = New System.Drawing.Size(66, 25)
        Me.NextBtn3.TabIndex = 2
        Me.NextBtn3.Text = "半年"
        Me.NextBtn3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.NextBtn3.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.NextBtn3.UseVisualStyleBackColor = True
        '
        'NextBtn4
        '
        Me.NextBtn4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NextBtn4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NextBtn4.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NextBtn4.Image = CType(resources.GetObject("NextBtn4.Image"), System.Drawing.Image)
        Me.NextBtn4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.NextBtn4.Location = New System.Drawing.Point(534, 4)
        Me.NextBtn4.Name = "NextBtn4"
        Me.NextBtn4.Size = New System.Drawing.Size(66, 25)
        Me.NextBtn4.TabIndex = 2
        Me.NextBtn4.Text = "1年"
        Me.NextBtn4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.NextBtn4.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.NextBtn4.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(775, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 18)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "以降"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(610, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 18)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "表示範囲"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(811, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 18)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "最大列数"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(913, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "列幅"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox3
        '
        Me.ComboBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox3.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"小", "中", "大"})
        Me.ComboBox3.Location = New System.Drawing.Point(947, 4)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(40, 26)
        Me.ComboBox3.TabIndex = 0
        Me.ToolTip2.SetToolTip(Me.ComboBox3, "列幅のサイズを指定する")
        '
        'ComboBox2
        '
        Me.ComboBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(870, 4)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(40, 26)
        Me.ComboBox2.TabIndex = 0
        Me.ToolTip2.SetToolTip(Me.ComboBox2, "最大の表示列数を指定する")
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
        Me.VisibleBtn.Location = New System.Drawing.Point(999, 682)
        Me.VisibleBtn.Name = "VisibleBtn"
        Me.VisibleBtn.Size = New System.Drawing.Size(20, 20)
        Me.VisibleBtn.TabIndex = 111
        Me.ToolTip2.SetToolTip(Me.VisibleBtn, "メモ、お気に入り、ファイルリンク領域を縮小化する。あるいは元のサイズに戻す")
        Me.VisibleBtn.UseVisualStyleBackColor = False
        '
        'ToolTip2
        '
        Me.ToolTip2.IsBalloon = True
        Me.ToolTip2.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip2.ToolTipTitle = "機能説明"
        '
        'frmSummaryView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1020, 705)
        Me.ControlBox = False
        Me.Controls.Add(Me.VisibleBtn)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.SplitContainer2)
        Me.Controls.Add(Me.SplitContainer3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSummaryView"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.GroupBox3.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents InfoLabel As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents ComboBox3 As ComboBox
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents NextBtn3 As Button
    Friend WithEvents NextBtn4 As Button
    Friend WithEvents BackBtn4 As Button
    Friend WithEvents BackBtn3 As Button
    Friend WithEvents BackBtn2 As Button
    Friend WithEvents HomeBtn As Button
    Friend WithEvents NextBtn2 As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents MemoLargeBtn As Button
    Friend WithEvents BackBtn1 As Button
    Friend WithEvents NextBtn1 As Button
    Friend WithEvents DateSelBtn As Button
    Friend WithEvents VisibleBtn As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents ToolTip2 As ToolTip
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
End Class
