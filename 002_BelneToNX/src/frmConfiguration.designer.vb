<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfiguration
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'Form は、コンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents CancelBtn As System.Windows.Forms.Button
	Public WithEvents tekiBtn As System.Windows.Forms.Button
	Public WithEvents Label19 As System.Windows.Forms.Label
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfiguration))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.TextBox5 = New System.Windows.Forms.TextBox
		Me.CheckBox5 = New System.Windows.Forms.CheckBox
		Me.TextBox1 = New System.Windows.Forms.TextBox
		Me.GroupBox8 = New System.Windows.Forms.GroupBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.ColorBtn4 = New System.Windows.Forms.Button
		Me.ColorBtn2 = New System.Windows.Forms.Button
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label15 = New System.Windows.Forms.Label
		Me.Label12 = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label19 = New System.Windows.Forms.Label
		Me.TabPage1 = New System.Windows.Forms.TabPage
		Me.Frame10 = New System.Windows.Forms.GroupBox
		Me.TextBox4 = New System.Windows.Forms.TextBox
		Me.CheckBox8 = New System.Windows.Forms.CheckBox
		Me.Image1 = New System.Windows.Forms.PictureBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.TabPage2 = New System.Windows.Forms.TabPage
		Me.GroupBox17 = New System.Windows.Forms.GroupBox
		Me.TextBox7_5 = New System.Windows.Forms.TextBox
		Me.TextBox7_4 = New System.Windows.Forms.TextBox
		Me.TextBox7_3 = New System.Windows.Forms.TextBox
		Me.TextBox7_2 = New System.Windows.Forms.TextBox
		Me.TextBox7_1 = New System.Windows.Forms.TextBox
		Me.TextBox7_0 = New System.Windows.Forms.TextBox
		Me.GroupBox16 = New System.Windows.Forms.GroupBox
		Me.TextBox6_5 = New System.Windows.Forms.TextBox
		Me.TextBox6_4 = New System.Windows.Forms.TextBox
		Me.TextBox6_3 = New System.Windows.Forms.TextBox
		Me.TextBox6_2 = New System.Windows.Forms.TextBox
		Me.TextBox6_1 = New System.Windows.Forms.TextBox
		Me.TextBox6_0 = New System.Windows.Forms.TextBox
		Me.GroupBox14 = New System.Windows.Forms.GroupBox
		Me.TextBox3_5 = New System.Windows.Forms.TextBox
		Me.TextBox3_4 = New System.Windows.Forms.TextBox
		Me.TextBox3_3 = New System.Windows.Forms.TextBox
		Me.TextBox3_2 = New System.Windows.Forms.TextBox
		Me.TextBox3_1 = New System.Windows.Forms.TextBox
		Me.TextBox3_0 = New System.Windows.Forms.TextBox
		Me.GroupBox13 = New System.Windows.Forms.GroupBox
		Me.TextBox2_5 = New System.Windows.Forms.TextBox
		Me.TextBox2_4 = New System.Windows.Forms.TextBox
		Me.TextBox2_3 = New System.Windows.Forms.TextBox
		Me.TextBox2_2 = New System.Windows.Forms.TextBox
		Me.TextBox2_1 = New System.Windows.Forms.TextBox
		Me.TextBox2_0 = New System.Windows.Forms.TextBox
		Me.GroupBox12 = New System.Windows.Forms.GroupBox
		Me.FontLabel1 = New System.Windows.Forms.Label
		Me.fontBtn1 = New System.Windows.Forms.Button
		Me.GroupBox4 = New System.Windows.Forms.GroupBox
		Me.CheckBox2 = New System.Windows.Forms.CheckBox
		Me.TabPage0 = New System.Windows.Forms.TabPage
		Me.GroupBox5 = New System.Windows.Forms.GroupBox
		Me.Label14 = New System.Windows.Forms.Label
		Me.ClassTextBox_5 = New System.Windows.Forms.TextBox
		Me.ClassTextBox_4 = New System.Windows.Forms.TextBox
		Me.ClassTextBox_3 = New System.Windows.Forms.TextBox
		Me.ClassTextBox_2 = New System.Windows.Forms.TextBox
		Me.ClassTextBox_1 = New System.Windows.Forms.TextBox
		Me.ClassTextBox_0 = New System.Windows.Forms.TextBox
		Me.ClassColorButton_5 = New System.Windows.Forms.Button
		Me.ClassColorButton_4 = New System.Windows.Forms.Button
		Me.ClassColorButton_3 = New System.Windows.Forms.Button
		Me.ClassColorButton_2 = New System.Windows.Forms.Button
		Me.ClassColorButton_1 = New System.Windows.Forms.Button
		Me.ClassColorButton_0 = New System.Windows.Forms.Button
		Me.GroupBox9 = New System.Windows.Forms.GroupBox
		Me.ColorBtn3 = New System.Windows.Forms.Button
		Me.Label16 = New System.Windows.Forms.Label
		Me.GroupBox3 = New System.Windows.Forms.GroupBox
		Me.ColorBtn1 = New System.Windows.Forms.Button
		Me.Label1 = New System.Windows.Forms.Label
		Me.GroupBox10 = New System.Windows.Forms.GroupBox
		Me.CheckBox3 = New System.Windows.Forms.CheckBox
		Me.CheckBox6 = New System.Windows.Forms.CheckBox
		Me.CheckBox11 = New System.Windows.Forms.CheckBox
		Me.CheckBox1 = New System.Windows.Forms.CheckBox
		Me.GroupBox2 = New System.Windows.Forms.GroupBox
		Me.rootBtn = New System.Windows.Forms.Button
		Me.TabControl1 = New System.Windows.Forms.TabControl
		Me.TabPage3 = New System.Windows.Forms.TabPage
		Me.GroupBox11 = New System.Windows.Forms.GroupBox
		Me.CheckBox7 = New System.Windows.Forms.CheckBox
		Me.CheckBox4 = New System.Windows.Forms.CheckBox
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.FontLabel2 = New System.Windows.Forms.Label
		Me.fontBtn2 = New System.Windows.Forms.Button
		Me.TabPage4 = New System.Windows.Forms.TabPage
		Me.GroupBox15 = New System.Windows.Forms.GroupBox
		Me.Label10 = New System.Windows.Forms.Label
		Me.ColorBtn6 = New System.Windows.Forms.Button
		Me.Label9 = New System.Windows.Forms.Label
		Me.TabPage5 = New System.Windows.Forms.TabPage
		Me.GroupBox7 = New System.Windows.Forms.GroupBox
		Me.Label17 = New System.Windows.Forms.Label
		Me.CheckBox9 = New System.Windows.Forms.CheckBox
		Me.GroupBox6 = New System.Windows.Forms.GroupBox
		Me.ComboBox3 = New System.Windows.Forms.ComboBox
		Me.Label7 = New System.Windows.Forms.Label
		Me.ComboBox2 = New System.Windows.Forms.ComboBox
		Me.Label8 = New System.Windows.Forms.Label
		Me.ComboBox1 = New System.Windows.Forms.ComboBox
		Me.Label13 = New System.Windows.Forms.Label
		Me.CancelBtn = New System.Windows.Forms.Button
		Me.tekiBtn = New System.Windows.Forms.Button
		Me.GroupBox8.SuspendLayout()
		Me.TabPage1.SuspendLayout()
		Me.Frame10.SuspendLayout()
		CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TabPage2.SuspendLayout()
		Me.GroupBox17.SuspendLayout()
		Me.GroupBox16.SuspendLayout()
		Me.GroupBox14.SuspendLayout()
		Me.GroupBox13.SuspendLayout()
		Me.GroupBox12.SuspendLayout()
		Me.GroupBox4.SuspendLayout()
		Me.TabPage0.SuspendLayout()
		Me.GroupBox5.SuspendLayout()
		Me.GroupBox9.SuspendLayout()
		Me.GroupBox3.SuspendLayout()
		Me.GroupBox10.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.TabControl1.SuspendLayout()
		Me.TabPage3.SuspendLayout()
		Me.GroupBox11.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.TabPage4.SuspendLayout()
		Me.GroupBox15.SuspendLayout()
		Me.TabPage5.SuspendLayout()
		Me.GroupBox7.SuspendLayout()
		Me.GroupBox6.SuspendLayout()
		Me.SuspendLayout()
		'
		'ToolTip1
		'
		Me.ToolTip1.IsBalloon = True
		Me.ToolTip1.ShowAlways = True
		'
		'TextBox5
		'
		Me.TextBox5.AcceptsReturn = True
		Me.TextBox5.BackColor = System.Drawing.SystemColors.Window
		Me.TextBox5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextBox5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TextBox5.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.TextBox5.Location = New System.Drawing.Point(163, 105)
		Me.TextBox5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.TextBox5.MaxLength = 0
		Me.TextBox5.Name = "TextBox5"
		Me.TextBox5.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.TextBox5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextBox5.Size = New System.Drawing.Size(159, 25)
		Me.TextBox5.TabIndex = 15
		Me.ToolTip1.SetToolTip(Me.TextBox5, "上と同じパスワードを入力してください")
		'
		'CheckBox5
		'
		Me.CheckBox5.AutoSize = True
		Me.CheckBox5.BackColor = System.Drawing.Color.Transparent
		Me.CheckBox5.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox5.Location = New System.Drawing.Point(15, 20)
		Me.CheckBox5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.CheckBox5.Name = "CheckBox5"
		Me.CheckBox5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox5.Size = New System.Drawing.Size(159, 22)
		Me.CheckBox5.TabIndex = 141
		Me.CheckBox5.Text = "週の始めを月曜日にする"
		Me.ToolTip1.SetToolTip(Me.CheckBox5, "週の初めの曜日を日曜日､または月曜日にする")
		Me.CheckBox5.UseVisualStyleBackColor = False
		'
		'TextBox1
		'
		Me.TextBox1.AcceptsReturn = True
		Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
		Me.TextBox1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextBox1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TextBox1.ImeMode = System.Windows.Forms.ImeMode.Off
		Me.TextBox1.Location = New System.Drawing.Point(23, 24)
		Me.TextBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.TextBox1.MaxLength = 0
		Me.TextBox1.Name = "TextBox1"
		Me.TextBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextBox1.Size = New System.Drawing.Size(380, 25)
		Me.TextBox1.TabIndex = 19
		Me.ToolTip1.SetToolTip(Me.TextBox1, "スケジュールデータを格納するディレクトリです")
		'
		'GroupBox8
		'
		Me.GroupBox8.Controls.Add(Me.Label3)
		Me.GroupBox8.Controls.Add(Me.ColorBtn4)
		Me.GroupBox8.Controls.Add(Me.ColorBtn2)
		Me.GroupBox8.Controls.Add(Me.Label6)
		Me.GroupBox8.Controls.Add(Me.Label15)
		Me.GroupBox8.Controls.Add(Me.Label12)
		Me.GroupBox8.Controls.Add(Me.Label11)
		Me.GroupBox8.Controls.Add(Me.Label4)
		Me.GroupBox8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox8.Location = New System.Drawing.Point(14, 80)
		Me.GroupBox8.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.GroupBox8.Name = "GroupBox8"
		Me.GroupBox8.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.GroupBox8.Size = New System.Drawing.Size(473, 80)
		Me.GroupBox8.TabIndex = 117
		Me.GroupBox8.TabStop = False
		Me.GroupBox8.Text = "セルの枠カラー"
		Me.ToolTip1.SetToolTip(Me.GroupBox8, "当日の入力域の枠")
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label3.Location = New System.Drawing.Point(244, 23)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(41, 17)
		Me.Label3.TabIndex = 13
		Me.Label3.Text = "※実線"
		'
		'ColorBtn4
		'
		Me.ColorBtn4.BackColor = System.Drawing.Color.Transparent
		Me.ColorBtn4.Cursor = System.Windows.Forms.Cursors.Hand
		Me.ColorBtn4.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.ColorBtn4.Location = New System.Drawing.Point(201, 47)
		Me.ColorBtn4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.ColorBtn4.Name = "ColorBtn4"
		Me.ColorBtn4.Size = New System.Drawing.Size(40, 24)
		Me.ColorBtn4.TabIndex = 12
		Me.ColorBtn4.Text = "選択"
		Me.ColorBtn4.UseVisualStyleBackColor = False
		'
		'ColorBtn2
		'
		Me.ColorBtn2.BackColor = System.Drawing.Color.Transparent
		Me.ColorBtn2.Cursor = System.Windows.Forms.Cursors.Hand
		Me.ColorBtn2.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.ColorBtn2.Location = New System.Drawing.Point(202, 20)
		Me.ColorBtn2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.ColorBtn2.Name = "ColorBtn2"
		Me.ColorBtn2.Size = New System.Drawing.Size(40, 24)
		Me.ColorBtn2.TabIndex = 12
		Me.ColorBtn2.Text = "選択"
		Me.ColorBtn2.UseVisualStyleBackColor = False
		'
		'Label6
		'
		Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Label6.Location = New System.Drawing.Point(152, 48)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(48, 22)
		Me.Label6.TabIndex = 11
		'
		'Label15
		'
		Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Label15.Location = New System.Drawing.Point(153, 21)
		Me.Label15.Name = "Label15"
		Me.Label15.Size = New System.Drawing.Size(48, 22)
		Me.Label15.TabIndex = 11
		'
		'Label12
		'
		Me.Label12.AutoSize = True
		Me.Label12.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label12.Location = New System.Drawing.Point(99, 50)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(41, 17)
		Me.Label12.TabIndex = 13
		Me.Label12.Text = "入力中"
		'
		'Label11
		'
		Me.Label11.AutoSize = True
		Me.Label11.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label11.Location = New System.Drawing.Point(12, 23)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(140, 17)
		Me.Label11.TabIndex = 13
		Me.Label11.Text = "当日（入力中でない場合）"
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label4.Location = New System.Drawing.Point(244, 50)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(195, 17)
		Me.Label4.TabIndex = 13
		Me.Label4.Text = "※当日は実線、当日でない場合は破線"
		'
		'Label19
		'
		Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.Label19.AutoSize = True
		Me.Label19.BackColor = System.Drawing.Color.Transparent
		Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label19.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label19.ForeColor = System.Drawing.Color.Red
		Me.Label19.Location = New System.Drawing.Point(34, 496)
		Me.Label19.Name = "Label19"
		Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label19.Size = New System.Drawing.Size(61, 22)
		Me.Label19.TabIndex = 21
		Me.Label19.Text = "Label19"
		'
		'TabPage1
		'
		Me.TabPage1.BackColor = System.Drawing.Color.Transparent
		Me.TabPage1.Controls.Add(Me.Frame10)
		Me.TabPage1.Location = New System.Drawing.Point(4, 24)
		Me.TabPage1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.TabPage1.Name = "TabPage1"
		Me.TabPage1.Size = New System.Drawing.Size(502, 451)
		Me.TabPage1.TabIndex = 1
		Me.TabPage1.Text = "ログイン"
		Me.TabPage1.UseVisualStyleBackColor = True
		'
		'Frame10
		'
		Me.Frame10.BackColor = System.Drawing.Color.Transparent
		Me.Frame10.Controls.Add(Me.TextBox5)
		Me.Frame10.Controls.Add(Me.TextBox4)
		Me.Frame10.Controls.Add(Me.CheckBox8)
		Me.Frame10.Controls.Add(Me.Image1)
		Me.Frame10.Controls.Add(Me.Label5)
		Me.Frame10.Controls.Add(Me.Label2)
		Me.Frame10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame10.Location = New System.Drawing.Point(12, 12)
		Me.Frame10.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.Frame10.Name = "Frame10"
		Me.Frame10.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.Frame10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame10.Size = New System.Drawing.Size(476, 175)
		Me.Frame10.TabIndex = 12
		Me.Frame10.TabStop = False
		Me.Frame10.Text = "ログイン手続き"
		'
		'TextBox4
		'
		Me.TextBox4.AcceptsReturn = True
		Me.TextBox4.BackColor = System.Drawing.SystemColors.Window
		Me.TextBox4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextBox4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TextBox4.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.TextBox4.Location = New System.Drawing.Point(163, 62)
		Me.TextBox4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.TextBox4.MaxLength = 0
		Me.TextBox4.Name = "TextBox4"
		Me.TextBox4.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.TextBox4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextBox4.Size = New System.Drawing.Size(159, 25)
		Me.TextBox4.TabIndex = 14
		'
		'CheckBox8
		'
		Me.CheckBox8.AutoSize = True
		Me.CheckBox8.BackColor = System.Drawing.Color.Transparent
		Me.CheckBox8.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox8.Location = New System.Drawing.Point(33, 30)
		Me.CheckBox8.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.CheckBox8.Name = "CheckBox8"
		Me.CheckBox8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox8.Size = New System.Drawing.Size(147, 22)
		Me.CheckBox8.TabIndex = 13
		Me.CheckBox8.Text = "ログイン手続きを行う"
		Me.CheckBox8.UseVisualStyleBackColor = False
		'
		'Image1
		'
		Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
		Me.Image1.Location = New System.Drawing.Point(379, 42)
		Me.Image1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.Image1.Name = "Image1"
		Me.Image1.Size = New System.Drawing.Size(48, 48)
		Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Image1.TabIndex = 16
		Me.Image1.TabStop = False
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.BackColor = System.Drawing.Color.Transparent
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(41, 108)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(116, 18)
		Me.Label5.TabIndex = 17
		Me.Label5.Text = "パスワードの再入力"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(77, 65)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(80, 18)
		Me.Label2.TabIndex = 16
		Me.Label2.Text = "新パスワード"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'TabPage2
		'
		Me.TabPage2.BackColor = System.Drawing.Color.Transparent
		Me.TabPage2.Controls.Add(Me.GroupBox8)
		Me.TabPage2.Controls.Add(Me.GroupBox17)
		Me.TabPage2.Controls.Add(Me.GroupBox16)
		Me.TabPage2.Controls.Add(Me.GroupBox14)
		Me.TabPage2.Controls.Add(Me.GroupBox13)
		Me.TabPage2.Controls.Add(Me.GroupBox12)
		Me.TabPage2.Controls.Add(Me.GroupBox4)
		Me.TabPage2.Location = New System.Drawing.Point(4, 24)
		Me.TabPage2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.TabPage2.Name = "TabPage2"
		Me.TabPage2.Size = New System.Drawing.Size(502, 451)
		Me.TabPage2.TabIndex = 4
		Me.TabPage2.Text = "農作業の入力"
		Me.TabPage2.UseVisualStyleBackColor = True
		'
		'GroupBox17
		'
		Me.GroupBox17.Controls.Add(Me.TextBox7_5)
		Me.GroupBox17.Controls.Add(Me.TextBox7_4)
		Me.GroupBox17.Controls.Add(Me.TextBox7_3)
		Me.GroupBox17.Controls.Add(Me.TextBox7_2)
		Me.GroupBox17.Controls.Add(Me.TextBox7_1)
		Me.GroupBox17.Controls.Add(Me.TextBox7_0)
		Me.GroupBox17.Location = New System.Drawing.Point(14, 353)
		Me.GroupBox17.Name = "GroupBox17"
		Me.GroupBox17.Size = New System.Drawing.Size(472, 56)
		Me.GroupBox17.TabIndex = 116
		Me.GroupBox17.TabStop = False
		Me.GroupBox17.Text = "撤収の候補テキスト"
		'
		'TextBox7_5
		'
		Me.TextBox7_5.Location = New System.Drawing.Point(374, 23)
		Me.TextBox7_5.Name = "TextBox7_5"
		Me.TextBox7_5.Size = New System.Drawing.Size(70, 25)
		Me.TextBox7_5.TabIndex = 11
		'
		'TextBox7_4
		'
		Me.TextBox7_4.Location = New System.Drawing.Point(303, 23)
		Me.TextBox7_4.Name = "TextBox7_4"
		Me.TextBox7_4.Size = New System.Drawing.Size(70, 25)
		Me.TextBox7_4.TabIndex = 10
		'
		'TextBox7_3
		'
		Me.TextBox7_3.Location = New System.Drawing.Point(232, 23)
		Me.TextBox7_3.Name = "TextBox7_3"
		Me.TextBox7_3.Size = New System.Drawing.Size(70, 25)
		Me.TextBox7_3.TabIndex = 9
		'
		'TextBox7_2
		'
		Me.TextBox7_2.Location = New System.Drawing.Point(161, 23)
		Me.TextBox7_2.Name = "TextBox7_2"
		Me.TextBox7_2.Size = New System.Drawing.Size(70, 25)
		Me.TextBox7_2.TabIndex = 8
		'
		'TextBox7_1
		'
		Me.TextBox7_1.Location = New System.Drawing.Point(90, 23)
		Me.TextBox7_1.Name = "TextBox7_1"
		Me.TextBox7_1.Size = New System.Drawing.Size(70, 25)
		Me.TextBox7_1.TabIndex = 7
		'
		'TextBox7_0
		'
		Me.TextBox7_0.Location = New System.Drawing.Point(19, 23)
		Me.TextBox7_0.Name = "TextBox7_0"
		Me.TextBox7_0.Size = New System.Drawing.Size(70, 25)
		Me.TextBox7_0.TabIndex = 6
		Me.TextBox7_0.Text = "撤収"
		'
		'GroupBox16
		'
		Me.GroupBox16.Controls.Add(Me.TextBox6_5)
		Me.GroupBox16.Controls.Add(Me.TextBox6_4)
		Me.GroupBox16.Controls.Add(Me.TextBox6_3)
		Me.GroupBox16.Controls.Add(Me.TextBox6_2)
		Me.GroupBox16.Controls.Add(Me.TextBox6_1)
		Me.GroupBox16.Controls.Add(Me.TextBox6_0)
		Me.GroupBox16.Location = New System.Drawing.Point(14, 291)
		Me.GroupBox16.Name = "GroupBox16"
		Me.GroupBox16.Size = New System.Drawing.Size(472, 56)
		Me.GroupBox16.TabIndex = 116
		Me.GroupBox16.TabStop = False
		Me.GroupBox16.Text = "収穫の候補テキスト"
		'
		'TextBox6_5
		'
		Me.TextBox6_5.Location = New System.Drawing.Point(374, 23)
		Me.TextBox6_5.Name = "TextBox6_5"
		Me.TextBox6_5.Size = New System.Drawing.Size(70, 25)
		Me.TextBox6_5.TabIndex = 11
		'
		'TextBox6_4
		'
		Me.TextBox6_4.Location = New System.Drawing.Point(303, 23)
		Me.TextBox6_4.Name = "TextBox6_4"
		Me.TextBox6_4.Size = New System.Drawing.Size(70, 25)
		Me.TextBox6_4.TabIndex = 10
		'
		'TextBox6_3
		'
		Me.TextBox6_3.Location = New System.Drawing.Point(232, 23)
		Me.TextBox6_3.Name = "TextBox6_3"
		Me.TextBox6_3.Size = New System.Drawing.Size(70, 25)
		Me.TextBox6_3.TabIndex = 9
		'
		'TextBox6_2
		'
		Me.TextBox6_2.Location = New System.Drawing.Point(161, 23)
		Me.TextBox6_2.Name = "TextBox6_2"
		Me.TextBox6_2.Size = New System.Drawing.Size(70, 25)
		Me.TextBox6_2.TabIndex = 8
		'
		'TextBox6_1
		'
		Me.TextBox6_1.Location = New System.Drawing.Point(90, 23)
		Me.TextBox6_1.Name = "TextBox6_1"
		Me.TextBox6_1.Size = New System.Drawing.Size(70, 25)
		Me.TextBox6_1.TabIndex = 7
		'
		'TextBox6_0
		'
		Me.TextBox6_0.Location = New System.Drawing.Point(19, 23)
		Me.TextBox6_0.Name = "TextBox6_0"
		Me.TextBox6_0.Size = New System.Drawing.Size(70, 25)
		Me.TextBox6_0.TabIndex = 6
		Me.TextBox6_0.Text = "収穫"
		'
		'GroupBox14
		'
		Me.GroupBox14.Controls.Add(Me.TextBox3_5)
		Me.GroupBox14.Controls.Add(Me.TextBox3_4)
		Me.GroupBox14.Controls.Add(Me.TextBox3_3)
		Me.GroupBox14.Controls.Add(Me.TextBox3_2)
		Me.GroupBox14.Controls.Add(Me.TextBox3_1)
		Me.GroupBox14.Controls.Add(Me.TextBox3_0)
		Me.GroupBox14.Location = New System.Drawing.Point(14, 229)
		Me.GroupBox14.Name = "GroupBox14"
		Me.GroupBox14.Size = New System.Drawing.Size(472, 56)
		Me.GroupBox14.TabIndex = 116
		Me.GroupBox14.TabStop = False
		Me.GroupBox14.Text = "定植の候補テキスト"
		'
		'TextBox3_5
		'
		Me.TextBox3_5.Location = New System.Drawing.Point(374, 23)
		Me.TextBox3_5.Name = "TextBox3_5"
		Me.TextBox3_5.Size = New System.Drawing.Size(70, 25)
		Me.TextBox3_5.TabIndex = 11
		'
		'TextBox3_4
		'
		Me.TextBox3_4.Location = New System.Drawing.Point(303, 23)
		Me.TextBox3_4.Name = "TextBox3_4"
		Me.TextBox3_4.Size = New System.Drawing.Size(70, 25)
		Me.TextBox3_4.TabIndex = 10
		'
		'TextBox3_3
		'
		Me.TextBox3_3.Location = New System.Drawing.Point(232, 23)
		Me.TextBox3_3.Name = "TextBox3_3"
		Me.TextBox3_3.Size = New System.Drawing.Size(70, 25)
		Me.TextBox3_3.TabIndex = 9
		'
		'TextBox3_2
		'
		Me.TextBox3_2.Location = New System.Drawing.Point(161, 23)
		Me.TextBox3_2.Name = "TextBox3_2"
		Me.TextBox3_2.Size = New System.Drawing.Size(70, 25)
		Me.TextBox3_2.TabIndex = 8
		'
		'TextBox3_1
		'
		Me.TextBox3_1.Location = New System.Drawing.Point(90, 23)
		Me.TextBox3_1.Name = "TextBox3_1"
		Me.TextBox3_1.Size = New System.Drawing.Size(70, 25)
		Me.TextBox3_1.TabIndex = 7
		'
		'TextBox3_0
		'
		Me.TextBox3_0.Location = New System.Drawing.Point(19, 23)
		Me.TextBox3_0.Name = "TextBox3_0"
		Me.TextBox3_0.Size = New System.Drawing.Size(70, 25)
		Me.TextBox3_0.TabIndex = 6
		Me.TextBox3_0.Text = "定植"
		'
		'GroupBox13
		'
		Me.GroupBox13.Controls.Add(Me.TextBox2_5)
		Me.GroupBox13.Controls.Add(Me.TextBox2_4)
		Me.GroupBox13.Controls.Add(Me.TextBox2_3)
		Me.GroupBox13.Controls.Add(Me.TextBox2_2)
		Me.GroupBox13.Controls.Add(Me.TextBox2_1)
		Me.GroupBox13.Controls.Add(Me.TextBox2_0)
		Me.GroupBox13.Location = New System.Drawing.Point(14, 167)
		Me.GroupBox13.Name = "GroupBox13"
		Me.GroupBox13.Size = New System.Drawing.Size(472, 56)
		Me.GroupBox13.TabIndex = 116
		Me.GroupBox13.TabStop = False
		Me.GroupBox13.Text = "播種の候補テキスト"
		'
		'TextBox2_5
		'
		Me.TextBox2_5.Location = New System.Drawing.Point(374, 23)
		Me.TextBox2_5.Name = "TextBox2_5"
		Me.TextBox2_5.Size = New System.Drawing.Size(70, 25)
		Me.TextBox2_5.TabIndex = 5
		'
		'TextBox2_4
		'
		Me.TextBox2_4.Location = New System.Drawing.Point(303, 23)
		Me.TextBox2_4.Name = "TextBox2_4"
		Me.TextBox2_4.Size = New System.Drawing.Size(70, 25)
		Me.TextBox2_4.TabIndex = 4
		'
		'TextBox2_3
		'
		Me.TextBox2_3.Location = New System.Drawing.Point(232, 23)
		Me.TextBox2_3.Name = "TextBox2_3"
		Me.TextBox2_3.Size = New System.Drawing.Size(70, 25)
		Me.TextBox2_3.TabIndex = 3
		'
		'TextBox2_2
		'
		Me.TextBox2_2.Location = New System.Drawing.Point(161, 23)
		Me.TextBox2_2.Name = "TextBox2_2"
		Me.TextBox2_2.Size = New System.Drawing.Size(70, 25)
		Me.TextBox2_2.TabIndex = 2
		'
		'TextBox2_1
		'
		Me.TextBox2_1.Location = New System.Drawing.Point(90, 23)
		Me.TextBox2_1.Name = "TextBox2_1"
		Me.TextBox2_1.Size = New System.Drawing.Size(70, 25)
		Me.TextBox2_1.TabIndex = 1
		'
		'TextBox2_0
		'
		Me.TextBox2_0.Location = New System.Drawing.Point(19, 23)
		Me.TextBox2_0.Name = "TextBox2_0"
		Me.TextBox2_0.Size = New System.Drawing.Size(70, 25)
		Me.TextBox2_0.TabIndex = 0
		Me.TextBox2_0.Text = "播種"
		'
		'GroupBox12
		'
		Me.GroupBox12.Controls.Add(Me.FontLabel1)
		Me.GroupBox12.Controls.Add(Me.fontBtn1)
		Me.GroupBox12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox12.Location = New System.Drawing.Point(275, 7)
		Me.GroupBox12.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.GroupBox12.Name = "GroupBox12"
		Me.GroupBox12.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.GroupBox12.Size = New System.Drawing.Size(211, 65)
		Me.GroupBox12.TabIndex = 115
		Me.GroupBox12.TabStop = False
		Me.GroupBox12.Text = "農作業の記録の初期フォント"
		'
		'FontLabel1
		'
		Me.FontLabel1.AutoSize = True
		Me.FontLabel1.Location = New System.Drawing.Point(65, 24)
		Me.FontLabel1.Name = "FontLabel1"
		Me.FontLabel1.Size = New System.Drawing.Size(72, 18)
		Me.FontLabel1.TabIndex = 100
		Me.FontLabel1.Text = "FontLabel1"
		'
		'fontBtn1
		'
		Me.fontBtn1.BackColor = System.Drawing.SystemColors.Control
		Me.fontBtn1.Cursor = System.Windows.Forms.Cursors.Hand
		Me.fontBtn1.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.fontBtn1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fontBtn1.Location = New System.Drawing.Point(16, 22)
		Me.fontBtn1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.fontBtn1.Name = "fontBtn1"
		Me.fontBtn1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fontBtn1.Size = New System.Drawing.Size(42, 24)
		Me.fontBtn1.TabIndex = 99
		Me.fontBtn1.Text = "選択"
		Me.fontBtn1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.fontBtn1.UseVisualStyleBackColor = False
		'
		'GroupBox4
		'
		Me.GroupBox4.Controls.Add(Me.CheckBox2)
		Me.GroupBox4.Controls.Add(Me.CheckBox5)
		Me.GroupBox4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox4.Location = New System.Drawing.Point(14, 7)
		Me.GroupBox4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.GroupBox4.Name = "GroupBox4"
		Me.GroupBox4.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.GroupBox4.Size = New System.Drawing.Size(255, 65)
		Me.GroupBox4.TabIndex = 106
		Me.GroupBox4.TabStop = False
		Me.GroupBox4.Text = "オプション"
		'
		'CheckBox2
		'
		Me.CheckBox2.AutoSize = True
		Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
		Me.CheckBox2.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox2.Location = New System.Drawing.Point(15, 38)
		Me.CheckBox2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.CheckBox2.Name = "CheckBox2"
		Me.CheckBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox2.Size = New System.Drawing.Size(235, 22)
		Me.CheckBox2.TabIndex = 148
		Me.CheckBox2.Text = "入力域に2か月分（前月&&当月）を表示"
		Me.CheckBox2.UseVisualStyleBackColor = False
		'
		'TabPage0
		'
		Me.TabPage0.BackColor = System.Drawing.Color.Transparent
		Me.TabPage0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.TabPage0.Controls.Add(Me.GroupBox5)
		Me.TabPage0.Controls.Add(Me.GroupBox9)
		Me.TabPage0.Controls.Add(Me.GroupBox3)
		Me.TabPage0.Controls.Add(Me.GroupBox10)
		Me.TabPage0.Controls.Add(Me.GroupBox2)
		Me.TabPage0.Location = New System.Drawing.Point(4, 24)
		Me.TabPage0.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.TabPage0.Name = "TabPage0"
		Me.TabPage0.Size = New System.Drawing.Size(502, 451)
		Me.TabPage0.TabIndex = 0
		Me.TabPage0.Text = "基本設定"
		Me.TabPage0.UseVisualStyleBackColor = True
		'
		'GroupBox5
		'
		Me.GroupBox5.Controls.Add(Me.Label14)
		Me.GroupBox5.Controls.Add(Me.ClassTextBox_5)
		Me.GroupBox5.Controls.Add(Me.ClassTextBox_4)
		Me.GroupBox5.Controls.Add(Me.ClassTextBox_3)
		Me.GroupBox5.Controls.Add(Me.ClassTextBox_2)
		Me.GroupBox5.Controls.Add(Me.ClassTextBox_1)
		Me.GroupBox5.Controls.Add(Me.ClassTextBox_0)
		Me.GroupBox5.Controls.Add(Me.ClassColorButton_5)
		Me.GroupBox5.Controls.Add(Me.ClassColorButton_4)
		Me.GroupBox5.Controls.Add(Me.ClassColorButton_3)
		Me.GroupBox5.Controls.Add(Me.ClassColorButton_2)
		Me.GroupBox5.Controls.Add(Me.ClassColorButton_1)
		Me.GroupBox5.Controls.Add(Me.ClassColorButton_0)
		Me.GroupBox5.ForeColor = System.Drawing.Color.Black
		Me.GroupBox5.Location = New System.Drawing.Point(12, 267)
		Me.GroupBox5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.GroupBox5.Name = "GroupBox5"
		Me.GroupBox5.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.GroupBox5.Size = New System.Drawing.Size(476, 104)
		Me.GroupBox5.TabIndex = 114
		Me.GroupBox5.TabStop = False
		Me.GroupBox5.Text = "クラスカラー"
		'
		'Label14
		'
		Me.Label14.AutoSize = True
		Me.Label14.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label14.Location = New System.Drawing.Point(41, 78)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(367, 17)
		Me.Label14.TabIndex = 7
		Me.Label14.Text = "※下の入力域にはクラスの意味を4文字以内で入力できます（任意です）"
		'
		'ClassTextBox_5
		'
		Me.ClassTextBox_5.ImeMode = System.Windows.Forms.ImeMode.Hiragana
		Me.ClassTextBox_5.Location = New System.Drawing.Point(392, 47)
		Me.ClassTextBox_5.MaxLength = 4
		Me.ClassTextBox_5.Name = "ClassTextBox_5"
		Me.ClassTextBox_5.Size = New System.Drawing.Size(72, 25)
		Me.ClassTextBox_5.TabIndex = 11
		'
		'ClassTextBox_4
		'
		Me.ClassTextBox_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
		Me.ClassTextBox_4.Location = New System.Drawing.Point(316, 47)
		Me.ClassTextBox_4.MaxLength = 4
		Me.ClassTextBox_4.Name = "ClassTextBox_4"
		Me.ClassTextBox_4.Size = New System.Drawing.Size(72, 25)
		Me.ClassTextBox_4.TabIndex = 10
		'
		'ClassTextBox_3
		'
		Me.ClassTextBox_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
		Me.ClassTextBox_3.Location = New System.Drawing.Point(240, 47)
		Me.ClassTextBox_3.MaxLength = 4
		Me.ClassTextBox_3.Name = "ClassTextBox_3"
		Me.ClassTextBox_3.Size = New System.Drawing.Size(72, 25)
		Me.ClassTextBox_3.TabIndex = 9
		'
		'ClassTextBox_2
		'
		Me.ClassTextBox_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
		Me.ClassTextBox_2.Location = New System.Drawing.Point(164, 47)
		Me.ClassTextBox_2.MaxLength = 4
		Me.ClassTextBox_2.Name = "ClassTextBox_2"
		Me.ClassTextBox_2.Size = New System.Drawing.Size(72, 25)
		Me.ClassTextBox_2.TabIndex = 8
		'
		'ClassTextBox_1
		'
		Me.ClassTextBox_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
		Me.ClassTextBox_1.Location = New System.Drawing.Point(88, 47)
		Me.ClassTextBox_1.MaxLength = 4
		Me.ClassTextBox_1.Name = "ClassTextBox_1"
		Me.ClassTextBox_1.Size = New System.Drawing.Size(72, 25)
		Me.ClassTextBox_1.TabIndex = 7
		'
		'ClassTextBox_0
		'
		Me.ClassTextBox_0.ImeMode = System.Windows.Forms.ImeMode.Hiragana
		Me.ClassTextBox_0.Location = New System.Drawing.Point(12, 47)
		Me.ClassTextBox_0.MaxLength = 4
		Me.ClassTextBox_0.Name = "ClassTextBox_0"
		Me.ClassTextBox_0.Size = New System.Drawing.Size(72, 25)
		Me.ClassTextBox_0.TabIndex = 6
		'
		'ClassColorButton_5
		'
		Me.ClassColorButton_5.Cursor = System.Windows.Forms.Cursors.Hand
		Me.ClassColorButton_5.Location = New System.Drawing.Point(392, 20)
		Me.ClassColorButton_5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.ClassColorButton_5.Name = "ClassColorButton_5"
		Me.ClassColorButton_5.Size = New System.Drawing.Size(74, 24)
		Me.ClassColorButton_5.TabIndex = 5
		Me.ClassColorButton_5.UseVisualStyleBackColor = True
		'
		'ClassColorButton_4
		'
		Me.ClassColorButton_4.Cursor = System.Windows.Forms.Cursors.Hand
		Me.ClassColorButton_4.Location = New System.Drawing.Point(316, 20)
		Me.ClassColorButton_4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.ClassColorButton_4.Name = "ClassColorButton_4"
		Me.ClassColorButton_4.Size = New System.Drawing.Size(74, 24)
		Me.ClassColorButton_4.TabIndex = 4
		Me.ClassColorButton_4.UseVisualStyleBackColor = True
		'
		'ClassColorButton_3
		'
		Me.ClassColorButton_3.Cursor = System.Windows.Forms.Cursors.Hand
		Me.ClassColorButton_3.Location = New System.Drawing.Point(240, 20)
		Me.ClassColorButton_3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.ClassColorButton_3.Name = "ClassColorButton_3"
		Me.ClassColorButton_3.Size = New System.Drawing.Size(74, 24)
		Me.ClassColorButton_3.TabIndex = 3
		Me.ClassColorButton_3.UseVisualStyleBackColor = True
		'
		'ClassColorButton_2
		'
		Me.ClassColorButton_2.Cursor = System.Windows.Forms.Cursors.Hand
		Me.ClassColorButton_2.Location = New System.Drawing.Point(164, 20)
		Me.ClassColorButton_2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.ClassColorButton_2.Name = "ClassColorButton_2"
		Me.ClassColorButton_2.Size = New System.Drawing.Size(74, 24)
		Me.ClassColorButton_2.TabIndex = 2
		Me.ClassColorButton_2.UseVisualStyleBackColor = True
		'
		'ClassColorButton_1
		'
		Me.ClassColorButton_1.Cursor = System.Windows.Forms.Cursors.Hand
		Me.ClassColorButton_1.Location = New System.Drawing.Point(88, 20)
		Me.ClassColorButton_1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.ClassColorButton_1.Name = "ClassColorButton_1"
		Me.ClassColorButton_1.Size = New System.Drawing.Size(74, 24)
		Me.ClassColorButton_1.TabIndex = 1
		Me.ClassColorButton_1.UseVisualStyleBackColor = True
		'
		'ClassColorButton_0
		'
		Me.ClassColorButton_0.Cursor = System.Windows.Forms.Cursors.Hand
		Me.ClassColorButton_0.Location = New System.Drawing.Point(12, 20)
		Me.ClassColorButton_0.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.ClassColorButton_0.Name = "ClassColorButton_0"
		Me.ClassColorButton_0.Size = New System.Drawing.Size(74, 24)
		Me.ClassColorButton_0.TabIndex = 0
		Me.ClassColorButton_0.UseVisualStyleBackColor = True
		'
		'GroupBox9
		'
		Me.GroupBox9.Controls.Add(Me.ColorBtn3)
		Me.GroupBox9.Controls.Add(Me.Label16)
		Me.GroupBox9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox9.Location = New System.Drawing.Point(173, 199)
		Me.GroupBox9.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.GroupBox9.Name = "GroupBox9"
		Me.GroupBox9.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.GroupBox9.Size = New System.Drawing.Size(154, 60)
		Me.GroupBox9.TabIndex = 113
		Me.GroupBox9.TabStop = False
		Me.GroupBox9.Text = "入力済みの日の背景色"
		'
		'ColorBtn3
		'
		Me.ColorBtn3.BackColor = System.Drawing.Color.Transparent
		Me.ColorBtn3.Cursor = System.Windows.Forms.Cursors.Hand
		Me.ColorBtn3.Location = New System.Drawing.Point(62, 24)
		Me.ColorBtn3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.ColorBtn3.Name = "ColorBtn3"
		Me.ColorBtn3.Size = New System.Drawing.Size(40, 26)
		Me.ColorBtn3.TabIndex = 12
		Me.ColorBtn3.Text = "選択"
		Me.ColorBtn3.UseVisualStyleBackColor = False
		'
		'Label16
		'
		Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Label16.Location = New System.Drawing.Point(14, 25)
		Me.Label16.Name = "Label16"
		Me.Label16.Size = New System.Drawing.Size(48, 24)
		Me.Label16.TabIndex = 11
		Me.Label16.Text = "　"
		'
		'GroupBox3
		'
		Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
		Me.GroupBox3.Controls.Add(Me.ColorBtn1)
		Me.GroupBox3.Controls.Add(Me.Label1)
		Me.GroupBox3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox3.Location = New System.Drawing.Point(12, 199)
		Me.GroupBox3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.GroupBox3.Name = "GroupBox3"
		Me.GroupBox3.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox3.Size = New System.Drawing.Size(154, 60)
		Me.GroupBox3.TabIndex = 7
		Me.GroupBox3.TabStop = False
		Me.GroupBox3.Text = "基本カラー"
		'
		'ColorBtn1
		'
		Me.ColorBtn1.BackColor = System.Drawing.Color.Transparent
		Me.ColorBtn1.Cursor = System.Windows.Forms.Cursors.Hand
		Me.ColorBtn1.Location = New System.Drawing.Point(63, 24)
		Me.ColorBtn1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.ColorBtn1.Name = "ColorBtn1"
		Me.ColorBtn1.Size = New System.Drawing.Size(40, 26)
		Me.ColorBtn1.TabIndex = 11
		Me.ColorBtn1.Text = "選択"
		Me.ColorBtn1.UseVisualStyleBackColor = False
		'
		'Label1
		'
		Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Label1.Location = New System.Drawing.Point(14, 25)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(48, 24)
		Me.Label1.TabIndex = 10
		Me.Label1.Text = "　"
		'
		'GroupBox10
		'
		Me.GroupBox10.BackColor = System.Drawing.Color.Transparent
		Me.GroupBox10.Controls.Add(Me.CheckBox3)
		Me.GroupBox10.Controls.Add(Me.CheckBox6)
		Me.GroupBox10.Controls.Add(Me.CheckBox11)
		Me.GroupBox10.Controls.Add(Me.CheckBox1)
		Me.GroupBox10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox10.Location = New System.Drawing.Point(12, 80)
		Me.GroupBox10.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.GroupBox10.Name = "GroupBox10"
		Me.GroupBox10.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.GroupBox10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox10.Size = New System.Drawing.Size(476, 111)
		Me.GroupBox10.TabIndex = 10
		Me.GroupBox10.TabStop = False
		Me.GroupBox10.Text = "オプション"
		'
		'CheckBox3
		'
		Me.CheckBox3.AutoSize = True
		Me.CheckBox3.BackColor = System.Drawing.Color.Transparent
		Me.CheckBox3.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox3.Location = New System.Drawing.Point(18, 77)
		Me.CheckBox3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.CheckBox3.Name = "CheckBox3"
		Me.CheckBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox3.Size = New System.Drawing.Size(207, 22)
		Me.CheckBox3.TabIndex = 14
		Me.CheckBox3.Text = "スケジュールビューを最初に開く"
		Me.CheckBox3.UseVisualStyleBackColor = False
		'
		'CheckBox6
		'
		Me.CheckBox6.AutoSize = True
		Me.CheckBox6.BackColor = System.Drawing.Color.Transparent
		Me.CheckBox6.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox6.Location = New System.Drawing.Point(18, 58)
		Me.CheckBox6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.CheckBox6.Name = "CheckBox6"
		Me.CheckBox6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox6.Size = New System.Drawing.Size(234, 22)
		Me.CheckBox6.TabIndex = 14
		Me.CheckBox6.Text = "徒然Diary.NXのお天気情報を流用する"
		Me.CheckBox6.UseVisualStyleBackColor = False
		'
		'CheckBox11
		'
		Me.CheckBox11.AutoSize = True
		Me.CheckBox11.BackColor = System.Drawing.Color.Transparent
		Me.CheckBox11.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox11.Location = New System.Drawing.Point(18, 39)
		Me.CheckBox11.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.CheckBox11.Name = "CheckBox11"
		Me.CheckBox11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox11.Size = New System.Drawing.Size(234, 22)
		Me.CheckBox11.TabIndex = 13
		Me.CheckBox11.Text = "徒然Diary.NXの記念日情報を流用する"
		Me.CheckBox11.UseVisualStyleBackColor = False
		'
		'CheckBox1
		'
		Me.CheckBox1.AutoSize = True
		Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
		Me.CheckBox1.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox1.Location = New System.Drawing.Point(18, 20)
		Me.CheckBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.CheckBox1.Name = "CheckBox1"
		Me.CheckBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox1.Size = New System.Drawing.Size(195, 22)
		Me.CheckBox1.TabIndex = 11
		Me.CheckBox1.Text = "見出しウィンドウを表示しない"
		Me.CheckBox1.UseVisualStyleBackColor = False
		'
		'GroupBox2
		'
		Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
		Me.GroupBox2.Controls.Add(Me.rootBtn)
		Me.GroupBox2.Controls.Add(Me.TextBox1)
		Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox2.Location = New System.Drawing.Point(12, 12)
		Me.GroupBox2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox2.Size = New System.Drawing.Size(476, 60)
		Me.GroupBox2.TabIndex = 18
		Me.GroupBox2.TabStop = False
		Me.GroupBox2.Text = "データ用ルートフォルダ"
		'
		'rootBtn
		'
		Me.rootBtn.BackColor = System.Drawing.Color.Transparent
		Me.rootBtn.Cursor = System.Windows.Forms.Cursors.Hand
		Me.rootBtn.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.rootBtn.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rootBtn.Location = New System.Drawing.Point(402, 24)
		Me.rootBtn.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.rootBtn.Name = "rootBtn"
		Me.rootBtn.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rootBtn.Size = New System.Drawing.Size(47, 25)
		Me.rootBtn.TabIndex = 20
		Me.rootBtn.Text = "参照"
		Me.rootBtn.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.rootBtn.UseVisualStyleBackColor = False
		'
		'TabControl1
		'
		Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.TabControl1.Controls.Add(Me.TabPage0)
		Me.TabControl1.Controls.Add(Me.TabPage1)
		Me.TabControl1.Controls.Add(Me.TabPage2)
		Me.TabControl1.Controls.Add(Me.TabPage3)
		Me.TabControl1.Controls.Add(Me.TabPage4)
		Me.TabControl1.Controls.Add(Me.TabPage5)
		Me.TabControl1.ItemSize = New System.Drawing.Size(42, 20)
		Me.TabControl1.Location = New System.Drawing.Point(0, 6)
		Me.TabControl1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.TabControl1.Name = "TabControl1"
		Me.TabControl1.SelectedIndex = 0
		Me.TabControl1.Size = New System.Drawing.Size(510, 479)
		Me.TabControl1.TabIndex = 2
		'
		'TabPage3
		'
		Me.TabPage3.Controls.Add(Me.GroupBox11)
		Me.TabPage3.Controls.Add(Me.GroupBox1)
		Me.TabPage3.Location = New System.Drawing.Point(4, 24)
		Me.TabPage3.Name = "TabPage3"
		Me.TabPage3.Size = New System.Drawing.Size(502, 451)
		Me.TabPage3.TabIndex = 5
		Me.TabPage3.Text = "メモ"
		Me.TabPage3.UseVisualStyleBackColor = True
		'
		'GroupBox11
		'
		Me.GroupBox11.Controls.Add(Me.CheckBox7)
		Me.GroupBox11.Controls.Add(Me.CheckBox4)
		Me.GroupBox11.Location = New System.Drawing.Point(16, 93)
		Me.GroupBox11.Name = "GroupBox11"
		Me.GroupBox11.Size = New System.Drawing.Size(468, 100)
		Me.GroupBox11.TabIndex = 117
		Me.GroupBox11.TabStop = False
		Me.GroupBox11.Text = "オプション"
		'
		'CheckBox7
		'
		Me.CheckBox7.AutoSize = True
		Me.CheckBox7.BackColor = System.Drawing.Color.Transparent
		Me.CheckBox7.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox7.Location = New System.Drawing.Point(22, 25)
		Me.CheckBox7.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.CheckBox7.Name = "CheckBox7"
		Me.CheckBox7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox7.Size = New System.Drawing.Size(291, 22)
		Me.CheckBox7.TabIndex = 16
		Me.CheckBox7.Text = "起動時にメモ入力画面またはメモビューアを開く"
		Me.CheckBox7.UseVisualStyleBackColor = False
		'
		'CheckBox4
		'
		Me.CheckBox4.AutoSize = True
		Me.CheckBox4.BackColor = System.Drawing.Color.Transparent
		Me.CheckBox4.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox4.Location = New System.Drawing.Point(22, 46)
		Me.CheckBox4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.CheckBox4.Name = "CheckBox4"
		Me.CheckBox4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox4.Size = New System.Drawing.Size(195, 22)
		Me.CheckBox4.TabIndex = 15
		Me.CheckBox4.Text = "メモ入力域の背景色を変更する"
		Me.CheckBox4.UseVisualStyleBackColor = False
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.FontLabel2)
		Me.GroupBox1.Controls.Add(Me.fontBtn2)
		Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox1.Location = New System.Drawing.Point(16, 19)
		Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.GroupBox1.Size = New System.Drawing.Size(468, 66)
		Me.GroupBox1.TabIndex = 116
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "メモの初期フォント"
		'
		'FontLabel2
		'
		Me.FontLabel2.AutoSize = True
		Me.FontLabel2.Location = New System.Drawing.Point(82, 30)
		Me.FontLabel2.Name = "FontLabel2"
		Me.FontLabel2.Size = New System.Drawing.Size(72, 18)
		Me.FontLabel2.TabIndex = 100
		Me.FontLabel2.Text = "FontLabel2"
		'
		'fontBtn2
		'
		Me.fontBtn2.BackColor = System.Drawing.SystemColors.Control
		Me.fontBtn2.Cursor = System.Windows.Forms.Cursors.Hand
		Me.fontBtn2.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.fontBtn2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fontBtn2.Location = New System.Drawing.Point(22, 27)
		Me.fontBtn2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.fontBtn2.Name = "fontBtn2"
		Me.fontBtn2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fontBtn2.Size = New System.Drawing.Size(42, 24)
		Me.fontBtn2.TabIndex = 99
		Me.fontBtn2.Text = "選択"
		Me.fontBtn2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.fontBtn2.UseVisualStyleBackColor = False
		'
		'TabPage4
		'
		Me.TabPage4.Controls.Add(Me.GroupBox15)
		Me.TabPage4.Location = New System.Drawing.Point(4, 24)
		Me.TabPage4.Name = "TabPage4"
		Me.TabPage4.Size = New System.Drawing.Size(502, 451)
		Me.TabPage4.TabIndex = 6
		Me.TabPage4.Tag = ""
		Me.TabPage4.Text = "ビューア"
		Me.TabPage4.UseVisualStyleBackColor = True
		'
		'GroupBox15
		'
		Me.GroupBox15.BackColor = System.Drawing.Color.Transparent
		Me.GroupBox15.Controls.Add(Me.Label10)
		Me.GroupBox15.Controls.Add(Me.ColorBtn6)
		Me.GroupBox15.Controls.Add(Me.Label9)
		Me.GroupBox15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox15.Location = New System.Drawing.Point(20, 20)
		Me.GroupBox15.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.GroupBox15.Name = "GroupBox15"
		Me.GroupBox15.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.GroupBox15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox15.Size = New System.Drawing.Size(462, 64)
		Me.GroupBox15.TabIndex = 8
		Me.GroupBox15.TabStop = False
		Me.GroupBox15.Text = "ビューア共通"
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.Label10.Location = New System.Drawing.Point(15, 28)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(116, 18)
		Me.Label10.TabIndex = 12
		Me.Label10.Text = "選択中の行の背景色"
		'
		'ColorBtn6
		'
		Me.ColorBtn6.BackColor = System.Drawing.Color.Transparent
		Me.ColorBtn6.Cursor = System.Windows.Forms.Cursors.Hand
		Me.ColorBtn6.Location = New System.Drawing.Point(189, 24)
		Me.ColorBtn6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.ColorBtn6.Name = "ColorBtn6"
		Me.ColorBtn6.Size = New System.Drawing.Size(40, 26)
		Me.ColorBtn6.TabIndex = 11
		Me.ColorBtn6.Text = "選択"
		Me.ColorBtn6.UseVisualStyleBackColor = False
		'
		'Label9
		'
		Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Label9.Location = New System.Drawing.Point(140, 25)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(48, 24)
		Me.Label9.TabIndex = 10
		'
		'TabPage5
		'
		Me.TabPage5.Controls.Add(Me.GroupBox7)
		Me.TabPage5.Controls.Add(Me.GroupBox6)
		Me.TabPage5.Location = New System.Drawing.Point(4, 24)
		Me.TabPage5.Name = "TabPage5"
		Me.TabPage5.Size = New System.Drawing.Size(502, 451)
		Me.TabPage5.TabIndex = 7
		Me.TabPage5.Text = "菜園レイアウト"
		Me.TabPage5.UseVisualStyleBackColor = True
		'
		'GroupBox7
		'
		Me.GroupBox7.Controls.Add(Me.Label17)
		Me.GroupBox7.Controls.Add(Me.CheckBox9)
		Me.GroupBox7.Location = New System.Drawing.Point(18, 169)
		Me.GroupBox7.Name = "GroupBox7"
		Me.GroupBox7.Size = New System.Drawing.Size(467, 112)
		Me.GroupBox7.TabIndex = 3
		Me.GroupBox7.TabStop = False
		Me.GroupBox7.Text = "タブ切り替え時の処置"
		'
		'Label17
		'
		Me.Label17.AutoSize = True
		Me.Label17.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label17.Location = New System.Drawing.Point(47, 49)
		Me.Label17.Name = "Label17"
		Me.Label17.Size = New System.Drawing.Size(349, 51)
		Me.Label17.TabIndex = 1
		Me.Label17.Text = "タブの切り替え時に原因不明の異常終了が発生することがあります。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "その場合はこのボックスにチェックしてみて下さい。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "それにより異常終了が改善することがあります。"
		'
		'CheckBox9
		'
		Me.CheckBox9.AutoSize = True
		Me.CheckBox9.Location = New System.Drawing.Point(32, 24)
		Me.CheckBox9.Name = "CheckBox9"
		Me.CheckBox9.Size = New System.Drawing.Size(279, 22)
		Me.CheckBox9.TabIndex = 0
		Me.CheckBox9.Text = "タブの切り替え時に確認メッセージを表示する"
		Me.CheckBox9.UseVisualStyleBackColor = True
		'
		'GroupBox6
		'
		Me.GroupBox6.Controls.Add(Me.ComboBox3)
		Me.GroupBox6.Controls.Add(Me.Label7)
		Me.GroupBox6.Controls.Add(Me.ComboBox2)
		Me.GroupBox6.Controls.Add(Me.Label8)
		Me.GroupBox6.Controls.Add(Me.ComboBox1)
		Me.GroupBox6.Controls.Add(Me.Label13)
		Me.GroupBox6.Location = New System.Drawing.Point(18, 20)
		Me.GroupBox6.Name = "GroupBox6"
		Me.GroupBox6.Size = New System.Drawing.Size(467, 143)
		Me.GroupBox6.TabIndex = 2
		Me.GroupBox6.TabStop = False
		Me.GroupBox6.Text = "初期値"
		'
		'ComboBox3
		'
		Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.ComboBox3.FormattingEnabled = True
		Me.ComboBox3.Items.AddRange(New Object() {"大", "中", "小"})
		Me.ComboBox3.Location = New System.Drawing.Point(115, 96)
		Me.ComboBox3.Name = "ComboBox3"
		Me.ComboBox3.Size = New System.Drawing.Size(60, 26)
		Me.ComboBox3.TabIndex = 1
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.Location = New System.Drawing.Point(29, 34)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(80, 18)
		Me.Label7.TabIndex = 0
		Me.Label7.Text = "セルのサイズ"
		'
		'ComboBox2
		'
		Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.ComboBox2.FormattingEnabled = True
		Me.ComboBox2.Items.AddRange(New Object() {"大", "中", "小"})
		Me.ComboBox2.Location = New System.Drawing.Point(115, 64)
		Me.ComboBox2.Name = "ComboBox2"
		Me.ComboBox2.Size = New System.Drawing.Size(60, 26)
		Me.ComboBox2.TabIndex = 1
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.Location = New System.Drawing.Point(77, 68)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(32, 18)
		Me.Label8.TabIndex = 0
		Me.Label8.Text = "列数"
		'
		'ComboBox1
		'
		Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.ComboBox1.FormattingEnabled = True
		Me.ComboBox1.Location = New System.Drawing.Point(115, 31)
		Me.ComboBox1.Name = "ComboBox1"
		Me.ComboBox1.Size = New System.Drawing.Size(60, 26)
		Me.ComboBox1.TabIndex = 1
		'
		'Label13
		'
		Me.Label13.AutoSize = True
		Me.Label13.Location = New System.Drawing.Point(77, 101)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(32, 18)
		Me.Label13.TabIndex = 0
		Me.Label13.Text = "行数"
		'
		'CancelBtn
		'
		Me.CancelBtn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.CancelBtn.BackColor = System.Drawing.Color.Transparent
		Me.CancelBtn.Cursor = System.Windows.Forms.Cursors.Hand
		Me.CancelBtn.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CancelBtn.Image = CType(resources.GetObject("CancelBtn.Image"), System.Drawing.Image)
		Me.CancelBtn.Location = New System.Drawing.Point(400, 492)
		Me.CancelBtn.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.CancelBtn.Name = "CancelBtn"
		Me.CancelBtn.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CancelBtn.Size = New System.Drawing.Size(86, 28)
		Me.CancelBtn.TabIndex = 11
		Me.CancelBtn.Text = "閉じる"
		Me.CancelBtn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.CancelBtn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
		Me.CancelBtn.UseVisualStyleBackColor = False
		'
		'tekiBtn
		'
		Me.tekiBtn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.tekiBtn.BackColor = System.Drawing.Color.Transparent
		Me.tekiBtn.Cursor = System.Windows.Forms.Cursors.Hand
		Me.tekiBtn.Enabled = False
		Me.tekiBtn.ForeColor = System.Drawing.SystemColors.ControlText
		Me.tekiBtn.Image = CType(resources.GetObject("tekiBtn.Image"), System.Drawing.Image)
		Me.tekiBtn.Location = New System.Drawing.Point(313, 492)
		Me.tekiBtn.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.tekiBtn.Name = "tekiBtn"
		Me.tekiBtn.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tekiBtn.Size = New System.Drawing.Size(86, 28)
		Me.tekiBtn.TabIndex = 10
		Me.tekiBtn.Text = "適  用"
		Me.tekiBtn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.tekiBtn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
		Me.tekiBtn.UseVisualStyleBackColor = False
		'
		'frmConfiguration
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(511, 533)
		Me.Controls.Add(Me.CancelBtn)
		Me.Controls.Add(Me.tekiBtn)
		Me.Controls.Add(Me.TabControl1)
		Me.Controls.Add(Me.Label19)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(3, 22)
		Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmConfiguration"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.Text = "環境設定"
		Me.GroupBox8.ResumeLayout(False)
		Me.GroupBox8.PerformLayout()
		Me.TabPage1.ResumeLayout(False)
		Me.Frame10.ResumeLayout(False)
		Me.Frame10.PerformLayout()
		CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TabPage2.ResumeLayout(False)
		Me.GroupBox17.ResumeLayout(False)
		Me.GroupBox17.PerformLayout()
		Me.GroupBox16.ResumeLayout(False)
		Me.GroupBox16.PerformLayout()
		Me.GroupBox14.ResumeLayout(False)
		Me.GroupBox14.PerformLayout()
		Me.GroupBox13.ResumeLayout(False)
		Me.GroupBox13.PerformLayout()
		Me.GroupBox12.ResumeLayout(False)
		Me.GroupBox12.PerformLayout()
		Me.GroupBox4.ResumeLayout(False)
		Me.GroupBox4.PerformLayout()
		Me.TabPage0.ResumeLayout(False)
		Me.GroupBox5.ResumeLayout(False)
		Me.GroupBox5.PerformLayout()
		Me.GroupBox9.ResumeLayout(False)
		Me.GroupBox3.ResumeLayout(False)
		Me.GroupBox10.ResumeLayout(False)
		Me.GroupBox10.PerformLayout()
		Me.GroupBox2.ResumeLayout(False)
		Me.GroupBox2.PerformLayout()
		Me.TabControl1.ResumeLayout(False)
		Me.TabPage3.ResumeLayout(False)
		Me.GroupBox11.ResumeLayout(False)
		Me.GroupBox11.PerformLayout()
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		Me.TabPage4.ResumeLayout(False)
		Me.GroupBox15.ResumeLayout(False)
		Me.GroupBox15.PerformLayout()
		Me.TabPage5.ResumeLayout(False)
		Me.GroupBox7.ResumeLayout(False)
		Me.GroupBox7.PerformLayout()
		Me.GroupBox6.ResumeLayout(False)
		Me.GroupBox6.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Public WithEvents TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents Frame10 As System.Windows.Forms.GroupBox
	Public WithEvents TextBox5 As System.Windows.Forms.TextBox
	Public WithEvents TextBox4 As System.Windows.Forms.TextBox
	Public WithEvents CheckBox8 As System.Windows.Forms.CheckBox
	Public WithEvents Image1 As System.Windows.Forms.PictureBox
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
	Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
	Public WithEvents CheckBox5 As System.Windows.Forms.CheckBox
	Public WithEvents TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents GroupBox3 As System.Windows.Forms.GroupBox
	Friend WithEvents ColorBtn1 As System.Windows.Forms.Button
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents GroupBox10 As System.Windows.Forms.GroupBox
	Public WithEvents CheckBox11 As System.Windows.Forms.CheckBox
	Public WithEvents CheckBox1 As System.Windows.Forms.CheckBox
	Public WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Public WithEvents rootBtn As System.Windows.Forms.Button
	Public WithEvents TextBox1 As System.Windows.Forms.TextBox
	Public WithEvents TabControl1 As System.Windows.Forms.TabControl
	Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
	Friend WithEvents ColorBtn3 As System.Windows.Forms.Button
	Friend WithEvents Label16 As System.Windows.Forms.Label
	Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
	Public WithEvents fontBtn1 As System.Windows.Forms.Button
	Public WithEvents CheckBox2 As System.Windows.Forms.CheckBox
	Friend WithEvents FontLabel1 As System.Windows.Forms.Label
	Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents FontLabel2 As System.Windows.Forms.Label
	Public WithEvents fontBtn2 As System.Windows.Forms.Button
	Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
	Public WithEvents CheckBox4 As System.Windows.Forms.CheckBox
	Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
	Friend WithEvents TextBox2_1 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox2_0 As System.Windows.Forms.TextBox
	Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
	Friend WithEvents TextBox3_5 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox3_4 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox3_3 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox3_2 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox3_1 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox3_0 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox2_5 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox2_4 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox2_3 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox2_2 As System.Windows.Forms.TextBox
	Public WithEvents CheckBox6 As System.Windows.Forms.CheckBox
	Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
	Friend WithEvents ClassColorButton_5 As System.Windows.Forms.Button
	Friend WithEvents ClassColorButton_4 As System.Windows.Forms.Button
	Friend WithEvents ClassColorButton_3 As System.Windows.Forms.Button
	Friend WithEvents ClassColorButton_2 As System.Windows.Forms.Button
	Friend WithEvents ClassColorButton_1 As System.Windows.Forms.Button
	Friend WithEvents ClassColorButton_0 As System.Windows.Forms.Button
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents ColorBtn4 As System.Windows.Forms.Button
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents ColorBtn2 As System.Windows.Forms.Button
	Friend WithEvents Label15 As System.Windows.Forms.Label
	Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
	Public WithEvents GroupBox15 As System.Windows.Forms.GroupBox
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents ColorBtn6 As System.Windows.Forms.Button
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
	Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
	Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
	Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents CheckBox3 As System.Windows.Forms.CheckBox
	Public WithEvents CheckBox7 As System.Windows.Forms.CheckBox
	Friend WithEvents ClassTextBox_5 As System.Windows.Forms.TextBox
	Friend WithEvents ClassTextBox_4 As System.Windows.Forms.TextBox
	Friend WithEvents ClassTextBox_3 As System.Windows.Forms.TextBox
	Friend WithEvents ClassTextBox_2 As System.Windows.Forms.TextBox
	Friend WithEvents ClassTextBox_1 As System.Windows.Forms.TextBox
	Friend WithEvents ClassTextBox_0 As System.Windows.Forms.TextBox
	Friend WithEvents Label14 As System.Windows.Forms.Label
	Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
	Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
	Friend WithEvents Label17 As System.Windows.Forms.Label
	Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
	Friend WithEvents TextBox6_5 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox6_4 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox6_3 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox6_2 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox6_1 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox6_0 As System.Windows.Forms.TextBox
	Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
	Friend WithEvents TextBox7_5 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox7_4 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox7_3 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox7_2 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox7_1 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox7_0 As System.Windows.Forms.TextBox
#End Region
End Class
