''' <summary>
''' Edits the temperature unit and the low and high limits for four seasons. Load maps the
''' designer's NumericUpDowns into the NumL and NumH arrays, checks a radio button from KionTani (0
''' selects RadioButton1), and fills the limits from KionLLimit1 through KionHLimit4 in season
''' order. Register calls KionTorokuSaveSub, which joins the eight values into one slash-separated
''' string such as "5/20/15/30/…". It saves the unit as "0" or "1" and the string under "Weather",
''' then calls RegInfoGetSub so that the globals hold the new values before the form closes. Cancel
''' closes without saving, and the arrays exist only after Load has run.
''' </summary>
Public Class frmKionToroku
    ' 季節ごとの最低気温・最高気温（0:春 3〜5月、1:夏 6〜8月、2:秋 9〜11月、3:冬 12〜2月）
    Private NumL(3) As NumericUpDown
    Private NumH(3) As NumericUpDown

    'フォームのロード
    Private Sub frmKionToroku_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        'コントロール配列定義
        NumL(0) = NumL_0 : NumH(0) = NumH_0
        NumL(1) = NumL_1 : NumH(1) = NumH_1
        NumL(2) = NumL_2 : NumH(2) = NumH_2
        NumL(3) = NumL_3 : NumH(3) = NumH_3

        '現在の設定を表示する
        RadioButton1.Checked = (KionTani = 0)
        RadioButton2.Checked = (KionTani <> 0)
        Dim Limit() As Integer = {KionLLimit1, KionHLimit1, KionLLimit2, KionHLimit2, KionLLimit3, KionHLimit3, KionLLimit4, KionHLimit4}
        For ix As Integer = 0 To 3
            NumL(ix).Value = Limit(ix * 2)
            NumH(ix).Value = Limit(ix * 2 + 1)
        Next
    End Sub

    'グラデーション処理
    Public Sub frmKionToroku_Paint(sender As Object, e As PaintEventArgs) Handles MyBase.Paint
        Dim objGrad As New TALNOREL_ClassLibrary.Gradation
        objGrad.ControlGradation(Me, e.Graphics, BaseColor, BaseLightColor, SystemColors.Control, 2)
    End Sub

    '登録ボタンをクリック
    Private Sub SaveBtn_Click(sender As System.Object, e As System.EventArgs) Handles SaveBtn.Click
        Call KionTorokuSaveSub()
        'フォームを閉じる
        Me.Close()
    End Sub

    Private Sub cancelBtn_Click(sender As System.Object, e As System.EventArgs) Handles cancelBtn.Click
        Me.Close()
    End Sub

    ' 単位と範囲を RegInfo に書き、RegInfoGetSub で KionTani と KionL/HLimit1〜4 に読み戻す
    ' 　範囲は RegInfoGetSub の読む "L1/H1/L2/H2/L3/H3/L4/H4" 形式
    Public Sub KionTorokuSaveSub()
        Dim LHStr As String = ""
        For ix As Integer = 0 To 3
            LHStr &= IIf(ix > 0, "/", "") & NumL(ix).Value & "/" & NumH(ix).Value
        Next
        SaveRegInfo("Weather", "KionTani", IIf(RadioButton1.Checked, "0", "1"))
        SaveRegInfo("Weather", "KionLHLimit", LHStr)
        RegInfoGetSub()
    End Sub

End Class
