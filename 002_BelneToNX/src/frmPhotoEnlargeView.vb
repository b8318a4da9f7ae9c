' Shows an array of images one at a time, enlarged, with a scrolling strip of thumbnails below,
' zoom and fit controls, back and next, a timed slideshow and a fade-in when the photo changes.
' The caller must set ImageLink before the form loads, because Load sizes every per-image array
' from it. Load restores the window and slide interval from settings stored under PhotoEnlargeView
' and builds the thumbnail controls. Shown lays out the thumbnails and draws the first photo, and
' only then does LoadSw let Resize refit. Every photo change goes through orgImage, pZoom and
' mainPhotoDrawSub, which sizes PictureBox6, centres Panel1, fills the status and EXIF labels and
' hands off to PhotoDispSub for an instant or faded display. Timer1 changes the slide, Timer2
' counts its seconds in mCtr, and Timer3 drives the fade.
Imports System.Drawing.Drawing2D
Imports TALNOREL_ClassLibrary

Public Class frmPhotoEnlargeView

    Private LoadSw As Boolean = False                               ' ロード済フラグスイッチ

    ''' <summary>
    ''' Taken from srcImage's upper bound in Load; PictureBox1, PictureBox2, PictureBox3 and
    ''' pCommentTbl are all sized to it and share one index.
    ''' </summary>
    Private pKensu As Integer                                       ' 画像枚数
    Private srcImage() As Image                                     ' 読込みイメージ
    Private pCommentTbl() As String                                 'サムネールのコメント
    ''' <summary>
    ''' Index shared by srcImage, the thumbnail arrays and pCommentTbl. Back, next and the slideshow
    ''' wrap it around at both ends.
    ''' </summary>
    Private curIndex As Integer                                     ' 表示している写真インデックス
    ''' <summary>
    ''' Zoom buttons and the wheel keep it between 10 and 300. WinFitZoomHi can set any value up to
    ''' 100, including values below 10 for very large photos.
    ''' </summary>
    Private pZoom As Integer                                        ' 表示倍率（%）
    ''' <summary>
    ''' Points at the current entry of srcImage. mainPhotoDrawSub never shows it directly but draws
    ''' a new Bitmap made from it.
    ''' </summary>
    Private orgImage As Image                                       ' 表示中の原画

    ''' <summary>
    ''' Height left for the photo after the status strip, comment label, thumbnail panel and toolbar
    ''' are taken away. It is recomputed in Load and Resize and read by WinFitZoomHi and
    ''' mainPhotoDrawSub.
    ''' </summary>
    Private areaHeight As Integer                                   ' 写真表示用スペースの縦幅
    Private areaWidth As Integer                                    ' 写真表示用スペースの横幅
    Private PictureBox1IniWidth As Integer                          ' サムネールの初期値横幅
    Private PictureBox1IniHeight As Integer                         ' サムネールの初期値縦幅
    Private PictureBox1IniTop As Integer                            ' サムネールの上端初期位置
    ''' <summary>
    ''' Sum of the thumbnail widths only, without the 6-pixel gaps. ThumbsPositioningSub adds the
    ''' gaps when it centres the strip.
    ''' </summary>
    Private ThumbsWidth As Integer                                  ' サムネールの占有横幅

    ''' <summary>
    ''' The three arrays run in parallel: PictureBox2 and PictureBox3 are the right and bottom
    ''' shadow strips of the thumbnail with the same index.
    ''' </summary>
    Private PictureBox1() As PictureBox                             ' サムネール枠用PictureBox
    Private PictureBox2() As PictureBox                             ' サムネール右部分用PictureBox
    Private PictureBox3() As PictureBox                             ' サムネール下部分用PictureBox
    ''' <summary>
    ''' Seconds elapsed in the current slide. Timer2 raises it, and Timer1 and the start of a
    ''' slideshow reset it to 0. On resume it gives the shortened first interval.
    ''' </summary>
    Private mCtr As Integer                                         ' 表示秒数自動増加カウンター

    ''' <summary>
    ''' Fade opacity in percent. It starts at 50 and Timer3 raises it by 3 per tick until it reaches
    ''' 100.
    ''' </summary>
    Private fadeCt1 As Integer
    ''' <summary>
    ''' tmpImgData is the full-size copy that PictureBox6 keeps. tmpImgData2 is that copy scaled to
    ''' PictureBox6's size, used only for the fade frames.
    ''' </summary>
    Private tmpImgData As Image
    Private tmpImgData2 As Image
    ''' <summary>
    ''' Created in PhotoDispSub for each fade and disposed when Timer3 finishes. fadeGr draws
    ''' straight onto the screen surface of PictureBox6.
    ''' </summary>
    Private fadeBmp As Bitmap
    Private fadeGr As Graphics

    ''' <summary>
    ''' Drag start in Panel1 client coordinates. MouseUp resets it to the default point, which
    ''' MouseMove treats as no drag in progress.
    ''' </summary>
    Private mStartPoint As New Point                                'マウスドラッグ用
    ''' <summary>
    ''' Scroll values of Panel1 at the moment the drag began; MouseMove offsets from these.
    ''' </summary>
    Private verticalTop As Integer
    Private horizontalTop As Integer

    ''' <summary>
    ''' Restored from settings in Load and replaced from the combo box. It takes effect at the next
    ''' slideshow start or Timer1 tick.
    ''' </summary>
    Private SlideCycle As Integer = 5                               ' スライドショーのパラパラ間隔（秒）
    Private SlideFlag As Boolean = False                            ' スライドショーフラグ

    '  外部変数セットポインタ─
    Public WriteOnly Property ImageLink() As Image()
        Set(ByVal PhLink As Image())
            ' Only the array reference is stored. Load reads it for the image count, so it must be
            ' set before the form is shown.
            srcImage = PhLink
        End Set
    End Property
    ''' <summary>
    ''' Fills pCommentTbl only after PictureBox1SetSub has built the thumbnail array, because the
    ''' same loop assigns PictureBox1(ii).Image.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'ウィンドウ情報の復元
        Me.Width = CInt(GetRegInfo("PhotoEnlargeView", "windowWidth", CStr(Width)))
        Me.Height = CInt(GetRegInfo("PhotoEnlargeView", "windowHeight", CStr(Height)))
        Me.Left = CInt(GetRegInfo("PhotoEnlargeView", "windowLeft", CStr(Left)))
        Me.Top = CInt(GetRegInfo("PhotoEnlargeView", "windowTop", CStr(Top)))
        ' Saved as an integer by Form1_Closing, so the stored value converts straight back to a
        ' FormWindowState.
        Me.WindowState = CInt(GetRegInfo("PhotoEnlargeView", "WindowState", "0"))

        SlideCycle = GetRegInfo("PhotoEnlargeView", "SlideCycle", "5")
        tsComboBox1.Items.Clear()                                   ' スライドショー、コンボにパラパラ間隔を入れる
        ' Offers 1 to 30 seconds. Setting Text below fires tsComboBox1_TextChanged, which writes
        ' the value back to the settings.
        For ii As Integer = 1 To 30
            tsComboBox1.Items.Add(ii)
        Next
        tsComboBox1.Text = SlideCycle

        ' For example, a three-image array has upper bound 2, so pKensu is 3 and every per-image
        ' array gets indexes 0 to 2.
        pKensu = srcImage.GetUpperBound(0) + 1                      ' 画像枚数のセット
        Call PictureBox1SetSub()                                    ' サムネール用PictureBox配列にセットする
        ReDim pCommentTbl(pKensu - 1)                               ' コメント[ exif.UserComment ]セット
        For ii As Integer = 0 To pKensu - 1
            PictureBox1(ii).Image = srcImage(ii)                    ' サムネール表示用画像配列にセットする
            ' Each image's EXIF user comment is kept by index; it becomes the thumbnail tooltip
            ' and the text under the main photo.
            Dim exif As New ExifInfo
            exif.GetExifInfo(srcImage(ii), "")
            pCommentTbl(ii) = exif.UserComment
            exif = Nothing
        Next

        curIndex = 0

        SlideFlag = False                                           ' スライドショーフラグオフ
        tsSlideStop.Enabled = False                                 ' スライドショー繰り返しのスイッチ
        tsComboBox1.Enabled = True                                  ' スライドショーの切り替え間隔設定（秒）
        Timer1.Enabled = False
        Timer2.Enabled = False
        ' Panel1, its shadows and the thumbnail panel stay hidden until Form1_Shown draws the
        ' first photo.
        Panel1.Visible = False
        Panel2.Visible = False                                      ' サムネール貼付パネル非表示
        PictureBox4.Visible = False
        PictureBox5.Visible = False
        ssLabel1.Text = ""                                          ' ステータスバー・テキストにヌル文字
        ssLabel2.Text = ""
        ssLabel3.Text = ""
        ssLabel4.Text = ""
        ssLabel5.Text = ""
        ssLabel16.Text = ""
        Label1.Text = ""                                            ' コメント枠にヌル文字
        tsLabel1.Text = ""                                          'ツールバー写真情報クリア
        tsLabel2.Text = ""
        tsLabel3.Text = ""
        tsLabel4.Text = ""
        tsLabel5.Text = ""
        tsLabel6.Text = ""

        'ピクチャーボックス６の初期化（移動防止）
        PictureBox6.Location = New Point(0, 0)
        ' PictureBox6 stays at the origin inside Panel1. StretchImage makes the image fill
        ' whatever size mainPhotoDrawSub gives the box, which is how the zoom is applied.
        PictureBox6.SizeMode = PictureBoxSizeMode.StretchImage      ' Stretchモード

        ' Same formula as in Form1_Resize. Panel2's height is subtracted even though Panel2 is
        ' still hidden, so the area already allows for the thumbnail strip.
        areaWidth = ClientRectangle.Width
        areaHeight = ClientRectangle.Height - StatusStrip1.Height - Label1.Height - Panel2.Height - ToolStrip1.Height
    End Sub


    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' LoadSw becomes True only at the end of Shown. Resize fires during Load, when Width and
        ' Height are restored, before orgImage and the thumbnails exist, and WinFitZoomHi needs
        ' orgImage. A minimized window has no area to fit, so the last fit is kept until it is
        ' restored.
        If LoadSw = False OrElse Me.WindowState = FormWindowState.Minimized Then Return

        areaWidth = ClientRectangle.Width
        areaHeight = ClientRectangle.Height - StatusStrip1.Height - Label1.Height - Panel2.Height - ToolStrip1.Height

        pZoom = WinFitZoomHi()                                      ' 現在のウィンドウサイズからズーム比率を求める
        ' Recentres the strip from Panel2's current width; thumbnail sizes come from
        ' ThumbsSizeSetSub and are not recomputed here.
        Call ThumbsPositioningSub()                                 ' サムネールの位置（全サムネールの枚数から）とサイズを求める
        ' No fade on resize, so a stream of resize events never starts Timer3.
        Call mainPhotoDrawSub(False)                                ' 主表示をウィンドウにフィットする
        Me.Invalidate()                                             ' リサイズ時にゴミがでないように、メソッドMe.Invalidate
    End Sub

    ' --------------------------------------------------------------------------
    '　ステータスバー ペイントイベント処理
    ' --------------------------------------------------------------------------
    Public Sub StatusStrip1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) _
        Handles StatusStrip1.Paint

        Dim ColorGrad As New Gradation
        ColorGrad.ControlGradation(StatusStrip1, e.Graphics, Drawing.Color.DarkGray, _
                                   Drawing.Color.WhiteSmoke, Drawing.SystemColors.Control, 3)
    End Sub

    ' --------------------------------------------------------------------------
    '　ツールストリップ ペイントイベント処理
    ' --------------------------------------------------------------------------
    Public Sub ToolStrip1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) _
        Handles ToolStrip1.Paint

        Dim ColorGrad As New Gradation
        ColorGrad.ControlGradation(ToolStrip1, e.Graphics, Drawing.Color.DarkGray, _
                                   Drawing.Color.WhiteSmoke, Drawing.SystemColors.Control, 3)
    End Sub

    Private Sub Form1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Sizing comes first because it sets ThumbsWidth, which the positioning step uses for
        ' centring. It needs the initial thumbnail box saved during Load.
        Call ThumbsSizeSetSub()                                     ' サムネールの大きさのセット（サムネール縦横幅）
        Call ThumbsPositioningSub()                                 ' サムネールの位置（全サムネールの枚数から）とサイズを求める

        Panel2.AutoScrollMargin = New System.Drawing.Size(20, 0)    '現物表示が表示されても
        Panel2.ScrollControlIntoView(PictureBox1(curIndex))         '選択サムネイルが表示されるように
        ' Must precede WinFitZoomHi, which reads orgImage's size.
        orgImage = srcImage(curIndex)                               ' 表示中の原画セット
        pZoom = WinFitZoomHi()                                      ' ズーム比率セット
        Call mainPhotoDrawSub(True)                                 ' 主表示セット
        Panel2.Visible = True                                       ' サムネール貼付パネル表示
        PictureBox6.Focus()                                         '　主表示にフォーカスを移す　マウスホイール操作するために
        ' Set last, so Resize does nothing until the first photo and thumbnails are in place.
        LoadSw = True
    End Sub

    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        'ウィンドウ情報の保存
        If Me.WindowState = FormWindowState.Normal Then
            ' Size and position are saved only from the normal state. Closing while maximized
            ' therefore keeps the earlier normal bounds for the next restore, while the state
            ' itself is always saved.
            SaveRegInfo("PhotoEnlargeView", "windowWidth", CStr(Me.Width))
            SaveRegInfo("PhotoEnlargeView", "windowHeight", CStr(Me.Height))
            SaveRegInfo("PhotoEnlargeView", "windowLeft", CStr(Me.Left))
            SaveRegInfo("PhotoEnlargeView", "windowTop", CStr(Me.Top))
        End If
        SaveRegInfo("PhotoEnlargeView", "WindowState", CStr(Me.WindowState))
        ' Both slideshow timers are stopped here, so neither ticks while the form closes.
        Timer1.Enabled = False
        Timer2.Enabled = False
    End Sub

    Private Sub PictureBox6_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.MouseEnter
        PictureBox6.Focus()                                         '　主表示にフォーカスを移す　マウスホイール操作するために
    End Sub
    Private Sub Panel2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel2.MouseEnter
        Panel2.Focus()                                              '　サムネールパネルにフォーカスを移す　マウスホイール操作するために
    End Sub

    ' マウスホイールによるズーム倍率設定 
    Private Sub PictureBox6_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox6.MouseWheel
        ' 　小数点以下は無視、上げる場合を正、下げる場合を負
        Dim setZoomWheel As Integer = CInt(Int(e.Delta / 120))
        ' One notch gives a step of 1 percent. Int rounds down, so a delta of 240 gives 2, 60
        ' gives 0 and -60 gives -1.
        Call doSmallLargeSub(setZoomWheel)
    End Sub

    ' ESCキーの割当て
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
                Exit Sub
        End Select
    End Sub

    ' ツールバーのクリック処理
    Private Sub ToolStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked
        Select Case e.ClickedItem.Name
            Case "tsExit"
                Me.Close()
            Case "tsToSmall"
                Call doSmallLargeSub(-5)                            ' 5%縮小する
            Case "tsToLarge"
                Call doSmallLargeSub(+5)                            ' 5%拡大する
            Case "tsToOriginal"
                Call doOriginalSub()                                ' 原画サイズに戻す
            Case "tsToWinSize"
                Call doFitSub()                                     ' ウィンドウサイズに合わせる
            Case "tsBack"
                Call doBackNextSub(1)                               ' 前の写真に戻る
            Case "tsNext"
                Call doBackNextSub(2)                               ' 次の写真に進む
            Case "tsSlide"
                Call doSlideSub()                                   ' スライドショーの開始と停止を指示する
            Case "tsSlideStop"
                ' Both timers take the inverse of Timer2's state before the toggle, so they stay
                ' in step: running becomes paused and paused becomes running.
                Timer1.Enabled() = Not Timer2.Enabled()
                Timer2.Enabled() = Not Timer2.Enabled()             ' Timer1＆2の一時停止と再開を切り替える
                tsComboBox1.Enabled = True
                ' While running, the button offers to pause; while paused, it offers to resume.
                tsSlideStop.ToolTipText = IIf(Timer2.Enabled, "一時停止", "再開")
                ' Overrides the line above. The interval can be changed only while paused, and
                ' tsSlide, which stops the show, is available only while it runs.
                tsComboBox1.Enabled() = Not Timer2.Enabled()
                tsSlide.Enabled() = Timer2.Enabled()
                If Timer2.Enabled = True Then
                    ' On resume, the first photo change waits only for the seconds left. With
                    ' SlideCycle 5, paused at mCtr 3, the interval becomes 2000 ms; with none left
                    ' (the cycle lowered while paused), 1000 ms. Timer1_Tick restores the full
                    ' interval.
                    Timer1.Interval = Math.Max(SlideCycle - mCtr, 1) * 1000    ' 1秒刻みの処理を秒遅れで設定
                End If
        End Select
    End Sub                                                         ' ツールバーのクリック処理 End

    ' ズームイン・ズームアウト処理
    Private Sub doSmallLargeSub(ByVal kizami As Integer)
        Dim setZoom As Integer = pZoom
        ' Zoom is kept between 10 and 300 percent. For example, pZoom 12 with -5 gives 10. A step
        ' of 0, as from a wheel turned less than a notch, leaves it as it is.
        Select Case kizami
            Case Is < 0                                         ' ズームアウト
                setZoom = pZoom + kizami
                If setZoom < 10 Then setZoom = 10
            Case Is > 0                                         ' ズームイン
                setZoom = pZoom + kizami
                If setZoom > 300 Then setZoom = 300
        End Select
        ' Nothing is redrawn when the clamp leaves the zoom unchanged, for example pressing larger
        ' at 300.
        If pZoom = setZoom Then Exit Sub
        pZoom = setZoom                                         ' ズーム倍率を記憶させる
        Call mainPhotoDrawSub(False)                            ' 主表示をセット
    End Sub                                                     ' ズーム設定処理 End

    ' オリジナルサイズにする処理
    Private Sub doOriginalSub()
        ' At 100 the box is exactly orgImage's pixel size. Anything larger than the area is
        ' reached through Panel1's scrolling.
        pZoom = 100                                             ' ズーム100%
        Call mainPhotoDrawSub(False)                            ' 主表示をセット
    End Sub

    ' ウィンドウフィット処理
    Private Sub doFitSub()
        pZoom = WinFitZoomHi()                                  ' ウィンドウにフィットするようにズームの自動指示
        Call mainPhotoDrawSub(False)                            ' 主表示をセット
    End Sub

    ' 戻る・次へ処理
    Private Sub doBackNextSub(ByRef Index As Integer)
        ' 1 steps back and 2 steps forward; any other value changes nothing. With pKensu 5, back
        ' from 0 gives 4 and next from 4 gives 0. With a single image the index stays 0 and
        ' nothing is redrawn.
        Dim oldIndex As Integer = curIndex                      ' 古いindex
        Select Case Index
            Case 1
                curIndex -= 1                                   ' indexアウト処理
                If curIndex < 0 Then curIndex = pKensu - 1
            Case 2
                curIndex += 1
                If curIndex > pKensu - 1 Then curIndex = 0      ' indexイン処理
        End Select
        ' A photo change refits the zoom, fades the photo in and moves the frame border from the
        ' old thumbnail to the new one.
        If curIndex <> oldIndex Then
            orgImage = srcImage(curIndex)                       ' 表示中の原画セット
            pZoom = WinFitZoomHi()                              ' ズーム比率セット
            Call mainPhotoDrawSub(True)                         ' 主表示セット
            Panel2.ScrollControlIntoView(PictureBox1(curIndex)) ' 選択サムネイルが表示されるように
            PictureBox1(oldIndex).BorderStyle = BorderStyle.None
            PictureBox1(curIndex).BorderStyle = BorderStyle.FixedSingle
        End If

    End Sub

    ' スライド処理
    Private Sub doSlideSub()
        ' The same call starts and stops the show. While it runs, the zoom and navigation buttons
        ' and the thumbnail clicks are disabled.
        SlideFlag = Not SlideFlag

        tsToSmall.Enabled = Not SlideFlag                           ' ツールバーボタン有効化（スライドショー反転）
        tsToLarge.Enabled = Not SlideFlag
        tsToOriginal.Enabled = Not SlideFlag
        tsToWinSize.Enabled = Not SlideFlag
        tsBack.Enabled = Not SlideFlag
        tsNext.Enabled = Not SlideFlag
        For ii As Integer = 0 To pKensu - 1                         ' サムネールクリック有効化（スライドショー反転）
            PictureBox1(ii).Enabled = Not SlideFlag
        Next

        If SlideFlag = False Then                                   ' スライドショーフラグがオフなら
            ' Timer2 alternates the icon each second, so stopping puts the still icon back.
            tsSlide.Image = My.Resources.vCamera1_16
            tsSlide.ToolTipText = "スライドショー開始"
            ssLabel16.Text = ""
            Timer1.Enabled = False
            Timer2.Enabled = False
        Else                                                        ' スライドショーフラグがオンなら
            ' Timer1 changes the photo once per cycle. Timer2 ticks each second for the countdown,
            ' starting from mCtr 0.
            Timer1.Interval = CInt(SlideCycle * 1000)
            Timer2.Interval = 1000
            tsSlide.ToolTipText = "スライドショー停止"
            mCtr = 0
            ssLabel16.Text = "残り" & SlideCycle & "秒"
            Timer1.Enabled = True
            Timer2.Enabled = True
        End If

        ' Pause and resume are possible only while a show is running.
        tsSlideStop.Enabled = SlideFlag                             ' スライドショー繰り返しのスイッチセット
        tsSlideStop.ToolTipText = IIf(SlideFlag, "一時停止", "")

        tsComboBox1.Enabled = Not SlideFlag                         ' スライドショーの切り替え間隔設定（秒）
    End Sub

    ' 自動スライド処理――――――――――――――――――――――――――――――――――――――――
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Advances with wraparound, like next in doBackNextSub, and moves the thumbnail border
        ' along.
        PictureBox1(curIndex).BorderStyle = BorderStyle.None    ' 古
        curIndex = curIndex + 1                                 ' indexアウト処理
        If curIndex > pKensu - 1 Then curIndex = 0

        orgImage = srcImage(curIndex)                           ' 表示中の原画セット
        pZoom = WinFitZoomHi()                                  ' 現在のウィンドウサイズからズーム比率を求める
        Call mainPhotoDrawSub(True)                             ' 主表示セット　Photo()　をウィンドウサイズにPictureBox6にフィットする

        Panel2.ScrollControlIntoView(PictureBox1(curIndex))     ' 選択サムネイルが表示されるように
        PictureBox1(curIndex).BorderStyle = BorderStyle.FixedSingle
        ' Restores the full cycle after a resume that shortened the first interval.
        Timer1.Interval = SlideCycle * 1000
        ' Turning Timer2 off and on again restarts its one-second count, so the countdown lines up
        ' with the photo change.
        Timer2.Enabled = False
        tsSlide.Image = My.Resources.vCamera1_16
        Timer2.Enabled = True
        ' Set after mainPhotoDrawSub, which clears ssLabel16.
        ssLabel16.Text = "残り" & SlideCycle & "秒"
        mCtr = 0
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' With SlideCycle 5, the first tick shows 4 seconds left. The icon shows vCamera3_16 on
        ' odd counts and vCamera1_16 on even ones.
        mCtr = mCtr + 1
        ssLabel16.Text = "残り" & SlideCycle - mCtr & "秒"
        tsSlide.Image = IIf(mCtr Mod 2 = 0, My.Resources.vCamera1_16, My.Resources.vCamera3_16)
    End Sub

    Private Sub tsComboBox1_TextChanged(sender As Object, e As EventArgs) Handles tsComboBox1.TextChanged
        ' Text that is not a number, or is below 1 (for example "abc" or "0"), is ignored and
        ' keeps the previous cycle.
        If Not IsNumeric(tsComboBox1.Text) OrElse CDbl(tsComboBox1.Text) < 1 Then Exit Sub
        ' The text is converted to Integer on assignment and saved right away, so the choice
        ' persists to the next session.
        SlideCycle = tsComboBox1.Text
        SaveRegInfo("PhotoEnlargeView", "SlideCycle", CStr(SlideCycle))
    End Sub

    ' サムネールのクリック処理
    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Shared by every thumbnail. The index comes from the three-digit suffix of the control
        ' name, for example PictureBox1_012 gives 12.
        PictureBox1(curIndex).BorderStyle = BorderStyle.None    ' 古いIndexのBorderStyleをクリア
        curIndex = CInt(Strings.Right(sender.name, 3))          ' indexセット
        orgImage = srcImage(curIndex)                           ' 表示中の原画セット
        pZoom = WinFitZoomHi()                                  ' ズーム比率セット
        Call mainPhotoDrawSub(True)                             ' 主表示セット　Photo()　をウィンドウサイズにPictureBox6にフィットする
        CType(sender, PictureBox).BorderStyle = BorderStyle.FixedSingle ' サムネールの太枠設定
        Panel2.ScrollControlIntoView(PictureBox1(curIndex))     ' 選択サムネイルが表示されるように
    End Sub

    ' マウスホバリング処理
    Private Sub PictureBox1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Passes the hovered thumbnail and 0.7 to Md菜園写真.PicAlphaDispSub. MouseLeave below puts
        ' the srcImage entry back as its Image.
        Md菜園写真.PicAlphaDispSub(CType(sender, PictureBox), 0.7)  ' 写真のアルファブレンディング
    End Sub
    Private Sub PictureBox1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Reads the same three-digit name suffix as the click handler.
        Dim n As Integer = CInt(Strings.Right(sender.name, 3))
        CType(sender, PictureBox).Image = srcImage(n)           '写真オリジナルに戻す(下の写真表示の大きさに依存するので注意
        ' ホバリング表示は下のサムネールPictureBox大きさに依存
    End Sub

    ' サムネールを貼り付けるPictureBoxをセットプロシジャ
    ' All サムネール用PictureBox1 /　サムネールの下部太枠用PictureBox3　/　サムネールの右側太枠用PictureBox2
    Private Sub PictureBox1SetSub()
        ' Slot 0 reuses the controls laid out in the designer. The others are created by copying
        ' slot 0's size, mode, border and cursor, then added to Panel2.
        ReDim PictureBox1(pKensu - 1)
        ReDim PictureBox2(pKensu - 1)
        ReDim PictureBox3(pKensu - 1)
        For ii As Integer = 0 To pKensu - 1
            If ii = 0 Then
                ' The designed box's size and top are saved before any resizing. ThumbsSizeSetSub
                ' uses them as the bounding box and ThumbsPositioningSub as the top reference.
                PictureBox1IniWidth = PictureBox1_000.Width         ' 初期サムネール横幅保存
                PictureBox1IniHeight = PictureBox1_000.Height       ' 初期サムネール縦幅保存
                PictureBox1IniTop = PictureBox1_000.Top             ' 初期サムネール上端位置保存
                PictureBox1(0) = PictureBox1_000                    ' 一枚目はデザイン済
            Else
                PictureBox1(ii) = New PictureBox                    ' ２枚目以降追加
                ' The zero-padded index in the name is what the click and MouseLeave handlers read
                ' back.
                PictureBox1(ii).Name = "PictureBox1_" & ii.ToString("000")
                PictureBox1(ii).Size = New Size(PictureBox1(0).Width, PictureBox1(0).Height)
                PictureBox1(ii).SizeMode = PictureBox1(0).SizeMode
                PictureBox1(ii).BorderStyle = PictureBox1(0).BorderStyle
                PictureBox1(ii).Cursor = PictureBox1(0).Cursor
                Panel2.Controls.Add(PictureBox1(ii))
            End If
            ' These handlers have no Handles clause, so each thumbnail, including the designed
            ' one, is wired here.
            AddHandler PictureBox1(ii).Click, AddressOf PictureBox1_Click
            AddHandler PictureBox1(ii).MouseEnter, AddressOf PictureBox1_MouseEnter
            AddHandler PictureBox1(ii).MouseLeave, AddressOf PictureBox1_MouseLeave
        Next
        ' The new shadow strips share the designed strips' background images. Their place and size
        ' are set in ThumbsPositioningSub.
        PictureBox2(0) = PictureBox2_000                            ' サムネールの右側太枠
        PictureBox3(0) = PictureBox3_000                            ' サムネールの下側太枠
        For ii As Integer = 1 To pKensu - 1                         ' PictureBox1(0)　は済
            PictureBox2(ii) = New PictureBox                        ' ２枚目以降追加
            PictureBox3(ii) = New PictureBox
            PictureBox2(ii).BackgroundImage = PictureBox2(0).BackgroundImage
            PictureBox3(ii).BackgroundImage = PictureBox3(0).BackgroundImage
            Panel2.Controls.Add(PictureBox2(ii))
            Panel2.Controls.Add(PictureBox3(ii))
        Next
    End Sub

    ' サムネール縦横幅をセットプロシジャ（縦横比固定）
    Private Sub ThumbsSizeSetSub()
        ' Each image is fitted into the saved initial box, then its resulting width is added to
        ' ThumbsWidth.
        ThumbsWidth = 0                                             ' サムネールの占有横幅クリア
        For ii As Integer = 0 To pKensu - 1
            Try
                Dim sizeFit As New PhotoSizeFit
                sizeFit.PhotoSizeFit(srcImage(ii), PictureBox1(ii), PictureBox1IniWidth, PictureBox1IniHeight)
                PictureBox1(ii).Image = srcImage(ii)                    ' サムネール表示用画像配列にセットする
                ToolTip1.SetToolTip(PictureBox1(ii), pCommentTbl(ii))   ' サムネールコメントセット
                ThumbsWidth = ThumbsWidth + PictureBox1(ii).Width       ' サムネールの占有横幅
            Catch ex As Exception
                ' A failing image gets a message box and the loop carries on. Its width is not
                ' added to ThumbsWidth.
                MsgBox("サムネール表示ができない写真が存在しました。" & srcImage(ii).Tag & vbCrLf & vbCrLf & ex.ToString, vbExclamation + vbOKOnly, "徒然MyGarden.NX")
            End Try
            ' Lets the form repaint and respond between images while a long set is processed.
            Application.DoEvents()
        Next
        ' Frames the current thumbnail, index 0 at first show.
        PictureBox1(curIndex).BorderStyle = BorderStyle.FixedSingle        ' サムネールの太枠設定
    End Sub

    ' サムネール位置設定　Thumbをcenteringにする
    Private Sub ThumbsPositioningSub()
        Dim DeltaLeft As Integer                                    ' サムネールの左端位置(Panel2に対するオフセット値)
        For ii As Integer = 0 To pKensu - 1
            If ii = 0 Then                                          ' サムネールの左端位置(Panel2に対するオフセット値)
                ' For example, Panel2 800 wide, ThumbsWidth 500 and four thumbnails (three gaps of
                ' 6, so 18) give (800 - 500 - 18) / 2 = 141. A strip wider than the panel starts
                ' at 8 and is reached by scrolling.
                DeltaLeft = (Panel2.Width - ThumbsWidth - (pKensu - 1) * 6) / 2
                PictureBox1(0).Left = IIf(DeltaLeft <= 0, 8, DeltaLeft)
            Else                                                    ' サムネールの左端位置
                PictureBox1(ii).Left = PictureBox1(ii - 1).Right + 6
            End If
            ' Shorter thumbnails are lowered by a sixth of the difference: an initial height of
            ' 120 and a thumbnail of 90 give the initial top plus 5.
            PictureBox1(ii).Top = PictureBox1IniTop + (PictureBox1IniHeight - PictureBox1(ii).Height) / 6
            PictureBox1(ii).Visible = True
        Next
        For ii As Integer = 0 To pKensu - 1
            PictureBox2(ii).Visible = True
            ' Each shadow sits at the thumbnail's right or bottom edge, shifted 2 pixels along it.
            ' Its thickness is scaled by perDPIX or perDPIY.
            PictureBox2(ii).Location = New Point(PictureBox1(ii).Right, PictureBox1(ii).Top + 2)
            PictureBox2(ii).Size = New Size(5 * perDPIX, PictureBox1(ii).Height)        ' PictureBox2原画の大きさに依存

            PictureBox3(ii).Visible = True
            PictureBox3(ii).Location = New Point(PictureBox1(ii).Left + 2, PictureBox1(ii).Bottom)
            PictureBox3(ii).Size = New Size(PictureBox1(ii).Width - 2 * perDPIX, 5 * perDPIY)      ' PictureBox3原画の大きさに依存
        Next
    End Sub

    ' ウィンドウをフィットする倍率を返す「関数」________________________________
    Private Function WinFitZoomHi() As Integer
        ' n and m are the zoom percentages that fit the height and the width, each capped at 100,
        ' so small photos are never enlarged. Int truncates, so the result never overflows the
        ' area.
        Dim n As Integer = IIf(areaHeight < orgImage.Height, Int(areaHeight * 100 / orgImage.Height), 100)
        Dim m As Integer = IIf(areaWidth < orgImage.Width, Int(areaWidth * 100 / orgImage.Width), 100)
        ' The smaller ratio wins. With an area 600 high and 800 wide, a photo 3000 high and 1000
        ' wide gives n 20 and m 80, so 20.
        WinFitZoomHi = IIf(n < m, n, m)
    End Function

    ' ---------------------------------------------------------------
    '　写真の表示のセットプロシジャ
    '   orgImageとズーム率からPictureBox6の大きさ、サムネールとステータスバーの値とラベルにテキストをセット
    ' ---------------------------------------------------------------
    Private Sub mainPhotoDrawSub(ByVal fadeSw As Boolean)

        ' Panel1 stays hidden while it is resized and moved and is shown again once the image is
        ' set.
        Panel1.Visible = False

        ' A new Bitmap gives PictureBox6 its own copy, so the displayed image is never the entry
        ' held in srcImage. Unlike a Clone of a JPEG, Mono also draws it at its own size.
        tmpImgData = New Bitmap(orgImage)                                   'コピーで書換防止
        PictureBox6.Image = Nothing                                         'セットする前にメモリ解放

        ' For example, a 4000 by 3000 photo at zoom 20 gives an 800 by 600 box.
        PictureBox6.Size = New Size(tmpImgData.Width * (pZoom / 100), _
                                    tmpImgData.Height * (pZoom / 100))
        ' Panel1 is capped at the area. A larger box is reached through Panel1's scroll bars,
        ' which the drag handlers below move.
        Panel1.Width = IIf(PictureBox6.Width < areaWidth, PictureBox6.Width, areaWidth)
        Panel1.Height = IIf(PictureBox6.Height < areaHeight, PictureBox6.Height, areaHeight)
        ' Centres Panel1 in the area below the status strip. An area 1000 wide and a panel 800
        ' wide give a left of 100.
        Panel1.Location = New Point((areaWidth - Panel1.Width) / 2, _
                                    (areaHeight - Panel1.Height) / 2 + StatusStrip1.Bottom)

        ' PictureBox4 and PictureBox5 form the right and bottom shadow of Panel1, placed the same
        ' way as the thumbnail shadows.
        PictureBox4.Visible = True                              ' 影付きのパネル Panel1 View
        PictureBox4.Location = New Point(Panel1.Right, Panel1.Top + 2)
        PictureBox4.Size = New Size(5 * perDPIX, Panel1.Height)           ' 右側
        PictureBox5.Visible = True
        PictureBox5.Location = New Point(Panel1.Left + 2, Panel1.Bottom)
        PictureBox5.Size = New Size(Panel1.Width - 2 * perDPIX, 5 * perDPIY)            ' 下側

        ' With fadeSw True this only starts Timer3, and the fade finishes after this method has
        ' returned.
        PhotoDispSub(fadeSw)                                                ' 写真の表示をフェードで

        Panel1.Visible = True

        ' ステータスバー・テキスト
        ssLabel1.Text = "実サイズ:" & orgImage.Width & "×" & orgImage.Height & "pixel"
        ssLabel2.Text = "表示サイズ:" & PictureBox6.Width & "×" & PictureBox6.Height & "pixel"
        ssLabel3.Text = "ズーム比:" & Int(pZoom) & "%"
        ' Cleared on every draw; Timer1_Tick sets the countdown again afterwards.
        ssLabel16.Text = ""
        ssLabel4.Text = "ファイル名:" & srcImage(curIndex).Tag
        ssLabel5.Text = "枚数:" & curIndex + 1 & "/" & pKensu

        Label1.Text = pCommentTbl(curIndex)                     '　コメント転記
        Label1.Top = Panel1.Bottom + 2 * perDPIY                ' コメント枠

        ' Only outside a running slideshow. tsToLarge is off at 300 and tsToSmall at 10 or below,
        ' matching the limits in doSmallLargeSub.
        If Timer1.Enabled = False Then
            tsToLarge.Enabled = IIf(pZoom < 300, True, False)
            tsToSmall.Enabled = IIf(pZoom > 10, True, False)
        End If

        tsLabel1.Text = ""
        tsLabel2.Text = ""
        tsLabel3.Text = ""
        tsLabel4.Text = ""
        tsLabel5.Text = ""
        tsLabel6.Text = ""

        ' EXIF is read again for the current photo on every draw, and each toolbar label is filled
        ' only when its field is not empty.
        Dim exInfo As New ExifInfo
        exInfo.GetExifInfo(orgImage, "")
        If exInfo.DateTimeOriginal <> "" Then
            ' For a value in the EXIF form YYYY:MM:DD hh:mm:ss, the seconds are dropped and the
            ' colons at positions 5 and 8 become slashes, giving YYYY/MM/DD hh:mm.
            Dim tDateTime As String = exInfo.DateTimeOriginal.Substring(0, exInfo.DateTimeOriginal.Length - 3)
            Mid(tDateTime, 5, 1) = "/"
            Mid(tDateTime, 8, 1) = "/"
            tsLabel1.Text = "撮影日時：" & tDateTime
        End If
        If exInfo.CameraType <> "" Then tsLabel2.Text = "カメラ：" & exInfo.CameraType
        If exInfo.Exposure <> "" Then tsLabel3.Text = "露出：" & exInfo.Exposure
        If exInfo.FNumber <> "" Then tsLabel4.Text = "F値：" & exInfo.FNumber
        If exInfo.ISOSpeedRate <> "" Then tsLabel5.Text = "ISO感度：" & exInfo.ISOSpeedRate
        ' An exposure bias of "0" is shown as none rather than as a number.
        If exInfo.ExposureBias <> "" Then tsLabel6.Text = "露出補正：" & IIf(exInfo.ExposureBias = "0", "無し", exInfo.ExposureBias)
        exInfo = Nothing

    End Sub

    ' 写真の表示　fadeSwがFalseなら単純代入
    Public Sub PhotoDispSub(ByVal fadeSw As Boolean)
        ' Without a fade, the full-size copy is assigned at once and PictureBox6 stretches it.
        If fadeSw = False Then
            PictureBox6.Image = tmpImgData
            Exit Sub
        End If
        ' Frames are drawn from a copy already scaled to the box, so each tick blends a bitmap of
        ' the final display size.
        tmpImgData2 = New Bitmap(tmpImgData, PictureBox6.Width, PictureBox6.Height)
        fadeBmp = New Bitmap(tmpImgData2.Width, tmpImgData2.Height)
        fadeGr = PictureBox6.CreateGraphics()                       ' Graphicsオブジェクトを取得する

        Timer3.Interval = 20
        Timer3.Enabled = True
        ' Opacity runs 50, 53, and so on up to 98, which is 17 frames 20 ms apart, about a third
        ' of a second, before the last tick sets the image.
        fadeCt1 = 50
    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If fadeCt1 < 100 Then
            Call PhotoFadedInOutEngineSub(tmpImgData2, PictureBox6, fadeCt1 * 0.01F)
            fadeCt1 += 3
        Else
            ' Frames drawn through CreateGraphics are not kept on repaint. Assigning the image
            ' makes the final picture persist.
            PictureBox6.Image = tmpImgData

            Timer3.Enabled = False
            ' Both are released only when the fade ends, so a new fade started mid-way replaces
            ' them before this point.
            fadeBmp.Dispose()
            fadeGr.Dispose()
        End If
    End Sub

    Public Sub PhotoFadedInOutEngineSub(ByVal Img As Image, ByVal picBox As PictureBox, ByVal alpha As Single)
        'フェードアウト用のビットマップを準備する
        Dim g2 As Graphics = Graphics.FromImage(fadeBmp)
        ' Each frame starts from the control colour, so lower alpha shows more of that background
        ' through the photo.
        g2.Clear(SystemColors.Control)                              ' ビットマップを背景色で塗りつぶす
        'ColorMatrixを作成する。パラメータにはアルファ値を指定する
        Dim cm As New Imaging.ColorMatrix()
        cm.Matrix00 = 1
        cm.Matrix11 = 1
        cm.Matrix22 = 1
        ' Identity matrix except for alpha, which scales only the opacity and leaves the colours
        ' unchanged.
        cm.Matrix33 = alpha
        cm.Matrix44 = 1
        'ImageAttributesを作成する
        Dim ia As New Imaging.ImageAttributes()
        'ColorMatrixを設定する
        ia.SetColorMatrix(cm)
        'ImageAttributesを使用して描画
        g2.DrawImage(Img, New Rectangle(0, 0, picBox.Width, picBox.Height), 0, 0, _
            Img.Width, Img.Height, GraphicsUnit.Pixel, ia)
        'フェードアウト用ビットマップを表示
        fadeGr.DrawImage(fadeBmp, 0, 0)
        'リソースを解放する
        cm = Nothing
        ' The ImageAttributes and the buffer's Graphics are disposed each frame; fadeBmp and
        ' fadeGr live for the whole fade.
        ia.Dispose()
        g2.Dispose()
    End Sub

    ' PictureBox6のマウスドラッグ用
    Private Sub PictureBox6_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox6.MouseDown
        '左プレスじゃなかったら抜ける
        If (e.Button And MouseButtons.Left) <> MouseButtons.Left Then
            Exit Sub
        End If
        ' A drag starts only when Panel1 can scroll, that is when the photo is larger than the
        ' area.
        If Panel1.VerticalScroll.Visible = False AndAlso Panel1.HorizontalScroll.Visible = False Then
            Exit Sub
        End If
        ' Converted through screen coordinates into Panel1's, because PictureBox6 itself moves
        ' while Panel1 scrolls, and its own coordinates would drift under the pointer.
        mStartPoint = Panel1.PointToClient(PictureBox6.PointToScreen(New Point(e.X, e.Y)))
        verticalTop = Panel1.VerticalScroll.Value
        horizontalTop = Panel1.HorizontalScroll.Value
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub PictureBox6_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox6.MouseMove
        ' Detached while it runs and reattached at SKIP, so DoEvents below cannot re-enter this
        ' handler with a queued move.
        RemoveHandler PictureBox6.MouseMove, AddressOf PictureBox6_MouseMove
        '左プレスじゃなかったら抜ける
        If (e.Button And MouseButtons.Left) <> MouseButtons.Left Then
            GoTo SKIP
        End If
        ' No drag is in progress after MouseUp, or when MouseDown returned early.
        If mStartPoint = Nothing Then
            GoTo SKIP
        End If
        Dim dx As Integer
        Dim dy As Integer
        ' The scroll value moves opposite to the pointer, so the photo follows the hand. For
        ' example, with verticalTop 200 and the pointer 30 pixels lower, dy is 170. Negative
        ' results and results past the scroll range are not applied.
        dy = verticalTop - (Panel1.PointToClient(PictureBox6.PointToScreen(New Point(e.X, e.Y))).Y - mStartPoint.Y)
        If Panel1.VerticalScroll.Visible = True AndAlso dy >= 0 AndAlso dy <= Panel1.VerticalScroll.Maximum Then
            Panel1.VerticalScroll.Value = dy
        End If
        ' Same as dy along the horizontal axis, bounded by the horizontal scroll range.
        dx = horizontalTop - (Panel1.PointToClient(PictureBox6.PointToScreen(New Point(e.X, e.Y))).X - mStartPoint.X)
        If Panel1.HorizontalScroll.Visible = True AndAlso dx >= 0 AndAlso dx <= Panel1.HorizontalScroll.Maximum Then
            Panel1.HorizontalScroll.Value = dx
        End If
        ' Lets Panel1 repaint at the new scroll position while the button is still held.
        Application.DoEvents()
SKIP:
        ' Every path, including the early exits, reaches this line, so the handler is always
        ' reattached.
        AddHandler PictureBox6.MouseMove, AddressOf PictureBox6_MouseMove
    End Sub
    Private Sub PictureBox6_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox6.MouseUp
        Me.Cursor = Cursors.Default
        ' Clearing the point stops further moves from scrolling until the next left press.
        mStartPoint = Nothing
    End Sub
End Class
