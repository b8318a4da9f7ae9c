<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDataInput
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
    '（日付ごとのデータグリッドビュー 42×2 個はコードで生成する：frmDataInput.DGViewCreateSub）
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.BackBtn = New System.Windows.Forms.Button()
        Me.TodayBtn = New System.Windows.Forms.Button()
        Me.NextBtn = New System.Windows.Forms.Button()
        Me.UndoBtn = New System.Windows.Forms.Button()
        Me.RedoBtn = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.CalPanel1 = New System.Windows.Forms.Panel()
        Me.CalPanel2 = New System.Windows.Forms.Panel()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.InfoLabel = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.VisibleBtn = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.csDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.csCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.csCut = New System.Windows.Forms.ToolStripMenuItem()
        Me.csPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.csClass = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.csCancel = New System.Windows.Forms.ToolStripMenuItem()
        Me.WeatherBtn = New System.Windows.Forms.Button()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.csComment = New System.Windows.Forms.ToolStripMenuItem()
        Me.csTrimming = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.csLinkPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.csLinkDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip4 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.csBullet = New System.Windows.Forms.ToolStripMenuItem()
        Me.csMemoViewer = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.WeatherBtn)
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1000, 35)
        '
        'Label4
        '
        Me.Label4.AutoEllipsis = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(8, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(155, 18)
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Transparent
        Me.Panel5.Controls.AddRange(New System.Windows.Forms.Control() {Me.BackBtn, Me.TodayBtn, Me.NextBtn, Me.UndoBtn, Me.RedoBtn})
        Me.Panel5.Location = New System.Drawing.Point(250, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(520, 35)
        '
        'BackBtn
        '
        Me.BackBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BackBtn.Location = New System.Drawing.Point(2, 5)
        Me.BackBtn.Name = "BackBtn"
        Me.BackBtn.Size = New System.Drawing.Size(100, 25)
        Me.BackBtn.Text = "◀ 前月へ"
        Me.ToolTip1.SetToolTip(Me.BackBtn, "カレンダーを１か月戻す [PageUp]")
        '
        'TodayBtn
        '
        Me.TodayBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TodayBtn.Location = New System.Drawing.Point(106, 5)
        Me.TodayBtn.Name = "TodayBtn"
        Me.TodayBtn.Size = New System.Drawing.Size(80, 25)
        Me.TodayBtn.Text = "今月"
        Me.ToolTip1.SetToolTip(Me.TodayBtn, "今日の月を表示する [Home]")
        '
        'NextBtn
        '
        Me.NextBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NextBtn.Location = New System.Drawing.Point(190, 5)
        Me.NextBtn.Name = "NextBtn"
        Me.NextBtn.Size = New System.Drawing.Size(100, 25)
        Me.NextBtn.Text = "翌月へ ▶"
        Me.ToolTip1.SetToolTip(Me.NextBtn, "カレンダーを１か月進める [PageDown]")
        '
        'UndoBtn
        '
        Me.UndoBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UndoBtn.Enabled = False
        Me.UndoBtn.Location = New System.Drawing.Point(320, 5)
        Me.UndoBtn.Name = "UndoBtn"
        Me.UndoBtn.Size = New System.Drawing.Size(95, 25)
        Me.UndoBtn.Text = "元に戻す"
        Me.ToolTip1.SetToolTip(Me.UndoBtn, "直前の操作を元に戻す（アンドゥ）")
        '
        'RedoBtn
        '
        Me.RedoBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RedoBtn.Enabled = False
        Me.RedoBtn.Location = New System.Drawing.Point(419, 5)
        Me.RedoBtn.Name = "RedoBtn"
        Me.RedoBtn.Size = New System.Drawing.Size(95, 25)
        Me.RedoBtn.Text = "やり直し"
        Me.ToolTip1.SetToolTip(Me.RedoBtn, "元に戻した操作をやり直す（リドゥ）")
        '
        'WeatherBtn
        '
        Me.WeatherBtn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WeatherBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.WeatherBtn.Location = New System.Drawing.Point(888, 5)
        Me.WeatherBtn.Name = "WeatherBtn"
        Me.WeatherBtn.Size = New System.Drawing.Size(104, 25)
        Me.WeatherBtn.Text = "お天気の入力"
        Me.ToolTip1.SetToolTip(Me.WeatherBtn, "選んだ日のお天気と気温を入力する")
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 35)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Panel1.Controls.Add(Me.TreeView1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Panel2.Padding = New System.Windows.Forms.Padding(0, 0, 0, 8)
        Me.SplitContainer1.Size = New System.Drawing.Size(1000, 532)
        Me.SplitContainer1.SplitterDistance = 165
        '
        'TreeView1
        '
        Me.TreeView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TreeView1.HideSelection = False
        Me.TreeView1.Location = New System.Drawing.Point(8, 0)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.ShowNodeToolTips = True
        Me.TreeView1.Size = New System.Drawing.Size(153, 524)
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Panel1.Controls.Add(Me.CalPanel1)
        Me.SplitContainer2.Panel1.Controls.Add(Me.CalPanel2)
        Me.SplitContainer2.Panel2.Controls.Add(Me.GroupBox4)
        Me.SplitContainer2.Panel2.Controls.Add(Me.GroupBox5)
        Me.SplitContainer2.Size = New System.Drawing.Size(831, 524)
        Me.SplitContainer2.SplitterDistance = 654
        '
        'CalPanel1
        '
        Me.CalPanel1.Location = New System.Drawing.Point(0, 0)
        Me.CalPanel1.Name = "CalPanel1"
        Me.CalPanel1.Size = New System.Drawing.Size(325, 524)
        '
        'CalPanel2
        '
        Me.CalPanel2.Location = New System.Drawing.Point(329, 0)
        Me.CalPanel2.Name = "CalPanel2"
        Me.CalPanel2.Size = New System.Drawing.Size(325, 524)
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.InfoLabel)
        Me.GroupBox5.Location = New System.Drawing.Point(4, 7)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(8, 6, 8, 6)
        Me.GroupBox5.Size = New System.Drawing.Size(161, 140)
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "菜園情報"
        '
        'InfoLabel
        '
        Me.InfoLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InfoLabel.Name = "InfoLabel"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.Panel4)
        Me.GroupBox4.Location = New System.Drawing.Point(4, 153)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(8, 6, 8, 6)
        Me.GroupBox4.Size = New System.Drawing.Size(161, 371)
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "菜園写真"
        '
        'Panel4
        '
        Me.Panel4.AllowDrop = True
        Me.Panel4.AutoScroll = True
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Name = "Panel4"
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 578)
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Panel1.Controls.Add(Me.GroupBox3)
        Me.SplitContainer3.Panel1.Padding = New System.Windows.Forms.Padding(4, 0, 0, 8)
        Me.SplitContainer3.Panel2.Controls.Add(Me.GroupBox1)
        Me.SplitContainer3.Panel2.Controls.Add(Me.GroupBox2)
        Me.SplitContainer3.Panel2.Padding = New System.Windows.Forms.Padding(0, 0, 0, 8)
        Me.SplitContainer3.Size = New System.Drawing.Size(978, 127)
        Me.SplitContainer3.SplitterDistance = 329
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RichTextBox1)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(10, 2, 26, 8)
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "メモ"
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox1.ContextMenuStrip = Me.ContextMenuStrip4
        Me.RichTextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.RichTextBox1.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel2)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(6, 2, 6, 6)
        Me.GroupBox1.Size = New System.Drawing.Size(222, 119)
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "お気に入りURL"
        '
        'Panel2
        '
        Me.Panel2.AllowDrop = True
        Me.Panel2.AutoScroll = True
        Me.Panel2.ContextMenuStrip = Me.ContextMenuStrip3
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Name = "Panel2"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel3)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(8, 2, 8, 6)
        Me.GroupBox2.Size = New System.Drawing.Size(222, 119)
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ファイルリンク"
        '
        'Panel3
        '
        Me.Panel3.AllowDrop = True
        Me.Panel3.AutoScroll = True
        Me.Panel3.ContextMenuStrip = Me.ContextMenuStrip3
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Name = "Panel3"
        '
        'VisibleBtn
        '
        Me.VisibleBtn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VisibleBtn.FlatAppearance.BorderSize = 0
        Me.VisibleBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.VisibleBtn.Image = Global.BelneTo.NX.My.Resources.Resources.down
        Me.VisibleBtn.Location = New System.Drawing.Point(978, 683)
        Me.VisibleBtn.Name = "VisibleBtn"
        Me.VisibleBtn.Size = New System.Drawing.Size(20, 20)
        Me.ToolTip1.SetToolTip(Me.VisibleBtn, "メモとリンクの表示域を開閉する")
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.csDelete, Me.csCopy, Me.csCut, Me.csPaste, Me.ToolStripSeparator1, Me.csClass, Me.ToolStripSeparator2, Me.csCancel})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        '
        'csDelete
        '
        Me.csDelete.Name = "csDelete"
        Me.csDelete.Text = "削除"
        '
        'csCopy
        '
        Me.csCopy.Name = "csCopy"
        Me.csCopy.Text = "コピー"
        '
        'csCut
        '
        Me.csCut.Name = "csCut"
        Me.csCut.Text = "切り取り"
        '
        'csPaste
        '
        Me.csPaste.Name = "csPaste"
        Me.csPaste.Text = "貼り付け"
        '
        'csClass
        '
        Me.csClass.Name = "csClass"
        Me.csClass.Text = "クラスカラー"
        '
        'csCancel
        '
        Me.csCancel.Name = "csCancel"
        Me.csCancel.Text = "キャンセル"
        '
        'ContextMenuStrip2（写真）
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.csComment, Me.csTrimming})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.csComment.Name = "csComment"
        Me.csComment.Text = "コメントの入力"
        Me.csTrimming.Name = "csTrimming"
        Me.csTrimming.Text = "トリミング"
        '
        'ContextMenuStrip3（お気に入りURL・ファイルリンク）
        '
        Me.ContextMenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.csLinkPaste, Me.csLinkDelete})
        Me.ContextMenuStrip3.Name = "ContextMenuStrip3"
        Me.csLinkPaste.Name = "csLinkPaste"
        Me.csLinkPaste.Text = "ファイルの貼り付け"
        Me.csLinkDelete.Name = "csLinkDelete"
        Me.csLinkDelete.Text = "リンクの削除"
        '
        'ContextMenuStrip4（メモ）
        '
        Me.ContextMenuStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.csBullet, Me.csMemoViewer})
        Me.ContextMenuStrip4.Name = "ContextMenuStrip4"
        Me.csBullet.Name = "csBullet"
        Me.csBullet.Text = "箇条書き"
        Me.csMemoViewer.Name = "csMemoViewer"
        Me.csMemoViewer.Text = "メモビューアで開く"
        '
        'frmDataInput
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1000, 705)
        Me.ControlBox = False
        Me.Controls.Add(Me.VisibleBtn)
        Me.Controls.Add(Me.SplitContainer3)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frmDataInput"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Panel1.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents BackBtn As System.Windows.Forms.Button
    Friend WithEvents TodayBtn As System.Windows.Forms.Button
    Friend WithEvents NextBtn As System.Windows.Forms.Button
    Friend WithEvents UndoBtn As System.Windows.Forms.Button
    Friend WithEvents RedoBtn As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents CalPanel1 As System.Windows.Forms.Panel
    Friend WithEvents CalPanel2 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents InfoLabel As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents VisibleBtn As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents csDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents csCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents csCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents csPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents csClass As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents csCancel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WeatherBtn As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents csComment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents csTrimming As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip3 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents csLinkPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents csLinkDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip4 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents csBullet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents csMemoViewer As System.Windows.Forms.ToolStripMenuItem
End Class
