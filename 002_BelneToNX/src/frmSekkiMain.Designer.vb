<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSekkiMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSekkiMain))
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.SelBtn1_23 = New System.Windows.Forms.Button()
        Me.SelBtn1_22 = New System.Windows.Forms.Button()
        Me.SelBtn1_21 = New System.Windows.Forms.Button()
        Me.SelBtn1_20 = New System.Windows.Forms.Button()
        Me.SelBtn1_19 = New System.Windows.Forms.Button()
        Me.SelBtn1_18 = New System.Windows.Forms.Button()
        Me.SelBtn1_17 = New System.Windows.Forms.Button()
        Me.SelBtn1_16 = New System.Windows.Forms.Button()
        Me.SelBtn1_15 = New System.Windows.Forms.Button()
        Me.SelBtn1_14 = New System.Windows.Forms.Button()
        Me.SelBtn1_13 = New System.Windows.Forms.Button()
        Me.SelBtn1_12 = New System.Windows.Forms.Button()
        Me.SelBtn1_11 = New System.Windows.Forms.Button()
        Me.SelBtn1_10 = New System.Windows.Forms.Button()
        Me.SelBtn1_09 = New System.Windows.Forms.Button()
        Me.SelBtn1_08 = New System.Windows.Forms.Button()
        Me.SelBtn1_07 = New System.Windows.Forms.Button()
        Me.SelBtn1_06 = New System.Windows.Forms.Button()
        Me.SelBtn1_05 = New System.Windows.Forms.Button()
        Me.SelBtn1_04 = New System.Windows.Forms.Button()
        Me.SelBtn1_03 = New System.Windows.Forms.Button()
        Me.SelBtn1_02 = New System.Windows.Forms.Button()
        Me.SelBtn1_01 = New System.Windows.Forms.Button()
        Me.SelBtn1_00 = New System.Windows.Forms.Button()
        Me.Label2_23 = New System.Windows.Forms.Label()
        Me.Label2_22 = New System.Windows.Forms.Label()
        Me.Label2_21 = New System.Windows.Forms.Label()
        Me.Label2_20 = New System.Windows.Forms.Label()
        Me.Label2_19 = New System.Windows.Forms.Label()
        Me.Label2_18 = New System.Windows.Forms.Label()
        Me.Label2_17 = New System.Windows.Forms.Label()
        Me.Label2_16 = New System.Windows.Forms.Label()
        Me.Label2_15 = New System.Windows.Forms.Label()
        Me.Label2_14 = New System.Windows.Forms.Label()
        Me.Label2_13 = New System.Windows.Forms.Label()
        Me.Label2_12 = New System.Windows.Forms.Label()
        Me.Label2_11 = New System.Windows.Forms.Label()
        Me.Label2_10 = New System.Windows.Forms.Label()
        Me.Label2_09 = New System.Windows.Forms.Label()
        Me.Label2_08 = New System.Windows.Forms.Label()
        Me.Label2_07 = New System.Windows.Forms.Label()
        Me.Label2_06 = New System.Windows.Forms.Label()
        Me.Label2_05 = New System.Windows.Forms.Label()
        Me.Label2_04 = New System.Windows.Forms.Label()
        Me.Label2_03 = New System.Windows.Forms.Label()
        Me.Label2_02 = New System.Windows.Forms.Label()
        Me.Label2_01 = New System.Windows.Forms.Label()
        Me.Label2_00 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.SelBtn2_08 = New System.Windows.Forms.Button()
        Me.SelBtn2_07 = New System.Windows.Forms.Button()
        Me.SelBtn2_06 = New System.Windows.Forms.Button()
        Me.SelBtn2_05 = New System.Windows.Forms.Button()
        Me.SelBtn2_04 = New System.Windows.Forms.Button()
        Me.SelBtn2_03 = New System.Windows.Forms.Button()
        Me.SelBtn2_02 = New System.Windows.Forms.Button()
        Me.SelBtn2_01 = New System.Windows.Forms.Button()
        Me.SelBtn2_00 = New System.Windows.Forms.Button()
        Me.Label3_08 = New System.Windows.Forms.Label()
        Me.Label3_07 = New System.Windows.Forms.Label()
        Me.Label3_06 = New System.Windows.Forms.Label()
        Me.Label3_05 = New System.Windows.Forms.Label()
        Me.Label3_04 = New System.Windows.Forms.Label()
        Me.Label3_03 = New System.Windows.Forms.Label()
        Me.Label3_02 = New System.Windows.Forms.Label()
        Me.Label3_01 = New System.Windows.Forms.Label()
        Me.Label3_00 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.closeBtn = New System.Windows.Forms.Button()
        Me.setBtn = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ssLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.CancelBtn = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(177, 8)
        Me.ComboBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(68, 26)
        Me.ComboBox1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(109, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "登録年度"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.SelBtn1_23)
        Me.GroupBox2.Controls.Add(Me.SelBtn1_22)
        Me.GroupBox2.Controls.Add(Me.SelBtn1_21)
        Me.GroupBox2.Controls.Add(Me.SelBtn1_20)
        Me.GroupBox2.Controls.Add(Me.SelBtn1_19)
        Me.GroupBox2.Controls.Add(Me.SelBtn1_18)
        Me.GroupBox2.Controls.Add(Me.SelBtn1_17)
        Me.GroupBox2.Controls.Add(Me.SelBtn1_16)
        Me.GroupBox2.Controls.Add(Me.SelBtn1_15)
        Me.GroupBox2.Controls.Add(Me.SelBtn1_14)
        Me.GroupBox2.Controls.Add(Me.SelBtn1_13)
        Me.GroupBox2.Controls.Add(Me.SelBtn1_12)
        Me.GroupBox2.Controls.Add(Me.SelBtn1_11)
        Me.GroupBox2.Controls.Add(Me.SelBtn1_10)
        Me.GroupBox2.Controls.Add(Me.SelBtn1_09)
        Me.GroupBox2.Controls.Add(Me.SelBtn1_08)
        Me.GroupBox2.Controls.Add(Me.SelBtn1_07)
        Me.GroupBox2.Controls.Add(Me.SelBtn1_06)
        Me.GroupBox2.Controls.Add(Me.SelBtn1_05)
        Me.GroupBox2.Controls.Add(Me.SelBtn1_04)
        Me.GroupBox2.Controls.Add(Me.SelBtn1_03)
        Me.GroupBox2.Controls.Add(Me.SelBtn1_02)
        Me.GroupBox2.Controls.Add(Me.SelBtn1_01)
        Me.GroupBox2.Controls.Add(Me.SelBtn1_00)
        Me.GroupBox2.Controls.Add(Me.Label2_23)
        Me.GroupBox2.Controls.Add(Me.Label2_22)
        Me.GroupBox2.Controls.Add(Me.Label2_21)
        Me.GroupBox2.Controls.Add(Me.Label2_20)
        Me.GroupBox2.Controls.Add(Me.Label2_19)
        Me.GroupBox2.Controls.Add(Me.Label2_18)
        Me.GroupBox2.Controls.Add(Me.Label2_17)
        Me.GroupBox2.Controls.Add(Me.Label2_16)
        Me.GroupBox2.Controls.Add(Me.Label2_15)
        Me.GroupBox2.Controls.Add(Me.Label2_14)
        Me.GroupBox2.Controls.Add(Me.Label2_13)
        Me.GroupBox2.Controls.Add(Me.Label2_12)
        Me.GroupBox2.Controls.Add(Me.Label2_11)
        Me.GroupBox2.Controls.Add(Me.Label2_10)
        Me.GroupBox2.Controls.Add(Me.Label2_09)
        Me.GroupBox2.Controls.Add(Me.Label2_08)
        Me.GroupBox2.Controls.Add(Me.Label2_07)
        Me.GroupBox2.Controls.Add(Me.Label2_06)
        Me.GroupBox2.Controls.Add(Me.Label2_05)
        Me.GroupBox2.Controls.Add(Me.Label2_04)
        Me.GroupBox2.Controls.Add(Me.Label2_03)
        Me.GroupBox2.Controls.Add(Me.Label2_02)
        Me.GroupBox2.Controls.Add(Me.Label2_01)
        Me.GroupBox2.Controls.Add(Me.Label2_00)
        Me.GroupBox2.Location = New System.Drawing.Point(21, 36)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(317, 316)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "二十四節季"
        '
        'SelBtn1_23
        '
        Me.SelBtn1_23.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelBtn1_23.Location = New System.Drawing.Point(234, 284)
        Me.SelBtn1_23.Name = "SelBtn1_23"
        Me.SelBtn1_23.Size = New System.Drawing.Size(68, 25)
        Me.SelBtn1_23.TabIndex = 2
        Me.SelBtn1_23.Text = "日付選択"
        Me.SelBtn1_23.UseVisualStyleBackColor = True
        '
        'SelBtn1_22
        '
        Me.SelBtn1_22.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelBtn1_22.Location = New System.Drawing.Point(86, 284)
        Me.SelBtn1_22.Name = "SelBtn1_22"
        Me.SelBtn1_22.Size = New System.Drawing.Size(68, 25)
        Me.SelBtn1_22.TabIndex = 2
        Me.SelBtn1_22.Text = "日付選択"
        Me.SelBtn1_22.UseVisualStyleBackColor = True
        '
        'SelBtn1_21
        '
        Me.SelBtn1_21.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelBtn1_21.Location = New System.Drawing.Point(234, 260)
        Me.SelBtn1_21.Name = "SelBtn1_21"
        Me.SelBtn1_21.Size = New System.Drawing.Size(68, 25)
        Me.SelBtn1_21.TabIndex = 2
        Me.SelBtn1_21.Text = "日付選択"
        Me.SelBtn1_21.UseVisualStyleBackColor = True
        '
        'SelBtn1_20
        '
        Me.SelBtn1_20.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelBtn1_20.Location = New System.Drawing.Point(86, 260)
        Me.SelBtn1_20.Name = "SelBtn1_20"
        Me.SelBtn1_20.Size = New System.Drawing.Size(68, 25)
        Me.SelBtn1_20.TabIndex = 2
        Me.SelBtn1_20.Text = "日付選択"
        Me.SelBtn1_20.UseVisualStyleBackColor = True
        '
        'SelBtn1_19
        '
        Me.SelBtn1_19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelBtn1_19.Location = New System.Drawing.Point(234, 236)
        Me.SelBtn1_19.Name = "SelBtn1_19"
        Me.SelBtn1_19.Size = New System.Drawing.Size(68, 25)
        Me.SelBtn1_19.TabIndex = 2
        Me.SelBtn1_19.Text = "日付選択"
        Me.SelBtn1_19.UseVisualStyleBackColor = True
        '
        'SelBtn1_18
        '
        Me.SelBtn1_18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelBtn1_18.Location = New System.Drawing.Point(86, 236)
        Me.SelBtn1_18.Name = "SelBtn1_18"
        Me.SelBtn1_18.Size = New System.Drawing.Size(68, 25)
        Me.SelBtn1_18.TabIndex = 2
        Me.SelBtn1_18.Text = "日付選択"
        Me.SelBtn1_18.UseVisualStyleBackColor = True
        '
        'SelBtn1_17
        '
        Me.SelBtn1_17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelBtn1_17.Location = New System.Drawing.Point(234, 212)
        Me.SelBtn1_17.Name = "SelBtn1_17"
        Me.SelBtn1_17.Size = New System.Drawing.Size(68, 25)
        Me.SelBtn1_17.TabIndex = 2
        Me.SelBtn1_17.Text = "日付選択"
        Me.SelBtn1_17.UseVisualStyleBackColor = True
        '
        'SelBtn1_16
        '
        Me.SelBtn1_16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelBtn1_16.Location = New System.Drawing.Point(86, 212)
        Me.SelBtn1_16.Name = "SelBtn1_16"
        Me.SelBtn1_16.Size = New System.Drawing.Size(68, 25)
        Me.SelBtn1_16.TabIndex = 2
        Me.SelBtn1_16.Text = "日付選択"
        Me.SelBtn1_16.UseVisualStyleBackColor = True
        '
        'SelBtn1_15
        '
        Me.SelBtn1_15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelBtn1_15.Location = New System.Drawing.Point(234, 188)
        Me.SelBtn1_15.Name = "SelBtn1_15"
        Me.SelBtn1_15.Size = New System.Drawing.Size(68, 25)
        Me.SelBtn1_15.TabIndex = 2
        Me.SelBtn1_15.Text = "日付選択"
        Me.SelBtn1_15.UseVisualStyleBackColor = True
        '
        'SelBtn1_14
        '
        Me.SelBtn1_14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelBtn1_14.Location = New System.Drawing.Point(86, 188)
        Me.SelBtn1_14.Name = "SelBtn1_14"
        Me.SelBtn1_14.Size = New System.Drawing.Size(68, 25)
        Me.SelBtn1_14.TabIndex = 2
        Me.SelBtn1_14.Text = "日付選択"
        Me.SelBtn1_14.UseVisualStyleBackColor = True
        '
        'SelBtn1_13
        '
        Me.SelBtn1_13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelBtn1_13.Location = New System.Drawing.Point(234, 164)
        Me.SelBtn1_13.Name = "SelBtn1_13"
        Me.SelBtn1_13.Size = New System.Drawing.Size(68, 25)
        Me.SelBtn1_13.TabIndex = 2
        Me.SelBtn1_13.Text = "日付選択"
        Me.SelBtn1_13.UseVisualStyleBackColor = True
        '
        'SelBtn1_12
        '
        Me.SelBtn1_12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelBtn1_12.Location = New System.Drawing.Point(86, 164)
        Me.SelBtn1_12.Name = "SelBtn1_12"
        Me.SelBtn1_12.Size = New System.Drawing.Size(68, 25)
        Me.SelBtn1_12.TabIndex = 2
        Me.SelBtn1_12.Text = "日付選択"
        Me.SelBtn1_12.UseVisualStyleBackColor = True
        '
        'SelBtn1_11
        '
        Me.SelBtn1_11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelBtn1_11.Location = New System.Drawing.Point(234, 140)
        Me.SelBtn1_11.Name = "SelBtn1_11"
        Me.SelBtn1_11.Size = New System.Drawing.Size(68, 25)
        Me.SelBtn1_11.TabIndex = 2
        Me.SelBtn1_11.Text = "日付選択"
        Me.SelBtn1_11.UseVisualStyleBackColor = True
        '
        'SelBtn1_10
        '
        Me.SelBtn1_10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelBtn1_10.Location = New System.Drawing.Point(86, 140)
        Me.SelBtn1_10.Name = "SelBtn1_10"
        Me.SelBtn1_10.Size = New System.Drawing.Size(68, 25)
        Me.SelBtn1_10.TabIndex = 2
        Me.SelBtn1_10.Text = "日付選択"
        Me.SelBtn1_10.UseVisualStyleBackColor = True
        '
        'SelBtn1_09
        '
        Me.SelBtn1_09.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelBtn1_09.Location = New System.Drawing.Point(234, 116)
        Me.SelBtn1_09.Name = "SelBtn1_09"
        Me.SelBtn1_09.Size = New System.Drawing.Size(68, 25)
        Me.SelBtn1_09.TabIndex = 2
        Me.SelBtn1_09.Text = "日付選択"
        Me.SelBtn1_09.UseVisualStyleBackColor = True
        '
        'SelBtn1_08
        '
        Me.SelBtn1_08.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelBtn1_08.Location = New System.Drawing.Point(86, 116)
        Me.SelBtn1_08.Name = "SelBtn1_08"
        Me.SelBtn1_08.Size = New System.Drawing.Size(68, 25)
        Me.SelBtn1_08.TabIndex = 2
        Me.SelBtn1_08.Text = "日付選択"
        Me.SelBtn1_08.UseVisualStyleBackColor = True
        '
        'SelBtn1_07
        '
        Me.SelBtn1_07.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelBtn1_07.Location = New System.Drawing.Point(234, 92)
        Me.SelBtn1_07.Name = "SelBtn1_07"
        Me.SelBtn1_07.Size = New System.Drawing.Size(68, 25)
        Me.SelBtn1_07.TabIndex = 2
        Me.SelBtn1_07.Text = "日付選択"
        Me.SelBtn1_07.UseVisualStyleBackColor = True
        '
        'SelBtn1_06
        '
        Me.SelBtn1_06.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelBtn1_06.Location = New System.Drawing.Point(86, 92)
        Me.SelBtn1_06.Name = "SelBtn1_06"
        Me.SelBtn1_06.Size = New System.Drawing.Size(68, 25)
        Me.SelBtn1_06.TabIndex = 2
        Me.SelBtn1_06.Text = "日付選択"
        Me.SelBtn1_06.UseVisualStyleBackColor = True
        '
        'SelBtn1_05
        '
        Me.SelBtn1_05.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelBtn1_05.Location = New System.Drawing.Point(234, 68)
        Me.SelBtn1_05.Name = "SelBtn1_05"
        Me.SelBtn1_05.Size = New System.Drawing.Size(68, 25)
        Me.SelBtn1_05.TabIndex = 2
        Me.SelBtn1_05.Text = "日付選択"
        Me.SelBtn1_05.UseVisualStyleBackColor = True
        '
        'SelBtn1_04
        '
        Me.SelBtn1_04.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelBtn1_04.Location = New System.Drawing.Point(86, 68)
        Me.SelBtn1_04.Name = "SelBtn1_04"
        Me.SelBtn1_04.Size = New System.Drawing.Size(68, 25)
        Me.SelBtn1_04.TabIndex = 2
        Me.SelBtn1_04.Text = "日付選択"
        Me.SelBtn1_04.UseVisualStyleBackColor = True
        '
        'SelBtn1_03
        '
        Me.SelBtn1_03.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelBtn1_03.Location = New System.Drawing.Point(234, 44)
        Me.SelBtn1_03.Name = "SelBtn1_03"
        Me.SelBtn1_03.Size = New System.Drawing.Size(68, 25)
        Me.SelBtn1_03.TabIndex = 2
        Me.SelBtn1_03.Text = "日付選択"
        Me.SelBtn1_03.UseVisualStyleBackColor = True
        '
        'SelBtn1_02
        '
        Me.SelBtn1_02.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelBtn1_02.Location = New System.Drawing.Point(86, 44)
        Me.SelBtn1_02.Name = "SelBtn1_02"
        Me.SelBtn1_02.Size = New System.Drawing.Size(68, 25)
        Me.SelBtn1_02.TabIndex = 2
        Me.SelBtn1_02.Text = "日付選択"
        Me.SelBtn1_02.UseVisualStyleBackColor = True
        '
        'SelBtn1_01
        '
        Me.SelBtn1_01.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelBtn1_01.Location = New System.Drawing.Point(234, 20)
        Me.SelBtn1_01.Name = "SelBtn1_01"
        Me.SelBtn1_01.Size = New System.Drawing.Size(68, 25)
        Me.SelBtn1_01.TabIndex = 2
        Me.SelBtn1_01.Text = "日付選択"
        Me.SelBtn1_01.UseVisualStyleBackColor = True
        '
        'SelBtn1_00
        '
        Me.SelBtn1_00.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelBtn1_00.Location = New System.Drawing.Point(86, 20)
        Me.SelBtn1_00.Name = "SelBtn1_00"
        Me.SelBtn1_00.Size = New System.Drawing.Size(68, 25)
        Me.SelBtn1_00.TabIndex = 2
        Me.SelBtn1_00.Text = "日付選択"
        Me.SelBtn1_00.UseVisualStyleBackColor = True
        '
        'Label2_23
        '
        Me.Label2_23.AutoSize = True
        Me.Label2_23.Location = New System.Drawing.Point(196, 287)
        Me.Label2_23.Name = "Label2_23"
        Me.Label2_23.Size = New System.Drawing.Size(32, 18)
        Me.Label2_23.TabIndex = 1
        Me.Label2_23.Text = "冬至"
        '
        'Label2_22
        '
        Me.Label2_22.AutoSize = True
        Me.Label2_22.Location = New System.Drawing.Point(48, 287)
        Me.Label2_22.Name = "Label2_22"
        Me.Label2_22.Size = New System.Drawing.Size(32, 18)
        Me.Label2_22.TabIndex = 1
        Me.Label2_22.Text = "大雪"
        '
        'Label2_21
        '
        Me.Label2_21.AutoSize = True
        Me.Label2_21.Location = New System.Drawing.Point(196, 263)
        Me.Label2_21.Name = "Label2_21"
        Me.Label2_21.Size = New System.Drawing.Size(32, 18)
        Me.Label2_21.TabIndex = 1
        Me.Label2_21.Text = "小雪"
        '
        'Label2_20
        '
        Me.Label2_20.AutoSize = True
        Me.Label2_20.Location = New System.Drawing.Point(48, 263)
        Me.Label2_20.Name = "Label2_20"
        Me.Label2_20.Size = New System.Drawing.Size(32, 18)
        Me.Label2_20.TabIndex = 1
        Me.Label2_20.Text = "立冬"
        '
        'Label2_19
        '
        Me.Label2_19.AutoSize = True
        Me.Label2_19.Location = New System.Drawing.Point(196, 239)
        Me.Label2_19.Name = "Label2_19"
        Me.Label2_19.Size = New System.Drawing.Size(32, 18)
        Me.Label2_19.TabIndex = 1
        Me.Label2_19.Text = "霜降"
        '
        'Label2_18
        '
        Me.Label2_18.AutoSize = True
        Me.Label2_18.Location = New System.Drawing.Point(48, 239)
        Me.Label2_18.Name = "Label2_18"
        Me.Label2_18.Size = New System.Drawing.Size(32, 18)
        Me.Label2_18.TabIndex = 1
        Me.Label2_18.Text = "寒露"
        '
        'Label2_17
        '
        Me.Label2_17.AutoSize = True
        Me.Label2_17.Location = New System.Drawing.Point(196, 215)
        Me.Label2_17.Name = "Label2_17"
        Me.Label2_17.Size = New System.Drawing.Size(32, 18)
        Me.Label2_17.TabIndex = 1
        Me.Label2_17.Text = "秋分"
        '
        'Label2_16
        '
        Me.Label2_16.AutoSize = True
        Me.Label2_16.Location = New System.Drawing.Point(48, 215)
        Me.Label2_16.Name = "Label2_16"
        Me.Label2_16.Size = New System.Drawing.Size(32, 18)
        Me.Label2_16.TabIndex = 1
        Me.Label2_16.Text = "白露"
        '
        'Label2_15
        '
        Me.Label2_15.AutoSize = True
        Me.Label2_15.Location = New System.Drawing.Point(196, 191)
        Me.Label2_15.Name = "Label2_15"
        Me.Label2_15.Size = New System.Drawing.Size(32, 18)
        Me.Label2_15.TabIndex = 1
        Me.Label2_15.Text = "処暑"
        '
        'Label2_14
        '
        Me.Label2_14.AutoSize = True
        Me.Label2_14.Location = New System.Drawing.Point(48, 191)
        Me.Label2_14.Name = "Label2_14"
        Me.Label2_14.Size = New System.Drawing.Size(32, 18)
        Me.Label2_14.TabIndex = 1
        Me.Label2_14.Text = "立秋"
        '
        'Label2_13
        '
        Me.Label2_13.AutoSize = True
        Me.Label2_13.Location = New System.Drawing.Point(196, 167)
        Me.Label2_13.Name = "Label2_13"
        Me.Label2_13.Size = New System.Drawing.Size(32, 18)
        Me.Label2_13.TabIndex = 1
        Me.Label2_13.Text = "大暑"
        '
        'Label2_12
        '
        Me.Label2_12.AutoSize = True
        Me.Label2_12.Location = New System.Drawing.Point(48, 167)
        Me.Label2_12.Name = "Label2_12"
        Me.Label2_12.Size = New System.Drawing.Size(32, 18)
        Me.Label2_12.TabIndex = 1
        Me.Label2_12.Text = "小暑"
        '
        'Label2_11
        '
        Me.Label2_11.AutoSize = True
        Me.Label2_11.Location = New System.Drawing.Point(196, 143)
        Me.Label2_11.Name = "Label2_11"
        Me.Label2_11.Size = New System.Drawing.Size(32, 18)
        Me.Label2_11.TabIndex = 1
        Me.Label2_11.Text = "夏至"
        '
        'Label2_10
        '
        Me.Label2_10.AutoSize = True
        Me.Label2_10.Location = New System.Drawing.Point(48, 143)
        Me.Label2_10.Name = "Label2_10"
        Me.Label2_10.Size = New System.Drawing.Size(32, 18)
        Me.Label2_10.TabIndex = 1
        Me.Label2_10.Text = "芒種"
        '
        'Label2_09
        '
        Me.Label2_09.AutoSize = True
        Me.Label2_09.Location = New System.Drawing.Point(196, 119)
        Me.Label2_09.Name = "Label2_09"
        Me.Label2_09.Size = New System.Drawing.Size(32, 18)
        Me.Label2_09.TabIndex = 1
        Me.Label2_09.Text = "小満"
        '
        'Label2_08
        '
        Me.Label2_08.AutoSize = True
        Me.Label2_08.Location = New System.Drawing.Point(48, 119)
        Me.Label2_08.Name = "Label2_08"
        Me.Label2_08.Size = New System.Drawing.Size(32, 18)
        Me.Label2_08.TabIndex = 1
        Me.Label2_08.Text = "立夏"
        '
        'Label2_07
        '
        Me.Label2_07.AutoSize = True
        Me.Label2_07.Location = New System.Drawing.Point(196, 95)
        Me.Label2_07.Name = "Label2_07"
        Me.Label2_07.Size = New System.Drawing.Size(32, 18)
        Me.Label2_07.TabIndex = 1
        Me.Label2_07.Text = "穀雨"
        '
        'Label2_06
        '
        Me.Label2_06.AutoSize = True
        Me.Label2_06.Location = New System.Drawing.Point(48, 95)
        Me.Label2_06.Name = "Label2_06"
        Me.Label2_06.Size = New System.Drawing.Size(32, 18)
        Me.Label2_06.TabIndex = 1
        Me.Label2_06.Text = "清明"
        '
        'Label2_05
        '
        Me.Label2_05.AutoSize = True
        Me.Label2_05.Location = New System.Drawing.Point(196, 71)
        Me.Label2_05.Name = "Label2_05"
        Me.Label2_05.Size = New System.Drawing.Size(32, 18)
        Me.Label2_05.TabIndex = 1
        Me.Label2_05.Text = "春分"
        '
        'Label2_04
        '
        Me.Label2_04.AutoSize = True
        Me.Label2_04.Location = New System.Drawing.Point(48, 71)
        Me.Label2_04.Name = "Label2_04"
        Me.Label2_04.Size = New System.Drawing.Size(32, 18)
        Me.Label2_04.TabIndex = 1
        Me.Label2_04.Text = "啓蟄"
        '
        'Label2_03
        '
        Me.Label2_03.AutoSize = True
        Me.Label2_03.Location = New System.Drawing.Point(196, 47)
        Me.Label2_03.Name = "Label2_03"
        Me.Label2_03.Size = New System.Drawing.Size(32, 18)
        Me.Label2_03.TabIndex = 1
        Me.Label2_03.Text = "雨水"
        '
        'Label2_02
        '
        Me.Label2_02.AutoSize = True
        Me.Label2_02.Location = New System.Drawing.Point(48, 47)
        Me.Label2_02.Name = "Label2_02"
        Me.Label2_02.Size = New System.Drawing.Size(32, 18)
        Me.Label2_02.TabIndex = 1
        Me.Label2_02.Text = "立春"
        '
        'Label2_01
        '
        Me.Label2_01.AutoSize = True
        Me.Label2_01.Location = New System.Drawing.Point(196, 25)
        Me.Label2_01.Name = "Label2_01"
        Me.Label2_01.Size = New System.Drawing.Size(32, 18)
        Me.Label2_01.TabIndex = 1
        Me.Label2_01.Text = "大寒"
        '
        'Label2_00
        '
        Me.Label2_00.AutoSize = True
        Me.Label2_00.Location = New System.Drawing.Point(48, 23)
        Me.Label2_00.Name = "Label2_00"
        Me.Label2_00.Size = New System.Drawing.Size(32, 18)
        Me.Label2_00.TabIndex = 1
        Me.Label2_00.Text = "小寒"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.SelBtn2_08)
        Me.GroupBox1.Controls.Add(Me.SelBtn2_07)
        Me.GroupBox1.Controls.Add(Me.SelBtn2_06)
        Me.GroupBox1.Controls.Add(Me.SelBtn2_05)
        Me.GroupBox1.Controls.Add(Me.SelBtn2_04)
        Me.GroupBox1.Controls.Add(Me.SelBtn2_03)
        Me.GroupBox1.Controls.Add(Me.SelBtn2_02)
        Me.GroupBox1.Controls.Add(Me.SelBtn2_01)
        Me.GroupBox1.Controls.Add(Me.SelBtn2_00)
        Me.GroupBox1.Controls.Add(Me.Label3_08)
        Me.GroupBox1.Controls.Add(Me.Label3_07)
        Me.GroupBox1.Controls.Add(Me.Label3_06)
        Me.GroupBox1.Controls.Add(Me.Label3_05)
        Me.GroupBox1.Controls.Add(Me.Label3_04)
        Me.GroupBox1.Controls.Add(Me.Label3_03)
        Me.GroupBox1.Controls.Add(Me.Label3_02)
        Me.GroupBox1.Controls.Add(Me.Label3_01)
        Me.GroupBox1.Controls.Add(Me.Label3_00)
        Me.GroupBox1.Location = New System.Drawing.Point(354, 36)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(185, 316)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "雑節"
        '
        'SelBtn2_08
        '
        Me.SelBtn2_08.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelBtn2_08.Location = New System.Drawing.Point(98, 216)
        Me.SelBtn2_08.Name = "SelBtn2_08"
        Me.SelBtn2_08.Size = New System.Drawing.Size(68, 25)
        Me.SelBtn2_08.TabIndex = 2
        Me.SelBtn2_08.Text = "日付選択"
        Me.SelBtn2_08.UseVisualStyleBackColor = True
        '
        'SelBtn2_07
        '
        Me.SelBtn2_07.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelBtn2_07.Location = New System.Drawing.Point(98, 192)
        Me.SelBtn2_07.Name = "SelBtn2_07"
        Me.SelBtn2_07.Size = New System.Drawing.Size(68, 25)
        Me.SelBtn2_07.TabIndex = 2
        Me.SelBtn2_07.Text = "日付選択"
        Me.SelBtn2_07.UseVisualStyleBackColor = True
        '
        'SelBtn2_06
        '
        Me.SelBtn2_06.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelBtn2_06.Location = New System.Drawing.Point(98, 168)
        Me.SelBtn2_06.Name = "SelBtn2_06"
        Me.SelBtn2_06.Size = New System.Drawing.Size(68, 25)
        Me.SelBtn2_06.TabIndex = 2
        Me.SelBtn2_06.Text = "日付選択"
        Me.SelBtn2_06.UseVisualStyleBackColor = True
        '
        'SelBtn2_05
        '
        Me.SelBtn2_05.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelBtn2_05.Location = New System.Drawing.Point(98, 144)
        Me.SelBtn2_05.Name = "SelBtn2_05"
        Me.SelBtn2_05.Size = New System.Drawing.Size(68, 25)
        Me.SelBtn2_05.TabIndex = 2
        Me.SelBtn2_05.Text = "日付選択"
        Me.SelBtn2_05.UseVisualStyleBackColor = True
        '
        'SelBtn2_04
        '
        Me.SelBtn2_04.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelBtn2_04.Location = New System.Drawing.Point(98, 120)
        Me.SelBtn2_04.Name = "SelBtn2_04"
        Me.SelBtn2_04.Size = New System.Drawing.Size(68, 25)
        Me.SelBtn2_04.TabIndex = 2
        Me.SelBtn2_04.Text = "日付選択"
        Me.SelBtn2_04.UseVisualStyleBackColor = True
        '
        'SelBtn2_03
        '
        Me.SelBtn2_03.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelBtn2_03.Location = New System.Drawing.Point(98, 96)
        Me.SelBtn2_03.Name = "SelBtn2_03"
        Me.SelBtn2_03.Size = New System.Drawing.Size(68, 25)
        Me.SelBtn2_03.TabIndex = 2
        Me.SelBtn2_03.Text = "日付選択"
        Me.SelBtn2_03.UseVisualStyleBackColor = True
        '
        'SelBtn2_02
        '
        Me.SelBtn2_02.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelBtn2_02.Location = New System.Drawing.Point(98, 72)
        Me.SelBtn2_02.Name = "SelBtn2_02"
        Me.SelBtn2_02.Size = New System.Drawing.Size(68, 25)
        Me.SelBtn2_02.TabIndex = 2
        Me.SelBtn2_02.Text = "日付選択"
        Me.SelBtn2_02.UseVisualStyleBackColor = True
        '
        'SelBtn2_01
        '
        Me.SelBtn2_01.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelBtn2_01.Location = New System.Drawing.Point(98, 48)
        Me.SelBtn2_01.Name = "SelBtn2_01"
        Me.SelBtn2_01.Size = New System.Drawing.Size(68, 25)
        Me.SelBtn2_01.TabIndex = 2
        Me.SelBtn2_01.Text = "日付選択"
        Me.SelBtn2_01.UseVisualStyleBackColor = True
        '
        'SelBtn2_00
        '
        Me.SelBtn2_00.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelBtn2_00.Location = New System.Drawing.Point(98, 24)
        Me.SelBtn2_00.Name = "SelBtn2_00"
        Me.SelBtn2_00.Size = New System.Drawing.Size(68, 25)
        Me.SelBtn2_00.TabIndex = 2
        Me.SelBtn2_00.Text = "日付選択"
        Me.SelBtn2_00.UseVisualStyleBackColor = True
        '
        'Label3_08
        '
        Me.Label3_08.AutoSize = True
        Me.Label3_08.Location = New System.Drawing.Point(24, 219)
        Me.Label3_08.Name = "Label3_08"
        Me.Label3_08.Size = New System.Drawing.Size(68, 18)
        Me.Label3_08.TabIndex = 1
        Me.Label3_08.Text = "二百二十日"
        '
        'Label3_07
        '
        Me.Label3_07.AutoSize = True
        Me.Label3_07.Location = New System.Drawing.Point(36, 195)
        Me.Label3_07.Name = "Label3_07"
        Me.Label3_07.Size = New System.Drawing.Size(56, 18)
        Me.Label3_07.TabIndex = 1
        Me.Label3_07.Text = "二百十日"
        '
        'Label3_06
        '
        Me.Label3_06.AutoSize = True
        Me.Label3_06.Location = New System.Drawing.Point(60, 171)
        Me.Label3_06.Name = "Label3_06"
        Me.Label3_06.Size = New System.Drawing.Size(32, 18)
        Me.Label3_06.TabIndex = 1
        Me.Label3_06.Text = "土用"
        '
        'Label3_05
        '
        Me.Label3_05.AutoSize = True
        Me.Label3_05.Location = New System.Drawing.Point(48, 147)
        Me.Label3_05.Name = "Label3_05"
        Me.Label3_05.Size = New System.Drawing.Size(44, 18)
        Me.Label3_05.TabIndex = 1
        Me.Label3_05.Text = "半夏生"
        '
        'Label3_04
        '
        Me.Label3_04.AutoSize = True
        Me.Label3_04.Location = New System.Drawing.Point(60, 123)
        Me.Label3_04.Name = "Label3_04"
        Me.Label3_04.Size = New System.Drawing.Size(32, 18)
        Me.Label3_04.TabIndex = 1
        Me.Label3_04.Text = "入梅"
        '
        'Label3_03
        '
        Me.Label3_03.AutoSize = True
        Me.Label3_03.Location = New System.Drawing.Point(36, 99)
        Me.Label3_03.Name = "Label3_03"
        Me.Label3_03.Size = New System.Drawing.Size(56, 18)
        Me.Label3_03.TabIndex = 1
        Me.Label3_03.Text = "八十八夜"
        '
        'Label3_02
        '
        Me.Label3_02.AutoSize = True
        Me.Label3_02.Location = New System.Drawing.Point(60, 75)
        Me.Label3_02.Name = "Label3_02"
        Me.Label3_02.Size = New System.Drawing.Size(32, 18)
        Me.Label3_02.TabIndex = 1
        Me.Label3_02.Text = "社日"
        '
        'Label3_01
        '
        Me.Label3_01.AutoSize = True
        Me.Label3_01.Location = New System.Drawing.Point(60, 51)
        Me.Label3_01.Name = "Label3_01"
        Me.Label3_01.Size = New System.Drawing.Size(32, 18)
        Me.Label3_01.TabIndex = 1
        Me.Label3_01.Text = "彼岸"
        '
        'Label3_00
        '
        Me.Label3_00.AutoSize = True
        Me.Label3_00.Location = New System.Drawing.Point(60, 27)
        Me.Label3_00.Name = "Label3_00"
        Me.Label3_00.Size = New System.Drawing.Size(32, 18)
        Me.Label3_00.TabIndex = 1
        Me.Label3_00.Text = "節分"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1})
        Me.DataGridView1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.Location = New System.Drawing.Point(16, 20)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridView1.RowTemplate.Height = 21
        Me.DataGridView1.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView1.ShowCellToolTips = False
        Me.DataGridView1.Size = New System.Drawing.Size(880, 316)
        Me.DataGridView1.TabIndex = 8
        '
        'Column1
        '
        Me.Column1.HeaderText = "Column1"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.DataGridView1)
        Me.GroupBox3.Location = New System.Drawing.Point(21, 353)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(912, 344)
        Me.GroupBox3.TabIndex = 9
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "日付の選択"
        '
        'closeBtn
        '
        Me.closeBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.closeBtn.Image = CType(resources.GetObject("closeBtn.Image"), System.Drawing.Image)
        Me.closeBtn.Location = New System.Drawing.Point(705, 701)
        Me.closeBtn.Name = "closeBtn"
        Me.closeBtn.Size = New System.Drawing.Size(170, 26)
        Me.closeBtn.TabIndex = 10
        Me.closeBtn.Text = "閉じる"
        Me.closeBtn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.closeBtn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.closeBtn.UseVisualStyleBackColor = True
        '
        'setBtn
        '
        Me.setBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.setBtn.Location = New System.Drawing.Point(529, 701)
        Me.setBtn.Name = "setBtn"
        Me.setBtn.Size = New System.Drawing.Size(170, 26)
        Me.setBtn.TabIndex = 10
        Me.setBtn.Text = "二十四節季の一括設定"
        Me.setBtn.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ssLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 730)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(950, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 11
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ssLabel1
        '
        Me.ssLabel1.Name = "ssLabel1"
        Me.ssLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'CancelBtn
        '
        Me.CancelBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CancelBtn.Location = New System.Drawing.Point(353, 701)
        Me.CancelBtn.Name = "CancelBtn"
        Me.CancelBtn.Size = New System.Drawing.Size(170, 26)
        Me.CancelBtn.TabIndex = 10
        Me.CancelBtn.Text = "キャンセル"
        Me.CancelBtn.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox4.Location = New System.Drawing.Point(560, 37)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(373, 316)
        Me.GroupBox4.TabIndex = 14
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "説明"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(11, 212)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(311, 34)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "(4)保存は自動的に行われますので保存操作を意識する必要は" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    ありません。"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(11, 157)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(300, 51)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "(3)雑節は、雑節名の右にある「日付選択」ボタンを押して" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    カレンダーから個別に日付を選択して下さい。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    二十四節季のような一括設定機能はありません。"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(11, 68)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(355, 85)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "(2)二十四節季は「二十四節季の一括設定」ボタンを押すことに" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    よって、徒然MyGrargen.NXがまとめて設定することができます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    二十四節季名の右にある「日付選択」ボタンを押してカレンダー" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    から個別に日付を選択することもでき" &
    "ますが、通常はこの方法を" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    利用する必要はありません。"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(11, 47)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(311, 17)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "(1)最初に左上のコンボボックスから年度を選択して下さい。"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(11, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(305, 17)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "年度ごとに、二十四節季と雑節を登録することができます。"
        '
        'frmSekkiMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(950, 752)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.CancelBtn)
        Me.Controls.Add(Me.setBtn)
        Me.Controls.Add(Me.closeBtn)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboBox1)
        Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSekkiMain"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "二十四節季と雑節の登録"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2_23 As System.Windows.Forms.Label
    Friend WithEvents Label2_22 As System.Windows.Forms.Label
    Friend WithEvents Label2_21 As System.Windows.Forms.Label
    Friend WithEvents Label2_20 As System.Windows.Forms.Label
    Friend WithEvents Label2_19 As System.Windows.Forms.Label
    Friend WithEvents Label2_18 As System.Windows.Forms.Label
    Friend WithEvents Label2_17 As System.Windows.Forms.Label
    Friend WithEvents Label2_16 As System.Windows.Forms.Label
    Friend WithEvents Label2_15 As System.Windows.Forms.Label
    Friend WithEvents Label2_14 As System.Windows.Forms.Label
    Friend WithEvents Label2_13 As System.Windows.Forms.Label
    Friend WithEvents Label2_12 As System.Windows.Forms.Label
    Friend WithEvents Label2_11 As System.Windows.Forms.Label
    Friend WithEvents Label2_10 As System.Windows.Forms.Label
    Friend WithEvents Label2_09 As System.Windows.Forms.Label
    Friend WithEvents Label2_08 As System.Windows.Forms.Label
    Friend WithEvents Label2_07 As System.Windows.Forms.Label
    Friend WithEvents Label2_06 As System.Windows.Forms.Label
    Friend WithEvents Label2_05 As System.Windows.Forms.Label
    Friend WithEvents Label2_04 As System.Windows.Forms.Label
    Friend WithEvents Label2_03 As System.Windows.Forms.Label
    Friend WithEvents Label2_02 As System.Windows.Forms.Label
    Friend WithEvents Label2_01 As System.Windows.Forms.Label
    Friend WithEvents Label2_00 As System.Windows.Forms.Label
    Friend WithEvents SelBtn1_04 As System.Windows.Forms.Button
    Friend WithEvents SelBtn1_03 As System.Windows.Forms.Button
    Friend WithEvents SelBtn1_02 As System.Windows.Forms.Button
    Friend WithEvents SelBtn1_01 As System.Windows.Forms.Button
    Friend WithEvents SelBtn1_00 As System.Windows.Forms.Button
    Friend WithEvents SelBtn1_23 As System.Windows.Forms.Button
    Friend WithEvents SelBtn1_22 As System.Windows.Forms.Button
    Friend WithEvents SelBtn1_21 As System.Windows.Forms.Button
    Friend WithEvents SelBtn1_20 As System.Windows.Forms.Button
    Friend WithEvents SelBtn1_19 As System.Windows.Forms.Button
    Friend WithEvents SelBtn1_18 As System.Windows.Forms.Button
    Friend WithEvents SelBtn1_17 As System.Windows.Forms.Button
    Friend WithEvents SelBtn1_16 As System.Windows.Forms.Button
    Friend WithEvents SelBtn1_15 As System.Windows.Forms.Button
    Friend WithEvents SelBtn1_14 As System.Windows.Forms.Button
    Friend WithEvents SelBtn1_13 As System.Windows.Forms.Button
    Friend WithEvents SelBtn1_12 As System.Windows.Forms.Button
    Friend WithEvents SelBtn1_11 As System.Windows.Forms.Button
    Friend WithEvents SelBtn1_10 As System.Windows.Forms.Button
    Friend WithEvents SelBtn1_09 As System.Windows.Forms.Button
    Friend WithEvents SelBtn1_08 As System.Windows.Forms.Button
    Friend WithEvents SelBtn1_07 As System.Windows.Forms.Button
    Friend WithEvents SelBtn1_06 As System.Windows.Forms.Button
    Friend WithEvents SelBtn1_05 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents SelBtn2_08 As System.Windows.Forms.Button
    Friend WithEvents SelBtn2_07 As System.Windows.Forms.Button
    Friend WithEvents SelBtn2_06 As System.Windows.Forms.Button
    Friend WithEvents SelBtn2_05 As System.Windows.Forms.Button
    Friend WithEvents SelBtn2_04 As System.Windows.Forms.Button
    Friend WithEvents SelBtn2_03 As System.Windows.Forms.Button
    Friend WithEvents SelBtn2_02 As System.Windows.Forms.Button
    Friend WithEvents SelBtn2_01 As System.Windows.Forms.Button
    Friend WithEvents SelBtn2_00 As System.Windows.Forms.Button
    Friend WithEvents Label3_08 As System.Windows.Forms.Label
    Friend WithEvents Label3_07 As System.Windows.Forms.Label
    Friend WithEvents Label3_06 As System.Windows.Forms.Label
    Friend WithEvents Label3_05 As System.Windows.Forms.Label
    Friend WithEvents Label3_04 As System.Windows.Forms.Label
    Friend WithEvents Label3_03 As System.Windows.Forms.Label
    Friend WithEvents Label3_02 As System.Windows.Forms.Label
    Friend WithEvents Label3_01 As System.Windows.Forms.Label
    Friend WithEvents Label3_00 As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents closeBtn As System.Windows.Forms.Button
    Friend WithEvents setBtn As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ssLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents CancelBtn As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label

End Class
