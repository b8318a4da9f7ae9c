' Lets the user drag a crop rectangle over a scaled preview of a photo, adjust its edges or
' corners, and cut that region out of the working image at full resolution. The caller sets
' imageLink before the form loads, which fills srcImage; Load copies it into curImage; after
' closing, imageLink returns the cropped curImage and updateLink reports whether a crop was kept.
' The selection lives in x1, y1, x2, y2 as PictureBox1 client coordinates, with x1 = -1 meaning
' none, and MouseDown, MouseMove and MouseUp steer it through rectExistSw, MouseState and
' borderPos. Every display reset runs PhotoFitAndLocationSub first and then TrimmingInitSub,
' because the selection is in display pixels that a re-fit invalidates.
Imports TALNOREL_ClassLibrary
Public Class frmTrimming
    ''' <summary>
    ''' Set True after each crop and cleared by tsOriginal or by a confirmed exit; the caller reads
    ''' it through updateLink after the form closes.
    ''' </summary>
    Private UpdateFlag As Boolean               ' データエントリフラグ
    ''' <summary>
    ''' Written only by the imageLink setter; read to restore the photo with tsOriginal and to show
    ''' the original size in the status bar.
    ''' </summary>
    Private srcImage As Image                   ' 原画
    ''' <summary>
    ''' Replaced by a new bitmap on every crop, so repeated crops work on the result of the previous
    ''' one.
    ''' </summary>
    Private curImage As Image                   ' 作業画像
    ''' <summary>
    ''' Set True in Shown, so Resize events raised while the form is still being created do not lay
    ''' out the picture.
    ''' </summary>
    Private loadSw As Boolean = False           ' 初期化完了スイッチ
    Private MouseState As Boolean = False       ' マウス押下状態
    Private rectExistSw As Boolean = False      ' トリミング矩形存在スイッチ
    ''' <summary>
    ''' 0 means no edge is under the cursor, 1 to 4 are the top, right, bottom and left edges, and 5
    ''' to 8 are the top-left, top-right, bottom-right and bottom-left corners.
    ''' </summary>
    Private borderPos As Integer = 0            ' トリミング矩形状態
    ''' <summary>
    ''' A value of -1 in x1 marks that no selection exists; MouseMove ignores events and Paint draws
    ''' nothing until a press sets it.
    ''' </summary>
    Private x1 As Integer = -1                  ' 矩形座標
    Private y1 As Integer = -1
    Private x2 As Integer = -1
    Private y2 As Integer = -1
    ''' <summary>
    ''' Whole-number percentage of the display width to the photo width; it is used to scale
    ''' the display.
    ''' </summary>
    Private Zooms As Integer = 100              ' 原画に対するズーム率

    '　プロパティ定義
    '       更新フラグ
    Public ReadOnly Property updateLink As Boolean
        Get
            updateLink = UpdateFlag
        End Get
    End Property
    '       対象イメージ
    Public Property imageLink As Image
        Get
            ' The getter returns curImage while the setter stores into srcImage, so a value set
            ' after Load is not shown until tsOriginal copies it across.
            imageLink = curImage
        End Get
        Set(value As Image)
            srcImage = value
        End Set
    End Property


    ' フォームロード手続
    Private Sub frmTrimming_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' 初期設定
        curImage = srcImage
        UpdateFlag = False
        ssLabel1.Text = ""
        ssLabel2.Text = ""
        ssLabel3.Text = ""
        ssLabel4.Text = ""
        ssLabel5.Text = ""
        ssLabel6.Text = ""
        ' TrimmingInitSub, called below, disables tsSave again, so the save button starts disabled
        ' until a crop is made.
        tsSave.Enabled = True
        ' 写真表示サブルーチン
        PhotoFitAndLocationSub()
        ' トリミング初期化サブルーチン
        TrimmingInitSub()
        ' ツールチップの表示スイッチ
        ToolTip1.Active = Not CBool(GetSetting("TALNOREL_Diary.NP", "Startup", "BaloonTip", CStr(False)))

    End Sub

    ' フォームサイズ変更手続
    Private Sub frmTrimming_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        ' A resize re-fits the photo and also discards any selection, since its coordinates belong
        ' to the old display size.
        If loadSw Then
            ' 写真表示サブルーチン
            PhotoFitAndLocationSub()
            ' トリミング初期化サブルーチン
            TrimmingInitSub()
        End If
    End Sub

    ' ピクチャ再描画
    Private Sub PictureBox1_Paint(sender As Object, e As PaintEventArgs) Handles PictureBox1.Paint
        '  枠の上下左右の座標・幅高さ配置がある場合
        If (x1 >= 0) And (x2 > x1) And (y2 > y1) Then
            ' 枠線描画
            Dim p As New Pen(Color.Yellow, 2)
            ' Drawn only when x1 is set and the box has positive width and height, so while
            ' dragging up or left nothing is drawn.
            e.Graphics.DrawRectangle(p, New Rectangle(x1, y1, x2 - x1, y2 - y1))
            ' 枠外側塗りつぶし
            Dim b As New SolidBrush(Color.FromArgb(100, 200, 200, 100))
            ' 左部
            If (x1 > 0) Then
                ' Left and right strips span the full height and the top and bottom strips only
                ' span x1 to x2, so the shading does not overlap; for a 200-wide box with x1 = 40
                ' and x2 = 120, the strips cover 0–40 and 120–200.
                e.Graphics.FillRectangle(b, 0, 0, x1, PictureBox1.Height)
            End If
            ' 上部
            If (y1 > 0) Then
                e.Graphics.FillRectangle(b, x1, 0, x2 - x1, y1)
            End If
            ' 下部
            If (y2 < PictureBox1.Height) Then
                e.Graphics.FillRectangle(b, x1, y2, x2 - x1, PictureBox1.Height - y2)
            End If
            ' 右部
            If (x2 < PictureBox1.Width) Then
                e.Graphics.FillRectangle(b, x2, 0, PictureBox1.Width - x2, PictureBox1.Height)
            End If
            b.Dispose()
            p.Dispose()
        End If
    End Sub

    '   フォームロード登場完了
    Private Sub frmTrimming_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        loadSw = True
    End Sub

    ' フォームクロ−ジング手続
    Private Sub frmTrimming_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' tsExit is disabled exactly while a rectangle is pending (MouseUp disables it and
        ' TrimmingInitSub enables it), so closing is refused until that rectangle is cropped or
        ' cancelled.
        If tsExit.Enabled = False Then
            MsgBox("トリミング操作の途中のためこの操作はできません", MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
            e.Cancel = True
            Return
        End If

        '   トリミング結果をExif情報に書き込む
        Dim ExifInfo As ExifInfo = New ExifInfo()
        ' Runs on every close that gets past the check above, passing both the source and the
        ' current image.
        ExifInfo.SetAllExifInfo(srcImage, curImage)
    End Sub



    ' 各ポイント処理
    '　　マウス押下手続
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        '  マウス左ボタンが押された場合
        If e.Button = MouseButtons.Left Then
            '  矩形が存在しない場合
            If rectExistSw = False Then
                '   マウス座標取得
                x1 = e.X
                ' All four coordinates start at the press point, so a click without movement
                ' yields a zero-size box, which MouseUp treats as no selection. When a rectangle
                ' already exists, a press only starts a drag if the hover test had set borderPos
                ' above zero.
                y1 = e.Y
                x2 = e.X
                y2 = e.Y
                '   座標の表示
                ssLabel5.Text = "ﾄﾘﾐﾝｸﾞ範囲(" & CStr(x1) & "," & CStr(y1) & ")-"
                '   マウス操作不能回避
                MouseState = True
            Else
                '   トリミング矩形がある場合は移動、伸縮
                '   トリミング矩形のコバのどこかをマウスの左ボタンを押した場合
                If borderPos > 0 Then
                    '   マウス操作不能回避
                    MouseState = True
                End If
            End If
        End If
    End Sub

    '  マウスドラッグ手続
    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        '   ドラッグ開始状態の場合
        If x1 >= 0 Then
            '   マウスボタンが押されていない場合
            If MouseState = False Then
                '   トリミング矩形が存在している場合
                If rectExistSw = True Then
                    '   カーソルがどこにあるかチェック
                    '       左辺上部
                    If (e.Y >= y1 - 2) And (e.Y <= y1 + 2) And (e.X >= x1 - 2) And (e.X <= x1 + 2) Then
                        ' Corners are tested first with a ±2 pixel tolerance and edges afterwards
                        ' with ±1, so a point near a corner resolves to the corner; with x1 = 40
                        ' and y1 = 30, the cursor at (41, 31) gives borderPos 5.
                        borderPos = 5
                        Me.Cursor = System.Windows.Forms.Cursors.SizeNWSE
                        '       右辺上部
                    ElseIf (e.Y >= y1 - 2) And (e.Y <= y1 + 2) And (e.X >= x2 - 2) And (e.X <= x2 + 2) Then
                        borderPos = 6
                        Me.Cursor = System.Windows.Forms.Cursors.SizeNESW
                        '       右辺下部
                    ElseIf (e.Y >= y2 - 2) And (e.Y <= y2 + 2) And (e.X >= x2 - 2) And (e.X <= x2 + 2) Then
                        borderPos = 7
                        Me.Cursor = System.Windows.Forms.Cursors.SizeNWSE
                        '       左辺下部
                    ElseIf (e.Y >= y2 - 2) And (e.Y <= y2 + 2) And (e.X >= x1 - 2) And (e.X <= x1 + 2) Then
                        borderPos = 8
                        Me.Cursor = System.Windows.Forms.Cursors.SizeNESW
                        '       上辺
                    ElseIf (e.Y >= y1 - 1) And (e.Y <= y1 + 1) And (e.X >= x1) And (e.X <= x2) Then
                        ' Edge tests also require the cursor to lie within the span of that edge,
                        ' so hovering on the line's extension outside the box does not pick it.
                        borderPos = 1
                        Me.Cursor = System.Windows.Forms.Cursors.SizeNS
                        '       右辺
                    ElseIf (e.X >= x2 - 1) And (e.X <= x2 + 1) And (e.Y >= y1) And (e.Y <= y2) Then
                        borderPos = 2
                        Me.Cursor = System.Windows.Forms.Cursors.SizeWE
                        '       下辺
                    ElseIf (e.Y >= y2 - 1) And (e.Y <= y2 + 1) And (e.X >= x1) And (e.X <= x2) Then
                        borderPos = 3
                        Me.Cursor = System.Windows.Forms.Cursors.SizeNS
                        '       左辺
                    ElseIf (e.X >= x1 - 1) And (e.X <= x1 + 1) And (e.Y >= y1) And (e.Y <= y2) Then
                        borderPos = 4
                        Me.Cursor = System.Windows.Forms.Cursors.SizeWE
                    Else
                        ' Cleared when the cursor is off every edge, so a later press there does
                        ' not start a drag.
                        borderPos = 0
                        Me.Cursor = System.Windows.Forms.Cursors.Default
                    End If
                End If
            Else
                '   マウスボタンが押されている場合
                '   トリミング領域がまだ設定されていない場合
                If rectExistSw = False Then
                    '   向かうマウス座標取得
                    x2 = e.X
                    ' On the first drag, x beyond the width snaps to width − 2 and y beyond height
                    ' − 2 snaps to height − 2.
                    If x2 > PictureBox1.ClientRectangle.Width Then
                        x2 = PictureBox1.ClientRectangle.Width - 2
                    End If
                    y2 = e.Y
                    If y2 > PictureBox1.ClientRectangle.Height - 2 Then
                        y2 = PictureBox1.ClientRectangle.Height - 2
                    End If
                    '  再描画
                    PictureBox1.Invalidate()
                Else
                    ' トリミング矩形がある場合は移動、伸縮
                    Select Case borderPos
                        '       上辺
                        Case 1
                            ' borderPos is fixed for the whole drag, because the hover test above
                            ' only runs while no button is held, so the chosen edge follows the
                            ' mouse even after the cursor leaves it.
                            y1 = e.Y
                            '       右辺
                        Case 2
                            x2 = e.X
                            '       下辺
                        Case 3
                            y2 = e.Y
                            '       左辺
                        Case 4
                            x1 = e.X
                            '       左辺上部
                        Case 5
                            x1 = e.X
                            y1 = e.Y
                            '       右辺上部
                        Case 6
                            x2 = e.X
                            y1 = e.Y
                            '       右辺下部
                        Case 7
                            x2 = e.X
                            y2 = e.Y
                            '       左辺下部
                        Case 8
                            x1 = e.X
                            y2 = e.Y
                    End Select
                    '  座標のマイナスを修正
                    If x1 < 0 Then
                        ' Only the outer bounds are clamped here; dragging one edge past its
                        ' opposite (for example y1 below y2) is allowed and is resolved when the
                        ' button is released.
                        x1 = 0
                    End If
                    If y1 < 0 Then
                        y1 = 0
                    End If
                    If x2 > PictureBox1.ClientRectangle.Width - 2 Then
                        x2 = PictureBox1.ClientRectangle.Width
                    End If
                    If y2 > PictureBox1.ClientRectangle.Height - 2 Then
                        y2 = PictureBox1.ClientRectangle.Height - 1
                    End If
                    '  再描画
                    PictureBox1.Invalidate()
                End If
            End If
            ' Refreshed on every move once a selection has started, including plain hovering.
            ssLabel5.Text = "ﾄﾘﾐﾝｸﾞ範囲(" & CStr(x1) & "," & CStr(y1) & ")-(" & CStr(x2) & "," & CStr(y2) & ")"
            ssLabel6.Text = "ﾄﾘﾐﾝｸﾞｻｲｽﾞ " & CStr(x2 - x1) & "×" & CStr(y2 - y1)
        End If
    End Sub

    '   マウスアップ手続
    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        If e.Button = MouseButtons.Left Then
            '  マウス操作復帰
            MouseState = False
            ' A zero or inverted box, from a click, an up-left drag or crossed edges, resets
            ' everything; otherwise the rectangle is committed and the toolbar switches to pending
            ' mode, in which only crop, cancel and original are usable.
            If x1 >= x2 Or y1 >= y2 Then
                ' 写真表示サブルーチン
                PhotoFitAndLocationSub()
                ' トリミング初期化サブルーチン
                TrimmingInitSub()
            Else
                ' トリミング矩形存在スイッチオン
                rectExistSw = True
                ' 終了ボタンなど使用不能化
                tsExit.Enabled = False
                tsSave.Enabled = False
                tsTrimming.Enabled = True
                tsCancel.Enabled = True
                tsOriginal.Enabled = True
            End If
            ' ボーダーポジション初期化
            borderPos = 0
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Label1.Text = "トリミングボタンあるいはEnterキーを押すとトリミングが行われます｡" & _
                          "キャンセルする場合はキャンセルボタンあるいはEscキーを押します｡"
        End If
    End Sub

    '    キープレス（エンター、Escキー）
    Private Sub frmTrimming_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        '   戻りキー
        If tsExit.Enabled = False Then
            ' Enter and Escape act only while a rectangle is pending; Enter does the same as
            ' tsTrimming and Escape the same as tsCancel.
            If e.KeyChar = vbCr Then
                ' ﾄﾘﾐﾝｸﾞ実行
                mnTrimmingSub()
                ' 写真表示サブルーチン
                PhotoFitAndLocationSub()
                ' トリミング初期化サブルーチン
                TrimmingInitSub()
                ' データベースエントリー
                UpdateFlag = True
                tsSave.Enabled = True
            ElseIf e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
                ' 写真表示サブルーチン
                PhotoFitAndLocationSub()
                ' トリミング初期化サブルーチン
                TrimmingInitSub()
                ' TrimmingInitSub disables save, so it is re-enabled only if a crop was already
                ' made before this cancel.
                tsSave.Enabled = UpdateFlag
            End If
        End If
    End Sub

    ' ツールバークリック手続
    Private Sub ToolStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

        ' Items are matched by their Name strings, so these literals must follow any rename of the
        ' toolbar items.
        Select Case e.ClickedItem.Name
            Case "tsExit"
                '   終了
                If UpdateFlag Then
                    ' Asks only when a crop has been made; Yes clears UpdateFlag before closing so
                    ' the caller sees no update, and No leaves the form open.
                    Select Case MsgBox("トリミング操作を無視します。宜しいですか？", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
                        Case MsgBoxResult.Yes
                            UpdateFlag = False
                            Me.Close()
                    End Select
                Else
                    Me.Close()
                End If

            ' Closes with UpdateFlag unchanged, so any crop made is reported to the caller.
            Case "tsSave"
                '   終了
                Me.Close()

            ' The re-fit is needed because the cropped curImage has new dimensions, and
            ' TrimmingInitSub drops the selection that referred to the old display.
            Case "tsTrimming"
                ' ﾄﾘﾐﾝｸﾞ実行
                mnTrimmingSub()
                ' 写真表示サブルーチン
                PhotoFitAndLocationSub()
                ' トリミング初期化サブルーチン
                TrimmingInitSub()
                ' データベースエントリー
                UpdateFlag = True
                tsSave.Enabled = True

            Case "tsCancel"
                ' 写真表示サブルーチン
                PhotoFitAndLocationSub()
                ' トリミング初期化サブルーチン
                TrimmingInitSub()
                tsSave.Enabled = UpdateFlag

            ' Points curImage back at the source image and clears UpdateFlag; TrimmingInitSub
            ' leaves tsSave disabled.
            Case "tsOriginal"
                '   オリジナルのｲﾒｰｼﾞ
                curImage = srcImage
                ' 写真表示サブルーチン
                PhotoFitAndLocationSub()
                ' トリミング初期化サブルーチン
                TrimmingInitSub()
                UpdateFlag = False

            Case "tsOnePoint"
                ' トリミングの説明
                ToolTip1.Active = True
                ToolTip1.IsBalloon = True
                ToolTip1.UseAnimation = True
                ToolTip1.UseFading = True
                ToolTip1.ToolTipIcon = ToolTipIcon.Info
                ToolTip1.AutoPopDelay = 30000
                ToolTip1.ShowAlways = True
                ' タイトル
                ToolTip1.ToolTipTitle = "【トリミングの説明】"
                Dim txt As String
                txt = ""
                txt = txt & "◆写真から気に入った部分だけを切り取りたい､あるいは余計な部分を削除したい､"
                txt = txt & "という時にこの｢ﾄﾘﾐﾝｸﾞ｣機能が有効です。" & vbNewLine
                txt = txt & "◆作業手順は次の通りです｡" & vbNewLine
                txt = txt & "　①切り取る範囲の左上→右下をﾏｳｽでﾄﾞﾗｸﾞして下さい｡" & vbNewLine
                txt = txt & "　　範囲が太枠で囲まれ､切り取られる部分が薄色に変わります｡" & vbNewLine
                txt = txt & "　②必要ならばﾄﾘﾐﾝｸﾞ範囲を調整して下さい｡" & vbNewLine
                txt = txt & "　　上下左右の太枠をﾄﾞﾗｸﾞして調整できます｡" & vbNewLine
                txt = txt & "　③ﾂｰﾙﾊﾞｰ上のﾄﾘﾐﾝｸﾞﾎﾞﾀﾝあるいはEnterｷｰでﾄﾘﾐﾝｸﾞを実行します｡" & vbNewLine
                txt = txt & "◆ﾂｰﾙﾊﾞｰ上のｷｬﾝｾﾙﾎﾞﾀﾝまたはEscｷｰで操作を中断できます｡" & vbNewLine
                txt = txt & "◆何度でもやり直しが可能ですので､試行錯誤してみてください｡"
                txt = txt & " " & vbNewLine
                ' ツールチップ表示
                Dim ulPoint As Point = System.Windows.Forms.Cursor.Position
                Dim cltlPoint As Point = Me.PointToClient(ulPoint)
                ToolTip1.Show(txt, Me, cltlPoint.X, cltlPoint.Y + 20, 20000)

        End Select
    End Sub

    Private Sub tsOnePoint_MouseLeave(sender As Object, e As EventArgs) Handles tsOnePoint.MouseLeave
        ' Deactivating the tooltip hides the balloon as soon as the pointer leaves the help
        ' button.
        ToolTip1.Active = False
    End Sub


    ' 画像処理サブルーチン
    ' トリミング・ルーチン
    Private Sub mnTrimmingSub()
        ' Relies on a committed rectangle with x2 > x1 and y2 > y1; both callers are reachable
        ' only after MouseUp has confirmed this.
        Dim croppedBmap As Bitmap
        ' Maps display pixels back to photo pixels: at half scale a 200×150 selection at (40,30)
        ' becomes a 400×300 bitmap cut from (80,60). The exact ratio of photo size to display size
        ' is used, not the rounded Zooms value.
        Dim sx As Double = curImage.Width / PictureBox1.ClientSize.Width
        Dim sy As Double = curImage.Height / PictureBox1.ClientSize.Height
        croppedBmap = New Bitmap(CInt((x2 - x1) * sx), CInt((y2 - y1) * sy))
        ' Source and destination rectangles have the same pixel size, so the region is copied at
        ' 1:1 apart from rounding.
        Dim g As Graphics = Graphics.FromImage(croppedBmap)

        ' 描画先とするImageオブジェクトを作成
        g.DrawImage(curImage, _
                    New Rectangle(0, 0, croppedBmap.Width, croppedBmap.Height), _
                    New Rectangle(CInt(x1 * sx), CInt(y1 * sy), CInt((x2 - x1) * sx), CInt((y2 - y1) * sy)), _
                    GraphicsUnit.Pixel)
        '　イメージオブジェクトの変更
        curImage = New Bitmap(croppedBmap)
        'リソースを解放する
        g.Dispose()
        ' curImage already holds its own copy made from croppedBmap, so disposing the intermediate
        ' bitmap does not affect it.
        croppedBmap.Dispose()
    End Sub

    ''' <summary>
    ''' PhotoSizeFit sizes PictureBox1 within the panel less a 4-pixel margin. The box is then
    ''' centred, and a pre-scaled copy of curImage is displayed in it.
    ''' </summary>
    Private Sub PhotoFitAndLocationSub()
        ' サイズモードを 「ストレッチ」に設定
        PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        ' Formに収まるサイズに調整
        Dim pszf As New PhotoSizeFit
        ' Zooms is the rounded percentage of box width to photo width: a 4000-pixel photo in a
        ' 1000-pixel box gives 25, while a 3000-pixel photo gives 33, whose 990-pixel bitmap
        ' StretchImage then stretches to the full box.
        pszf.PhotoSizeFit(curImage, PictureBox1, Panel1.Width - 4, Panel1.Height - 4)
        ' ズーム率
        Zooms = CInt(PictureBox1.Width * 100 / curImage.Width)
        ' 左上配置座標系
        PictureBox1.Left = CInt((Panel1.Width - 4 - PictureBox1.Width) / 2)
        PictureBox1.Top = CInt((Panel1.Height - 4 - PictureBox1.Height) / 2)
        Dim oldImage As Image = PictureBox1.Image
        ' The previous display bitmap is disposed only after the new one is assigned, so
        ' PictureBox1 never holds a disposed image.
        PictureBox1.Image = New Bitmap(curImage, CInt(curImage.Width * (Zooms / 100)), CInt(curImage.Height * (Zooms / 100)))
        If oldImage IsNot Nothing Then oldImage.Dispose()
        ' PictureBox2 runs down the right edge and PictureBox3 along the bottom edge of the photo,
        ' with thickness scaled by perDPIX and perDPIY.
        PictureBox2.Visible = True
        PictureBox2.Location = New Point(PictureBox1.Right, PictureBox1.Top + 2)
        PictureBox2.Size = New Size(CInt(5 * perDPIX), PictureBox1.Height)
        PictureBox3.Visible = True
        PictureBox3.Location = New Point(PictureBox1.Left + 2, PictureBox1.Bottom)
        PictureBox3.Size = New Size(CInt(PictureBox1.Width - 2 * perDPIX), CInt(5 * perDPIY))
        ' ステータスバー表示
        ssLabel1.Text = "ｽﾞｰﾑ比 " & CStr(Zooms) & "%"
        ' Always reports the source image size, even after one or more crops.
        ssLabel2.Text = "原画ｻｲｽﾞ " & CStr(srcImage.Width) & "×" & CStr(srcImage.Height)
        ssLabel3.Text = "表示ｻｲｽﾞ " & CStr(PictureBox1.Width) & "×" & CStr(PictureBox1.Height)
        Label1.Text = "切り取る領域の左上隅から右下隅に向かってマウスでドラッグし、トリミング領域を指定して下さい"
    End Sub
    ''' <summary>
    ''' Returns to the no-selection state: coordinates back to -1, exit and original enabled, save,
    ''' crop and cancel disabled. Callers that want save available re-enable it afterwards.
    ''' </summary>
    Private Sub TrimmingInitSub()
        ' マウス操作可能設定
        MouseState = False
        '  トリミング矩形 存在しないスイッチオン
        rectExistSw = False
        ' ボーダーポジション初期化
        borderPos = 0
        ' 矩形座標
        x1 = -1
        y1 = -1
        x2 = -1
        y2 = -1
        ' Only the coordinate labels are cleared; ssLabel6 keeps the last selection size.
        ssLabel4.Text = ""
        ssLabel5.Text = ""
        ' 終了ボタンなど設定
        tsExit.Enabled = True
        tsSave.Enabled = False
        tsTrimming.Enabled = False
        tsCancel.Enabled = False
        tsOriginal.Enabled = True
    End Sub
End Class
