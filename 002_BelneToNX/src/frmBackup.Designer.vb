<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBackup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBackup))
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.selBtn = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.OnePointButton = New System.Windows.Forms.PictureBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.GoBtn = New System.Windows.Forms.Button()
        Me.CloseBtn = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ssLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame2.SuspendLayout()
        CType(Me.OnePointButton, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(25, 40)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(612, 30)
        Me.TextBox1.TabIndex = 4
        '
        'selBtn
        '
        Me.selBtn.BackColor = System.Drawing.Color.Transparent
        Me.selBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.selBtn.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selBtn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.selBtn.Location = New System.Drawing.Point(639, 40)
        Me.selBtn.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.selBtn.Name = "selBtn"
        Me.selBtn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.selBtn.Size = New System.Drawing.Size(71, 32)
        Me.selBtn.TabIndex = 3
        Me.selBtn.Text = "選択"
        Me.selBtn.UseVisualStyleBackColor = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.Transparent
        Me.Frame2.Controls.Add(Me.TextBox1)
        Me.Frame2.Controls.Add(Me.selBtn)
        Me.Frame2.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(28, 34)
        Me.Frame2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(736, 90)
        Me.Frame2.TabIndex = 12
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "バックアップ先フォルダ"
        '
        'OnePointButton
        '
        Me.OnePointButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OnePointButton.BackColor = System.Drawing.Color.Transparent
        Me.OnePointButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OnePointButton.Image = CType(resources.GetObject("OnePointButton.Image"), System.Drawing.Image)
        Me.OnePointButton.Location = New System.Drawing.Point(728, 270)
        Me.OnePointButton.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.OnePointButton.Name = "OnePointButton"
        Me.OnePointButton.Size = New System.Drawing.Size(16, 16)
        Me.OnePointButton.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.OnePointButton.TabIndex = 163
        Me.OnePointButton.TabStop = False
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComboBox1.Location = New System.Drawing.Point(221, 150)
        Me.ComboBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBox1.Size = New System.Drawing.Size(71, 25)
        Me.ComboBox1.TabIndex = 165
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(59, 154)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(145, 23)
        Me.Label18.TabIndex = 164
        Me.Label18.Text = "バックアップ世代数"
        '
        'GoBtn
        '
        Me.GoBtn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GoBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GoBtn.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GoBtn.Image = CType(resources.GetObject("GoBtn.Image"), System.Drawing.Image)
        Me.GoBtn.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GoBtn.Location = New System.Drawing.Point(451, 265)
        Me.GoBtn.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GoBtn.Name = "GoBtn"
        Me.GoBtn.Size = New System.Drawing.Size(133, 35)
        Me.GoBtn.TabIndex = 167
        Me.GoBtn.Text = " 実 行"
        Me.GoBtn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.GoBtn.UseVisualStyleBackColor = True
        '
        'CloseBtn
        '
        Me.CloseBtn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CloseBtn.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CloseBtn.Image = CType(resources.GetObject("CloseBtn.Image"), System.Drawing.Image)
        Me.CloseBtn.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CloseBtn.Location = New System.Drawing.Point(587, 265)
        Me.CloseBtn.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CloseBtn.Name = "CloseBtn"
        Me.CloseBtn.Size = New System.Drawing.Size(133, 35)
        Me.CloseBtn.TabIndex = 166
        Me.CloseBtn.Text = "閉じる"
        Me.CloseBtn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CloseBtn.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ssLabel1, Me.ssLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 312)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(792, 28)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 168
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ssLabel1
        '
        Me.ssLabel1.Name = "ssLabel1"
        Me.ssLabel1.Size = New System.Drawing.Size(72, 23)
        Me.ssLabel1.Text = "ssLabel1"
        '
        'ssLabel2
        '
        Me.ssLabel2.Name = "ssLabel2"
        Me.ssLabel2.Size = New System.Drawing.Size(72, 23)
        Me.ssLabel2.Text = "ssLabel2"
        '
        'frmBackup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(792, 340)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GoBtn)
        Me.Controls.Add(Me.CloseBtn)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.OnePointButton)
        Me.Controls.Add(Me.Frame2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBackup"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "簡易バックアップ"
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.OnePointButton, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Public WithEvents selBtn As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents OnePointButton As System.Windows.Forms.PictureBox
    Public WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Public WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GoBtn As System.Windows.Forms.Button
    Friend WithEvents CloseBtn As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ssLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents ToolTip2 As System.Windows.Forms.ToolTip
End Class
