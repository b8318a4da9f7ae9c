<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTrimming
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTrimming))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ssLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsExit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsTrimming = New System.Windows.Forms.ToolStripButton()
        Me.tsCancel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsOriginal = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsOnePoint = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Location = New System.Drawing.Point(12, 51)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(752, 492)
        Me.Panel1.TabIndex = 30
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImage = CType(resources.GetObject("PictureBox3.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(130, 259)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(38, 5)
        Me.PictureBox3.TabIndex = 27
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = CType(resources.GetObject("PictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(249, 74)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(5, 38)
        Me.PictureBox2.TabIndex = 26
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(240, 240)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ssLabel1, Me.ssLabel2, Me.ssLabel3, Me.ssLabel4, Me.ssLabel5, Me.ssLabel6})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 549)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(776, 22)
        Me.StatusStrip1.TabIndex = 34
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ssLabel1
        '
        Me.ssLabel1.ForeColor = System.Drawing.Color.White
        Me.ssLabel1.Name = "ssLabel1"
        Me.ssLabel1.Padding = New System.Windows.Forms.Padding(30, 0, 0, 0)
        Me.ssLabel1.Size = New System.Drawing.Size(81, 17)
        Me.ssLabel1.Text = "ssLabel1"
        '
        'ssLabel2
        '
        Me.ssLabel2.ForeColor = System.Drawing.Color.White
        Me.ssLabel2.Name = "ssLabel2"
        Me.ssLabel2.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.ssLabel2.Size = New System.Drawing.Size(56, 17)
        Me.ssLabel2.Text = "ssLabel2"
        '
        'ssLabel3
        '
        Me.ssLabel3.ForeColor = System.Drawing.Color.White
        Me.ssLabel3.Name = "ssLabel3"
        Me.ssLabel3.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.ssLabel3.Size = New System.Drawing.Size(56, 17)
        Me.ssLabel3.Text = "ssLabel3"
        '
        'ssLabel4
        '
        Me.ssLabel4.ForeColor = System.Drawing.Color.White
        Me.ssLabel4.Name = "ssLabel4"
        Me.ssLabel4.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.ssLabel4.Size = New System.Drawing.Size(56, 17)
        Me.ssLabel4.Text = "ssLabel4"
        '
        'ssLabel5
        '
        Me.ssLabel5.ForeColor = System.Drawing.Color.White
        Me.ssLabel5.Name = "ssLabel5"
        Me.ssLabel5.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.ssLabel5.Size = New System.Drawing.Size(56, 17)
        Me.ssLabel5.Text = "ssLabel5"
        '
        'ssLabel6
        '
        Me.ssLabel6.BackColor = System.Drawing.Color.Transparent
        Me.ssLabel6.ForeColor = System.Drawing.Color.White
        Me.ssLabel6.Name = "ssLabel6"
        Me.ssLabel6.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.ssLabel6.Size = New System.Drawing.Size(456, 17)
        Me.ssLabel6.Spring = True
        Me.ssLabel6.Text = "ssLabel6"
        Me.ssLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStrip1
        '
        Me.ToolStrip1.CanOverflow = False
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsExit, Me.ToolStripSeparator1, Me.tsSave, Me.ToolStripSeparator2, Me.tsTrimming, Me.tsCancel, Me.ToolStripSeparator3, Me.tsOriginal, Me.ToolStripSeparator5, Me.tsOnePoint})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(5, 0, 1, 0)
        Me.ToolStrip1.Size = New System.Drawing.Size(776, 27)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsExit
        '
        Me.tsExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsExit.Image = CType(resources.GetObject("tsExit.Image"), System.Drawing.Image)
        Me.tsExit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsExit.Name = "tsExit"
        Me.tsExit.Size = New System.Drawing.Size(23, 24)
        Me.tsExit.ToolTipText = "保存せずにダイアログを閉じる"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'tsSave
        '
        Me.tsSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsSave.Image = CType(resources.GetObject("tsSave.Image"), System.Drawing.Image)
        Me.tsSave.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsSave.Name = "tsSave"
        Me.tsSave.Size = New System.Drawing.Size(23, 24)
        Me.tsSave.ToolTipText = "保存してダイアログを閉じる"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 27)
        '
        'tsTrimming
        '
        Me.tsTrimming.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsTrimming.Image = CType(resources.GetObject("tsTrimming.Image"), System.Drawing.Image)
        Me.tsTrimming.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsTrimming.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsTrimming.Name = "tsTrimming"
        Me.tsTrimming.Size = New System.Drawing.Size(23, 24)
        Me.tsTrimming.ToolTipText = "トリミングを実行する"
        '
        'tsCancel
        '
        Me.tsCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsCancel.Image = CType(resources.GetObject("tsCancel.Image"), System.Drawing.Image)
        Me.tsCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsCancel.Name = "tsCancel"
        Me.tsCancel.Size = New System.Drawing.Size(24, 24)
        Me.tsCancel.ToolTipText = "トリミングをキャンセルする"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 27)
        '
        'tsOriginal
        '
        Me.tsOriginal.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsOriginal.Image = CType(resources.GetObject("tsOriginal.Image"), System.Drawing.Image)
        Me.tsOriginal.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsOriginal.Name = "tsOriginal"
        Me.tsOriginal.Size = New System.Drawing.Size(24, 24)
        Me.tsOriginal.ToolTipText = "原画に戻す"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 27)
        '
        'tsOnePoint
        '
        Me.tsOnePoint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsOnePoint.Image = CType(resources.GetObject("tsOnePoint.Image"), System.Drawing.Image)
        Me.tsOnePoint.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsOnePoint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsOnePoint.Name = "tsOnePoint"
        Me.tsOnePoint.Size = New System.Drawing.Size(23, 24)
        Me.tsOnePoint.ToolTipText = "クリックするとトリミングの説明を表示する"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(776, 24)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "Label1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'frmTrimming
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Gray
        Me.ClientSize = New System.Drawing.Size(776, 571)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.MinimizeBox = False
        Me.Name = "frmTrimming"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "写真のトリミング"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Panel1 As Panel
    Public WithEvents ToolTip1 As ToolTip
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ssLabel1 As ToolStripStatusLabel
    Friend WithEvents ssLabel2 As ToolStripStatusLabel
    Friend WithEvents ssLabel3 As ToolStripStatusLabel
    Friend WithEvents ssLabel4 As ToolStripStatusLabel
    Friend WithEvents ssLabel5 As ToolStripStatusLabel
    Friend WithEvents ssLabel6 As ToolStripStatusLabel
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents tsExit As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tsSave As ToolStripButton
    Friend WithEvents tsTrimming As ToolStripButton
    Friend WithEvents tsCancel As ToolStripButton
    Friend WithEvents tsOriginal As ToolStripButton
    Friend WithEvents tsOnePoint As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents Label1 As Label
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents PictureBox2 As PictureBox
End Class
