<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPhotoView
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPhotoView))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.EnlargeBtn = New System.Windows.Forms.Button()
        Me.DateSelBtn2 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DateSelBtn1 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.GroupBox1_000 = New System.Windows.Forms.GroupBox()
        Me.Label1_000 = New System.Windows.Forms.Label()
        Me.PictureBox2_000 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3_000 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1_000 = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.csInput = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.csCancel = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.GroupBox1_000.SuspendLayout()
        CType(Me.PictureBox2_000, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3_000, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1_000, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1250, 44)
        Me.Panel1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.EnlargeBtn)
        Me.Panel2.Controls.Add(Me.DateSelBtn2)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.DateSelBtn1)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Location = New System.Drawing.Point(211, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(632, 44)
        Me.Panel2.TabIndex = 6
        '
        'EnlargeBtn
        '
        Me.EnlargeBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.EnlargeBtn.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.EnlargeBtn.Image = CType(resources.GetObject("EnlargeBtn.Image"), System.Drawing.Image)
        Me.EnlargeBtn.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EnlargeBtn.Location = New System.Drawing.Point(21, 8)
        Me.EnlargeBtn.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.EnlargeBtn.Name = "EnlargeBtn"
        Me.EnlargeBtn.Size = New System.Drawing.Size(135, 31)
        Me.EnlargeBtn.TabIndex = 4
        Me.EnlargeBtn.Text = "拡大表示"
        Me.EnlargeBtn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.EnlargeBtn.UseVisualStyleBackColor = True
        '
        'DateSelBtn2
        '
        Me.DateSelBtn2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DateSelBtn2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DateSelBtn2.Image = CType(resources.GetObject("DateSelBtn2.Image"), System.Drawing.Image)
        Me.DateSelBtn2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.DateSelBtn2.Location = New System.Drawing.Point(489, 6)
        Me.DateSelBtn2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DateSelBtn2.Name = "DateSelBtn2"
        Me.DateSelBtn2.Size = New System.Drawing.Size(135, 31)
        Me.DateSelBtn2.TabIndex = 4
        Me.DateSelBtn2.Text = "DateSelBtn2"
        Me.DateSelBtn2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.DateSelBtn2.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(236, 11)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 23)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "表示範囲"
        '
        'DateSelBtn1
        '
        Me.DateSelBtn1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DateSelBtn1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DateSelBtn1.Image = CType(resources.GetObject("DateSelBtn1.Image"), System.Drawing.Image)
        Me.DateSelBtn1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.DateSelBtn1.Location = New System.Drawing.Point(314, 6)
        Me.DateSelBtn1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DateSelBtn1.Name = "DateSelBtn1"
        Me.DateSelBtn1.Size = New System.Drawing.Size(135, 31)
        Me.DateSelBtn1.TabIndex = 4
        Me.DateSelBtn1.Text = "DateSelBtn1"
        Me.DateSelBtn1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.DateSelBtn1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(456, 11)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(25, 23)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "～"
        '
        'Label4
        '
        Me.Label4.AutoEllipsis = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 10)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(199, 22)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Label4"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 44)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TreeView1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.FlowLayoutPanel1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1250, 831)
        Me.SplitContainer1.SplitterDistance = 207
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.TabIndex = 1
        '
        'TreeView1
        '
        Me.TreeView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TreeView1.HideSelection = False
        Me.TreeView1.Location = New System.Drawing.Point(10, 8)
        Me.TreeView1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.ShowNodeToolTips = True
        Me.TreeView1.Size = New System.Drawing.Size(192, 819)
        Me.TreeView1.TabIndex = 68
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.FlowLayoutPanel1.BackColor = System.Drawing.Color.Gray
        Me.FlowLayoutPanel1.Controls.Add(Me.GroupBox1_000)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(1038, 831)
        Me.FlowLayoutPanel1.TabIndex = 0
        '
        'GroupBox1_000
        '
        Me.GroupBox1_000.BackColor = System.Drawing.Color.Gray
        Me.GroupBox1_000.Controls.Add(Me.Label1_000)
        Me.GroupBox1_000.Controls.Add(Me.PictureBox2_000)
        Me.GroupBox1_000.Controls.Add(Me.PictureBox3_000)
        Me.GroupBox1_000.Controls.Add(Me.PictureBox1_000)
        Me.GroupBox1_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1_000.ForeColor = System.Drawing.Color.White
        Me.GroupBox1_000.Location = New System.Drawing.Point(4, 4)
        Me.GroupBox1_000.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1_000.Name = "GroupBox1_000"
        Me.GroupBox1_000.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1_000.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1_000.Size = New System.Drawing.Size(275, 325)
        Me.GroupBox1_000.TabIndex = 16
        Me.GroupBox1_000.TabStop = False
        Me.GroupBox1_000.Text = "GroupBox1"
        '
        'Label1_000
        '
        Me.Label1_000.AutoEllipsis = True
        Me.Label1_000.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1_000.Location = New System.Drawing.Point(12, 290)
        Me.Label1_000.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1_000.Name = "Label1_000"
        Me.Label1_000.Size = New System.Drawing.Size(251, 19)
        Me.Label1_000.TabIndex = 11
        Me.Label1_000.Text = "Label1"
        Me.Label1_000.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox2_000
        '
        Me.PictureBox2_000.BackgroundImage = CType(resources.GetObject("PictureBox2_000.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2_000.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2_000.Location = New System.Drawing.Point(195, 84)
        Me.PictureBox2_000.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PictureBox2_000.Name = "PictureBox2_000"
        Me.PictureBox2_000.Size = New System.Drawing.Size(6, 48)
        Me.PictureBox2_000.TabIndex = 7
        Me.PictureBox2_000.TabStop = False
        '
        'PictureBox3_000
        '
        Me.PictureBox3_000.BackgroundImage = CType(resources.GetObject("PictureBox3_000.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox3_000.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3_000.Location = New System.Drawing.Point(82, 172)
        Me.PictureBox3_000.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PictureBox3_000.Name = "PictureBox3_000"
        Me.PictureBox3_000.Size = New System.Drawing.Size(48, 6)
        Me.PictureBox3_000.TabIndex = 6
        Me.PictureBox3_000.TabStop = False
        '
        'PictureBox1_000
        '
        Me.PictureBox1_000.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1_000.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1_000.Location = New System.Drawing.Point(20, 30)
        Me.PictureBox1_000.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PictureBox1_000.Name = "PictureBox1_000"
        Me.PictureBox1_000.Size = New System.Drawing.Size(153, 134)
        Me.PictureBox1_000.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1_000.TabIndex = 0
        Me.PictureBox1_000.TabStop = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.csInput, Me.ToolStripSeparator1, Me.csCancel})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(231, 66)
        '
        'csInput
        '
        Me.csInput.Name = "csInput"
        Me.csInput.Size = New System.Drawing.Size(230, 28)
        Me.csInput.Text = "入力画面に切り替える"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(227, 6)
        '
        'csCancel
        '
        Me.csCancel.Name = "csCancel"
        Me.csCancel.Size = New System.Drawing.Size(230, 28)
        Me.csCancel.Text = "キャンセル"
        '
        'frmPhotoView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1250, 875)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "frmPhotoView"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1_000.ResumeLayout(False)
        CType(Me.PictureBox2_000, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3_000, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1_000, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As Windows.Forms.SplitContainer
    Friend WithEvents TreeView1 As Windows.Forms.TreeView
    Friend WithEvents FlowLayoutPanel1 As Windows.Forms.FlowLayoutPanel
    Public WithEvents GroupBox1_000 As Windows.Forms.GroupBox
    Friend WithEvents PictureBox2_000 As Windows.Forms.PictureBox
    Friend WithEvents PictureBox3_000 As Windows.Forms.PictureBox
    Friend WithEvents PictureBox1_000 As Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As Windows.Forms.ToolTip
    Friend WithEvents Label1_000 As Windows.Forms.Label
    Friend WithEvents Label2 As Windows.Forms.Label
    Friend WithEvents Label3 As Windows.Forms.Label
    Friend WithEvents DateSelBtn2 As Windows.Forms.Button
    Friend WithEvents DateSelBtn1 As Windows.Forms.Button
    Friend WithEvents EnlargeBtn As Windows.Forms.Button
    Friend WithEvents Label4 As Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As Windows.Forms.ContextMenuStrip
    Friend WithEvents csInput As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As Windows.Forms.ToolStripSeparator
    Friend WithEvents csCancel As Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel2 As Windows.Forms.Panel
End Class
