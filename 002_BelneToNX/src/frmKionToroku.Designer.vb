<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKionToroku
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2_0 = New System.Windows.Forms.Label()
        Me.NumL_0 = New System.Windows.Forms.NumericUpDown()
        Me.NumH_0 = New System.Windows.Forms.NumericUpDown()
        Me.Label2_1 = New System.Windows.Forms.Label()
        Me.NumL_1 = New System.Windows.Forms.NumericUpDown()
        Me.NumH_1 = New System.Windows.Forms.NumericUpDown()
        Me.Label2_2 = New System.Windows.Forms.Label()
        Me.NumL_2 = New System.Windows.Forms.NumericUpDown()
        Me.NumH_2 = New System.Windows.Forms.NumericUpDown()
        Me.Label2_3 = New System.Windows.Forms.Label()
        Me.NumL_3 = New System.Windows.Forms.NumericUpDown()
        Me.NumH_3 = New System.Windows.Forms.NumericUpDown()
        Me.SaveBtn = New System.Windows.Forms.Button()
        Me.cancelBtn = New System.Windows.Forms.Button()
        CType(Me.NumL_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumH_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumL_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumH_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumL_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumH_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumL_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumH_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(10, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(420, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "最低気温と最高気温に入力できる値の単位と範囲を季節ごとに設定します。"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 36)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(420, 56)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "気温の単位"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(20, 24)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(90, 22)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.Text = "1℃単位"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(150, 24)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(90, 22)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "0.1℃単位"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label2_0)
        Me.GroupBox2.Controls.Add(Me.NumL_0)
        Me.GroupBox2.Controls.Add(Me.NumH_0)
        Me.GroupBox2.Controls.Add(Me.Label2_1)
        Me.GroupBox2.Controls.Add(Me.NumL_1)
        Me.GroupBox2.Controls.Add(Me.NumH_1)
        Me.GroupBox2.Controls.Add(Me.Label2_2)
        Me.GroupBox2.Controls.Add(Me.NumL_2)
        Me.GroupBox2.Controls.Add(Me.NumH_2)
        Me.GroupBox2.Controls.Add(Me.Label2_3)
        Me.GroupBox2.Controls.Add(Me.NumL_3)
        Me.GroupBox2.Controls.Add(Me.NumH_3)
        Me.GroupBox2.Location = New System.Drawing.Point(10, 98)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(420, 172)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "気温の範囲"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(150, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 18)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "最低気温（℃）"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(260, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 18)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "最高気温（℃）"
        '
        'Label2_0
        '
        Me.Label2_0.AutoSize = True
        Me.Label2_0.Location = New System.Drawing.Point(20, 49)
        Me.Label2_0.Name = "Label2_0"
        Me.Label2_0.Size = New System.Drawing.Size(100, 18)
        Me.Label2_0.TabIndex = 0
        Me.Label2_0.Text = "春（3〜5月）"
        '
        'NumL_0
        '
        Me.NumL_0.Location = New System.Drawing.Point(150, 46)
        Me.NumL_0.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NumL_0.Minimum = New Decimal(New Integer() {50, 0, 0, -2147483648})
        Me.NumL_0.Name = "NumL_0"
        Me.NumL_0.Size = New System.Drawing.Size(80, 25)
        Me.NumL_0.TabIndex = 1
        '
        'NumH_0
        '
        Me.NumH_0.Location = New System.Drawing.Point(260, 46)
        Me.NumH_0.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NumH_0.Minimum = New Decimal(New Integer() {50, 0, 0, -2147483648})
        Me.NumH_0.Name = "NumH_0"
        Me.NumH_0.Size = New System.Drawing.Size(80, 25)
        Me.NumH_0.TabIndex = 2
        '
        'Label2_1
        '
        Me.Label2_1.AutoSize = True
        Me.Label2_1.Location = New System.Drawing.Point(20, 79)
        Me.Label2_1.Name = "Label2_1"
        Me.Label2_1.Size = New System.Drawing.Size(100, 18)
        Me.Label2_1.TabIndex = 0
        Me.Label2_1.Text = "夏（6〜8月）"
        '
        'NumL_1
        '
        Me.NumL_1.Location = New System.Drawing.Point(150, 76)
        Me.NumL_1.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NumL_1.Minimum = New Decimal(New Integer() {50, 0, 0, -2147483648})
        Me.NumL_1.Name = "NumL_1"
        Me.NumL_1.Size = New System.Drawing.Size(80, 25)
        Me.NumL_1.TabIndex = 3
        '
        'NumH_1
        '
        Me.NumH_1.Location = New System.Drawing.Point(260, 76)
        Me.NumH_1.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NumH_1.Minimum = New Decimal(New Integer() {50, 0, 0, -2147483648})
        Me.NumH_1.Name = "NumH_1"
        Me.NumH_1.Size = New System.Drawing.Size(80, 25)
        Me.NumH_1.TabIndex = 4
        '
        'Label2_2
        '
        Me.Label2_2.AutoSize = True
        Me.Label2_2.Location = New System.Drawing.Point(20, 109)
        Me.Label2_2.Name = "Label2_2"
        Me.Label2_2.Size = New System.Drawing.Size(100, 18)
        Me.Label2_2.TabIndex = 0
        Me.Label2_2.Text = "秋（9〜11月）"
        '
        'NumL_2
        '
        Me.NumL_2.Location = New System.Drawing.Point(150, 106)
        Me.NumL_2.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NumL_2.Minimum = New Decimal(New Integer() {50, 0, 0, -2147483648})
        Me.NumL_2.Name = "NumL_2"
        Me.NumL_2.Size = New System.Drawing.Size(80, 25)
        Me.NumL_2.TabIndex = 5
        '
        'NumH_2
        '
        Me.NumH_2.Location = New System.Drawing.Point(260, 106)
        Me.NumH_2.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NumH_2.Minimum = New Decimal(New Integer() {50, 0, 0, -2147483648})
        Me.NumH_2.Name = "NumH_2"
        Me.NumH_2.Size = New System.Drawing.Size(80, 25)
        Me.NumH_2.TabIndex = 6
        '
        'Label2_3
        '
        Me.Label2_3.AutoSize = True
        Me.Label2_3.Location = New System.Drawing.Point(20, 139)
        Me.Label2_3.Name = "Label2_3"
        Me.Label2_3.Size = New System.Drawing.Size(100, 18)
        Me.Label2_3.TabIndex = 0
        Me.Label2_3.Text = "冬（12〜2月）"
        '
        'NumL_3
        '
        Me.NumL_3.Location = New System.Drawing.Point(150, 136)
        Me.NumL_3.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NumL_3.Minimum = New Decimal(New Integer() {50, 0, 0, -2147483648})
        Me.NumL_3.Name = "NumL_3"
        Me.NumL_3.Size = New System.Drawing.Size(80, 25)
        Me.NumL_3.TabIndex = 7
        '
        'NumH_3
        '
        Me.NumH_3.Location = New System.Drawing.Point(260, 136)
        Me.NumH_3.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NumH_3.Minimum = New Decimal(New Integer() {50, 0, 0, -2147483648})
        Me.NumH_3.Name = "NumH_3"
        Me.NumH_3.Size = New System.Drawing.Size(80, 25)
        Me.NumH_3.TabIndex = 8
        '
        'SaveBtn
        '
        Me.SaveBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SaveBtn.Location = New System.Drawing.Point(220, 278)
        Me.SaveBtn.Name = "SaveBtn"
        Me.SaveBtn.Size = New System.Drawing.Size(100, 30)
        Me.SaveBtn.TabIndex = 3
        Me.SaveBtn.Text = "登録"
        Me.SaveBtn.UseVisualStyleBackColor = True
        '
        'cancelBtn
        '
        Me.cancelBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cancelBtn.Location = New System.Drawing.Point(326, 278)
        Me.cancelBtn.Name = "cancelBtn"
        Me.cancelBtn.Size = New System.Drawing.Size(100, 30)
        Me.cancelBtn.TabIndex = 4
        Me.cancelBtn.Text = "閉じる"
        Me.cancelBtn.UseVisualStyleBackColor = True
        '
        'frmKionToroku
        '
        Me.AcceptButton = Me.SaveBtn
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.cancelBtn
        Me.ClientSize = New System.Drawing.Size(440, 318)
        Me.Controls.Add(Me.cancelBtn)
        Me.Controls.Add(Me.SaveBtn)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmKionToroku"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "気温の入力範囲の設定"
        CType(Me.NumL_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumH_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumL_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumH_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumL_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumH_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumL_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumH_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2_0 As System.Windows.Forms.Label
    Friend WithEvents NumL_0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumH_0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2_1 As System.Windows.Forms.Label
    Friend WithEvents NumL_1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumH_1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2_2 As System.Windows.Forms.Label
    Friend WithEvents NumL_2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumH_2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2_3 As System.Windows.Forms.Label
    Friend WithEvents NumL_3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumH_3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents SaveBtn As System.Windows.Forms.Button
    Friend WithEvents cancelBtn As System.Windows.Forms.Button

End Class
