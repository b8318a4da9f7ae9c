<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPhotoEnlargeView
    Inherits System.Windows.Forms.Form

    'Form は、コンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPhotoEnlargeView))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PictureBox3_000 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2_000 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1_000 = New System.Windows.Forms.PictureBox()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsExit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsToSmall = New System.Windows.Forms.ToolStripButton()
        Me.tsToLarge = New System.Windows.Forms.ToolStripButton()
        Me.tsToOriginal = New System.Windows.Forms.ToolStripButton()
        Me.tsToWinSize = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsNext = New System.Windows.Forms.ToolStripButton()
        Me.tsBack = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsSlideStop = New System.Windows.Forms.ToolStripButton()
        Me.tsSlide = New System.Windows.Forms.ToolStripButton()
        Me.tsComboBox1 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.tsLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.tsLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.tsLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.tsLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.tsLabel6 = New System.Windows.Forms.ToolStripLabel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ssLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssLabel16 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox3_000, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2_000, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1_000, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.AutoScroll = True
        Me.Panel2.BackColor = System.Drawing.Color.Gray
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.PictureBox3_000)
        Me.Panel2.Controls.Add(Me.PictureBox2_000)
        Me.Panel2.Controls.Add(Me.PictureBox1_000)
        Me.Panel2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panel2.Location = New System.Drawing.Point(0, 434)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(984, 84)
        Me.Panel2.TabIndex = 15
        '
        'PictureBox3_000
        '
        Me.PictureBox3_000.BackgroundImage = CType(resources.GetObject("PictureBox3_000.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox3_000.Location = New System.Drawing.Point(37, 60)
        Me.PictureBox3_000.Name = "PictureBox3_000"
        Me.PictureBox3_000.Size = New System.Drawing.Size(38, 5)
        Me.PictureBox3_000.TabIndex = 13
        Me.PictureBox3_000.TabStop = False
        '
        'PictureBox2_000
        '
        Me.PictureBox2_000.BackgroundImage = CType(resources.GetObject("PictureBox2_000.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2_000.Location = New System.Drawing.Point(94, 20)
        Me.PictureBox2_000.Name = "PictureBox2_000"
        Me.PictureBox2_000.Size = New System.Drawing.Size(5, 38)
        Me.PictureBox2_000.TabIndex = 12
        Me.PictureBox2_000.TabStop = False
        '
        'PictureBox1_000
        '
        Me.PictureBox1_000.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBox1_000.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1_000.Location = New System.Drawing.Point(12, 6)
        Me.PictureBox1_000.Name = "PictureBox1_000"
        Me.PictureBox1_000.Size = New System.Drawing.Size(76, 52)
        Me.PictureBox1_000.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1_000.TabIndex = 11
        Me.PictureBox1_000.TabStop = False
        '
        'Timer3
        '
        '
        'PrintDocument1
        '
        '
        'PageSetupDialog1
        '
        '
        'Timer2
        '
        Me.Timer2.Interval = 1
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.PictureBox6)
        Me.Panel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Panel1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel1.Location = New System.Drawing.Point(37, 74)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Panel1.Size = New System.Drawing.Size(120, 120)
        Me.Panel1.TabIndex = 12
        Me.Panel1.TabStop = True
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.SystemColors.Window
        Me.PictureBox6.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PictureBox6.Location = New System.Drawing.Point(8, 8)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PictureBox6.Size = New System.Drawing.Size(100, 100)
        Me.PictureBox6.TabIndex = 5
        Me.PictureBox6.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.Color.Silver
        Me.ToolStrip1.CanOverflow = False
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsExit, Me.ToolStripSeparator1, Me.tsToSmall, Me.tsToLarge, Me.tsToOriginal, Me.tsToWinSize, Me.ToolStripSeparator2, Me.tsNext, Me.tsBack, Me.ToolStripSeparator4, Me.tsSlideStop, Me.tsSlide, Me.ToolStripLabel2, Me.tsComboBox1, Me.ToolStripLabel1, Me.ToolStripSeparator5, Me.tsLabel1, Me.tsLabel2, Me.tsLabel3, Me.tsLabel4, Me.tsLabel5, Me.tsLabel6})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 518)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0, 5, 30, 10)
        Me.ToolStrip1.Size = New System.Drawing.Size(984, 44)
        Me.ToolStrip1.TabIndex = 16
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsExit
        '
        Me.tsExit.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsExit.Image = CType(resources.GetObject("tsExit.Image"), System.Drawing.Image)
        Me.tsExit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsExit.Name = "tsExit"
        Me.tsExit.Size = New System.Drawing.Size(23, 26)
        Me.tsExit.ToolTipText = "このウィンドウを閉じる"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 29)
        '
        'tsToSmall
        '
        Me.tsToSmall.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsToSmall.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsToSmall.Image = CType(resources.GetObject("tsToSmall.Image"), System.Drawing.Image)
        Me.tsToSmall.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsToSmall.Name = "tsToSmall"
        Me.tsToSmall.Size = New System.Drawing.Size(24, 26)
        Me.tsToSmall.ToolTipText = "5%縮小する"
        '
        'tsToLarge
        '
        Me.tsToLarge.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsToLarge.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsToLarge.Image = CType(resources.GetObject("tsToLarge.Image"), System.Drawing.Image)
        Me.tsToLarge.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsToLarge.Name = "tsToLarge"
        Me.tsToLarge.Size = New System.Drawing.Size(24, 26)
        Me.tsToLarge.ToolTipText = "5%拡大する"
        '
        'tsToOriginal
        '
        Me.tsToOriginal.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsToOriginal.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsToOriginal.Image = CType(resources.GetObject("tsToOriginal.Image"), System.Drawing.Image)
        Me.tsToOriginal.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsToOriginal.Name = "tsToOriginal"
        Me.tsToOriginal.Size = New System.Drawing.Size(24, 26)
        Me.tsToOriginal.ToolTipText = "原画サイズに戻す"
        '
        'tsToWinSize
        '
        Me.tsToWinSize.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsToWinSize.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsToWinSize.Image = CType(resources.GetObject("tsToWinSize.Image"), System.Drawing.Image)
        Me.tsToWinSize.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsToWinSize.Name = "tsToWinSize"
        Me.tsToWinSize.Size = New System.Drawing.Size(24, 26)
        Me.tsToWinSize.ToolTipText = "ウィンドウサイズに合わせる"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 29)
        '
        'tsNext
        '
        Me.tsNext.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsNext.Image = CType(resources.GetObject("tsNext.Image"), System.Drawing.Image)
        Me.tsNext.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsNext.Name = "tsNext"
        Me.tsNext.Size = New System.Drawing.Size(23, 26)
        Me.tsNext.ToolTipText = "次の写真に進む"
        '
        'tsBack
        '
        Me.tsBack.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsBack.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsBack.Image = CType(resources.GetObject("tsBack.Image"), System.Drawing.Image)
        Me.tsBack.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsBack.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsBack.Name = "tsBack"
        Me.tsBack.Size = New System.Drawing.Size(23, 26)
        Me.tsBack.ToolTipText = "前の写真に戻る"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 29)
        '
        'tsSlideStop
        '
        Me.tsSlideStop.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsSlideStop.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsSlideStop.Image = CType(resources.GetObject("tsSlideStop.Image"), System.Drawing.Image)
        Me.tsSlideStop.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsSlideStop.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsSlideStop.Name = "tsSlideStop"
        Me.tsSlideStop.Size = New System.Drawing.Size(23, 26)
        '
        'tsSlide
        '
        Me.tsSlide.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsSlide.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsSlide.Image = CType(resources.GetObject("tsSlide.Image"), System.Drawing.Image)
        Me.tsSlide.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsSlide.Name = "tsSlide"
        Me.tsSlide.Size = New System.Drawing.Size(24, 26)
        Me.tsSlide.ToolTipText = "スライドショーの開始と停止を指示する"
        '
        'tsComboBox1
        '
        Me.tsComboBox1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsComboBox1.AutoSize = False
        Me.tsComboBox1.Margin = New System.Windows.Forms.Padding(1, 0, 7, 0)
        Me.tsComboBox1.Name = "tsComboBox1"
        Me.tsComboBox1.Size = New System.Drawing.Size(40, 26)
        Me.tsComboBox1.ToolTipText = "スライドショーの切り替え間隔（秒）"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(80, 26)
        Me.ToolStripLabel1.Text = "ｽﾗｲﾄﾞｼｮｰ間隔"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 29)
        '
        'tsLabel1
        '
        Me.tsLabel1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsLabel1.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
        Me.tsLabel1.Name = "tsLabel1"
        Me.tsLabel1.Size = New System.Drawing.Size(57, 26)
        Me.tsLabel1.Text = "tsLabel1"
        Me.tsLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsLabel2
        '
        Me.tsLabel2.Margin = New System.Windows.Forms.Padding(5, 1, 0, 2)
        Me.tsLabel2.Name = "tsLabel2"
        Me.tsLabel2.Size = New System.Drawing.Size(57, 26)
        Me.tsLabel2.Text = "tsLabel2"
        '
        'tsLabel3
        '
        Me.tsLabel3.Margin = New System.Windows.Forms.Padding(5, 1, 0, 2)
        Me.tsLabel3.Name = "tsLabel3"
        Me.tsLabel3.Size = New System.Drawing.Size(57, 26)
        Me.tsLabel3.Text = "tsLabel3"
        '
        'tsLabel4
        '
        Me.tsLabel4.Margin = New System.Windows.Forms.Padding(5, 1, 0, 2)
        Me.tsLabel4.Name = "tsLabel4"
        Me.tsLabel4.Size = New System.Drawing.Size(57, 26)
        Me.tsLabel4.Text = "tsLabel4"
        '
        'tsLabel5
        '
        Me.tsLabel5.Margin = New System.Windows.Forms.Padding(5, 1, 0, 2)
        Me.tsLabel5.Name = "tsLabel5"
        Me.tsLabel5.Size = New System.Drawing.Size(57, 26)
        Me.tsLabel5.Text = "tsLabel5"
        '
        'tsLabel6
        '
        Me.tsLabel6.Name = "tsLabel6"
        Me.tsLabel6.Size = New System.Drawing.Size(57, 26)
        Me.tsLabel6.Text = "tsLabel6"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AutoSize = False
        Me.StatusStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.StatusStrip1.Dock = System.Windows.Forms.DockStyle.Top
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ssLabel1, Me.ssLabel2, Me.ssLabel3, Me.ssLabel4, Me.ssLabel5, Me.ssLabel16})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 0)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.Size = New System.Drawing.Size(984, 25)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 17
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ssLabel1
        '
        Me.ssLabel1.Margin = New System.Windows.Forms.Padding(10, 3, 0, 2)
        Me.ssLabel1.Name = "ssLabel1"
        Me.ssLabel1.Size = New System.Drawing.Size(58, 20)
        Me.ssLabel1.Text = "ssLabel1"
        '
        'ssLabel2
        '
        Me.ssLabel2.Margin = New System.Windows.Forms.Padding(10, 3, 0, 2)
        Me.ssLabel2.Name = "ssLabel2"
        Me.ssLabel2.Size = New System.Drawing.Size(58, 20)
        Me.ssLabel2.Text = "ssLabel2"
        '
        'ssLabel3
        '
        Me.ssLabel3.Margin = New System.Windows.Forms.Padding(10, 3, 0, 2)
        Me.ssLabel3.Name = "ssLabel3"
        Me.ssLabel3.Size = New System.Drawing.Size(58, 20)
        Me.ssLabel3.Text = "ssLabel3"
        '
        'ssLabel4
        '
        Me.ssLabel4.Margin = New System.Windows.Forms.Padding(10, 3, 0, 2)
        Me.ssLabel4.Name = "ssLabel4"
        Me.ssLabel4.Size = New System.Drawing.Size(58, 20)
        Me.ssLabel4.Text = "ssLabel4"
        '
        'ssLabel5
        '
        Me.ssLabel5.Margin = New System.Windows.Forms.Padding(10, 3, 0, 2)
        Me.ssLabel5.Name = "ssLabel5"
        Me.ssLabel5.Size = New System.Drawing.Size(58, 20)
        Me.ssLabel5.Text = "ssLabel5"
        '
        'ssLabel16
        '
        Me.ssLabel16.Margin = New System.Windows.Forms.Padding(10, 3, 0, 2)
        Me.ssLabel16.Name = "ssLabel16"
        Me.ssLabel16.Size = New System.Drawing.Size(58, 20)
        Me.ssLabel16.Text = "ssLabel6"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackgroundImage = CType(resources.GetObject("PictureBox4.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(163, 111)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(5, 38)
        Me.PictureBox4.TabIndex = 18
        Me.PictureBox4.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackgroundImage = CType(resources.GetObject("PictureBox5.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(75, 212)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(38, 5)
        Me.PictureBox5.TabIndex = 19
        Me.PictureBox5.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoEllipsis = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(12, 409)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(960, 23)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Label1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(20, 26)
        Me.ToolStripLabel2.Text = "秒"
        '
        'frmPhotoEnlargeView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Gray
        Me.ClientSize = New System.Drawing.Size(984, 562)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(300, 300)
        Me.Name = "frmPhotoEnlargeView"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "写真の拡大表示"
        Me.Panel2.ResumeLayout(False)
        CType(Me.PictureBox3_000, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2_000, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1_000, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1_000 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Public WithEvents Timer2 As System.Windows.Forms.Timer
    Public WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Public WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsToSmall As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsToLarge As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsToOriginal As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsToWinSize As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsBack As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ssLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3_000 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2_000 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tsSlideStop As System.Windows.Forms.ToolStripButton
    Friend WithEvents ssLabel16 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tsLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tsLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tsLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tsLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tsLabel6 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tsSlide As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tsComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
End Class
