''' <summary>
''' A dialog for entering one day's weather icon, low and high temperature, and a comment. The
''' caller sets the date and the current values through the Link properties, shows the form, and
''' reads UpdateFlagLink afterwards; that flag is true only when both writes in WeatherWriteFunc
''' succeeded. On load the thirty picture boxes are gathered into Picture1 and wired to shared
''' handlers. After Shown the temperature combo boxes are filled from season limits, and LoadSw is
''' set so that later edits enable Save. Clicking an icon sets WeatherIdx to its number plus one,
''' where 0 means no weather; with CheckBox1 checked, the click also saves and closes.
''' </summary>
Public Class frmWeather
    ''' <summary>
    ''' Stays False until Shown has filled the combo boxes and the comment, so the changes made
    ''' while populating them do not enable Save.
    ''' </summary>
    Dim LoadSw As Boolean = False    'アクティブ設定済
    Dim CurDate As Date
    ''' <summary>
    ''' One-based index of the chosen icon, 0 for none; for example, Picture1_5 gives 6.
    ''' </summary>
    Dim WeatherIdx As Integer
    Dim KionL As String
    Dim KionH As String
    Dim KionComment As String
    ''' <summary>
    ''' Upper bound 29 gives thirty boxes; the array is filled by controlArrayDefineSub during Load.
    ''' </summary>
    Public Picture1(29) As PictureBox
    Dim UpdateFlag As Boolean
    Dim MarkClick As Integer

    'フォームのロード
    Private Sub frmWeather_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        '起動位置指定（データ入力画面の起動アイコンの左上）
        Me.Top = frmDataInput.PointToScreen(Point.Empty).Y + 48 * perDPIY
        ' Top is 48 pixels, scaled by perDPIY, below the input form's client origin; Left puts
        ' this form's right edge at the screen X of frmDataInput.Right.
        Me.Left = frmDataInput.PointToScreen(New Point(frmDataInput.Right, 0)).X - Me.Width

        Me.ControlBox = True        'コントロールボックス表示

        Me.Text = "お天気の入力（ " + CurDate.ToString("yyyy/M/d") + " ）"

        'お天気マーク選択で登録する設定の読込
        CheckBox1.Checked = MdRegInfo.GetRegInfo("Weather", "MarkClick", IIf(CheckBox1.Checked, "1", "0"))
        'コントロール配列定義
        Call controlArrayDefineSub()
        ' Save stays disabled until an icon is clicked or, once an icon is chosen, a combo or
        ' comment changes.
        SaveBtn.Enabled = False
        UpdateFlag = False
    End Sub

    'グラデーション処理
    Public Sub frmWeather_Paint(sender As Object, e As PaintEventArgs) Handles MyBase.Paint
        Dim objGrad As New TALNOREL_ClassLibrary.Gradation
        objGrad.ControlGradation(Me, e.Graphics, BaseColor, BaseLightColor, SystemColors.Control, 2)
    End Sub
    Private Sub Picture1_Paint(sender As Object, e As PaintEventArgs)
        ' The icon number is the text after the underscore in the control name; for example,
        ' "Picture1_12" gives 12.
        Dim WeatherImageNumber As Integer = CInt(Mid(sender.name, InStr(sender.name, "_") + 1))
        If WeatherIdx > 0 Then
            ' Only the box whose number equals WeatherIdx - 1 gets the red frame, sized to that
            ' same box.
            If WeatherIdx = WeatherImageNumber + 1 Then
                ' 枠を描く
                Using framePen As New Pen(Color.Red, 3)
                    e.Graphics.DrawRectangle(framePen, New Rectangle(New Point(0, 0), New Size(Picture1(WeatherIdx - 1).Width - 1, Picture1(WeatherIdx - 1).Height - 1)))
                End Using
            End If
        End If
    End Sub

    '画面描画終了後
    Private Sub frmWeather_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown
        ' Lets pending paint messages run so the form appears before the combo lists are built.
        Application.DoEvents()

        '気温の選択範囲を組み立てる
        Call KionHaniKumitateSub()

        'コメントの表示
        TextBox1.Text = KionComment
        TextBox1.Focus()

        LoadSw = True    'アクティブ設定済み
    End Sub

    'フォームを閉じる時
    Private Sub frmWeather_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'お天気マーク選択で登録する設定の保存
        MdRegInfo.SaveRegInfo("Weather", "MarkClick", IIf(CheckBox1.Checked, "1", "0"))
    End Sub

    'コンボボックスの選択
    Private Sub ComboBox1_Combobox2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged, ComboBox2.SelectedIndexChanged
        'ロード中でなければ
        If LoadSw Then
            ' Without a chosen icon, changing a temperature does not make the form savable.
            If WeatherIdx > 0 Then
                'Enterキーでのメソッドを割り当てる
                Me.AcceptButton = SaveBtn
                SaveBtn.Enabled = True

            End If
            TextBox1.Focus()
        End If
    End Sub

    'コメントセット
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        If (LoadSw = True) AndAlso (WeatherIdx > 0) Then
            'Enterキーでのメソッドを割り当てる
            Me.AcceptButton = SaveBtn
            SaveBtn.Enabled = True
        End If
    End Sub

    '気象のアイコンをクリック
    Private Sub Picture1_Click(sender As Object, e As EventArgs)
        Dim WeatherImageNumber As Integer = CInt(Mid(sender.name, InStr(sender.name, "_") + 1))

        ' The icon file name is "A" plus the two-digit number, so box 7 needs A07.png; if the file
        ' is missing, WeatherIdx falls back to 0.
        If System.IO.File.Exists(splWeatherImageFolder + "\A" + Format(WeatherImageNumber, "00") + ".png") Then
            WeatherIdx = WeatherImageNumber + 1
        Else
            MsgBox("お天気の記録用アイコンが存在しません" + vbCrLf + vbCrLf + "作者に連絡して下さい", MsgBoxStyle.Critical, "徒然MyGarden.NX")
            WeatherIdx = 0 '正しくない
        End If
        'Enterキーでのメソッドを割り当てる
        Me.AcceptButton = SaveBtn
        ' Save is enabled even after the missing-file message, so saving at that point writes
        ' weather 0.
        SaveBtn.Enabled = True

        ' Unless auto-save is on and the icon is valid, every box is invalidated so Picture1_Paint
        ' moves the red frame; otherwise PerformClick saves and closes immediately.
        If Not CheckBox1.Checked OrElse WeatherIdx = 0 Then
            ' 全てのPictureBoxを再描画
            For ix As Int32 = 0 To Picture1.GetUpperBound(0)
                Picture1(ix).Invalidate()
            Next
        Else
            SaveBtn.PerformClick()
        End If
    End Sub

    Private Sub Picture1_MouseEnter(sender As Object, e As EventArgs)
        If CType(sender, PictureBox).Image IsNot Nothing Then
            ' Only boxes that have an image get the 0.7 alpha hover effect.
            PicAlphaDispSub(CType(sender, PictureBox), 0.7F)
        End If
    End Sub

    Private Sub Picture1_MouseLeave(sender As Object, e As EventArgs)
        ' Restores the image kept in InitialImage by controlArrayDefineSub, undoing the hover
        ' effect.
        CType(sender, PictureBox).Image = CType(sender, PictureBox).InitialImage
    End Sub

    '登録ボタンをクリック
    Private Sub SaveBtn_Click(sender As System.Object, e As System.EventArgs) Handles SaveBtn.Click
        ' The fields are refreshed from the controls so the Link properties report exactly what
        ' was written.
        KionL = ComboBox1.Text.Trim
        KionH = ComboBox2.Text.Trim
        KionComment = TextBox1.Text.Trim

        ' The form closes whether or not the write succeeded; the caller checks UpdateFlagLink.
        UpdateFlag = WeatherWriteFunc()

        'フォームを閉じる
        Me.Close()
    End Sub

    Private Sub clearBtn_Click(sender As System.Object, e As System.EventArgs) Handles clearBtn.Click
        ' Clearing writes the date's record through the same path, with weather 0 and a blank low,
        ' high and comment.
        WeatherIdx = 0
        KionL = ""
        KionH = ""
        KionComment = ""

        UpdateFlag = WeatherWriteFunc()

        'フォームを閉じる
        Me.Close()
    End Sub

    '気温入力の環境設定
    Private Sub ToolBtn_Click(sender As System.Object, e As System.EventArgs) Handles ToolBtn.Click
        Dim KionKeisanInputForm As New frmKionToroku
        ' After the settings dialog closes, the ranges are rebuilt so changed limits take effect
        ' at once.
        KionKeisanInputForm.ShowDialog()
        KionKeisanInputForm.Dispose()

        Call KionHaniKumitateSub()
    End Sub

    Private Sub cancelBtn_Click(sender As System.Object, e As System.EventArgs) Handles cancelBtn.Click
        ' The confirmation is asked only when Save is enabled, meaning there is something unsaved.
        If SaveBtn.Enabled Then
            If MsgBox("登録せずに画面を閉じてもいいですか？", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "徒然MyGarden.NX") = vbNo Then
                Exit Sub
            End If
        End If
        'フォームを閉じる
        UpdateFlag = False
        Call Me.Close()
    End Sub

    '気温とお天気を書き込む
    Private Function WeatherWriteFunc() As Boolean
        Dim dateStr As String

        Try
            Dim objWeather As New TALNOREL_ClassLibrary.Weather(weatherFile)
            ' The date key is eight digits, year then zero-padded month and day.
            dateStr = CurDate.ToString("yyyyMMdd")

            ' The weather is written first; if it fails, the function returns before the
            ' temperature write, so neither part is reported as saved.
            objWeather.weatherDataWrite(dateStr, WeatherIdx)
        Catch ex As Exception
            MsgBox("お天気の保存が失敗しました。" + vbCrLf + vbCrLf + ex.ToString, MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
            Return False
        End Try

        '気温記録インスタンス作成
        Try
            Dim objKion As New TALNOREL_ClassLibrary.KionInfo(KionFile)
            ' True is returned only when both writes finished without an exception.
            objKion.KionDataWrite(CurDate, KionL, KionH, KionComment)
            Return True
        Catch ex As Exception
            MsgBox("気温データの保存が失敗しました。" + vbCrLf + vbCrLf + ex.ToString, MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
            Return False
        End Try

    End Function

    'コントロールアレイ定義
    Private Sub controlArrayDefineSub()
        'コントロール配列定義
        Picture1(0) = Picture1_0
        Picture1(1) = Picture1_1
        Picture1(2) = Picture1_2
        Picture1(3) = Picture1_3
        Picture1(4) = Picture1_4
        Picture1(5) = Picture1_5
        Picture1(6) = Picture1_6
        Picture1(7) = Picture1_7
        Picture1(8) = Picture1_8
        Picture1(9) = Picture1_9
        Picture1(10) = Picture1_10
        Picture1(11) = Picture1_11
        Picture1(12) = Picture1_12
        Picture1(13) = Picture1_13
        Picture1(14) = Picture1_14
        Picture1(15) = Picture1_15
        Picture1(16) = Picture1_16
        Picture1(17) = Picture1_17
        Picture1(18) = Picture1_18
        Picture1(19) = Picture1_19
        Picture1(20) = Picture1_20
        Picture1(21) = Picture1_21
        Picture1(22) = Picture1_22
        Picture1(23) = Picture1_23
        Picture1(24) = Picture1_24
        Picture1(25) = Picture1_25
        Picture1(26) = Picture1_26
        Picture1(27) = Picture1_27
        Picture1(28) = Picture1_28
        Picture1(29) = Picture1_29

        '配列にイベント設定
        For CnX As Integer = 0 To Picture1.GetUpperBound(0)
            Picture1(CnX).InitialImage = Picture1(CnX).Image    'この順番でないと動かない理由未確認
            Picture1(CnX).BorderStyle = BorderStyle.None    'この順番でないと動かない理由未確認
            ' The tooltip comes from splWeatherText at the same index, so that array needs at
            ' least thirty entries.
            ToolTip1.SetToolTip(Picture1(CnX), Module1.splWeatherText(CnX))
            ' Handlers are attached in code, so this routine must run once per form instance or
            ' the events would fire twice.
            AddHandler Picture1(CnX).Click, AddressOf Picture1_Click
            AddHandler Picture1(CnX).MouseEnter, AddressOf Picture1_MouseEnter
            AddHandler Picture1(CnX).MouseLeave, AddressOf Picture1_MouseLeave
            AddHandler Picture1(CnX).Paint, AddressOf Picture1_Paint
        Next
    End Sub

    Private Sub KionHaniKumitateSub()
        Dim KionLLimiter As Single
        Dim KionHLimiter As Single
        '気温設定値の取得
        Select Case CurDate.Month
            Case 3, 4, 5
                KionLLimiter = KionLLimit1
                KionHLimiter = KionHLimit1
            Case 6, 7, 8
                KionLLimiter = KionLLimit2
                KionHLimiter = KionHLimit2
            Case 9, 10, 11
                KionLLimiter = KionLLimit3
                KionHLimiter = KionHLimit3
            Case Else
                KionLLimiter = KionLLimit4
                KionHLimiter = KionHLimit4
        End Select

        ComboBox1.Items.Clear()
        ' The leading empty item lets a temperature be left blank.
        ComboBox1.Items.Add("")
        '気温の設定単位で処理を分ける
        If KionTani = 0 Then
            ' In whole-degree mode the Single limits become Int32 loop bounds; limits -5 and 35
            ' give 41 entries after the blank.
            For ix As Int32 = KionLLimiter To KionHLimiter
                ComboBox1.Items.Add(ix.ToString("0"))
            Next
        Else
            ' In tenths mode the limits are scaled by 10; limits 10 and 12 give "10.0", "10.1"
            ' through "12.0", which is 21 entries.
            For ix As Int32 = CInt(KionLLimiter * 10) To CInt(KionHLimiter * 10)
                ComboBox1.Items.Add((ix / 10).ToString("0.0"))
            Next
        End If
        ' Setting Text after filling shows the previous value even when it is not one of the list
        ' items.
        ComboBox1.Text = KionL

        ComboBox2.Items.Clear()
        ComboBox2.Items.Add("")
        '気温の設定単位で処理を分ける
        If KionTani = 0 Then
            ' The high list runs downward, so the warmest values come first.
            For ix As Int32 = KionHLimiter To KionLLimiter Step -1
                ComboBox2.Items.Add(ix.ToString("0"))
            Next
        Else
            For ix As Int32 = CInt(KionHLimiter * 10) To CInt(KionLLimiter * 10) Step -1
                ComboBox2.Items.Add((ix / 10).ToString("0.0"))
            Next
        End If
        ComboBox2.Text = KionH

    End Sub

    ''' <summary>
    ''' Must be set before showing, because the caption and the write key use CurDate.
    ''' </summary>
    Public WriteOnly Property CurDateLink As Date
        Set(value As Date)
            CurDate = value
        End Set
    End Property

    Public Property KionLLink As String
        Get
            Return KionL
        End Get
        Set(value As String)
            KionL = value
        End Set
    End Property

    Public Property KionHLink As String
        Get
            Return KionH
        End Get
        Set(value As String)
            KionH = value
        End Set
    End Property

    Public Property CommentLink As String
        Get
            Return KionComment
        End Get
        Set(value As String)
            KionComment = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this before showing makes Picture1_Paint frame that icon and lets later edits enable
    ''' Save.
    ''' </summary>
    Public Property WeatherIdxLink As Integer
        Get
            Return WeatherIdx
        End Get
        Set(value As Integer)
            WeatherIdx = value
        End Set
    End Property

    ''' <summary>
    ''' Meaningful after the form closes: True only after a successful save or clear, and False
    ''' after cancel.
    ''' </summary>
    Public ReadOnly Property UpdateFlagLink As Boolean
        Get
            Return UpdateFlag
        End Get
    End Property

End Class
