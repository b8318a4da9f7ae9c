' Garden photo panel. PhotoControlArrayDefineSub creates 99 hidden PictureBoxes once. PhotoDrawSub
' clears and disposes the previous images, then PhotoDrawEngineSub loads up to 99 image files from
' the folder for the chosen date and crop key, sizes them, stacks them vertically and shows each
' file's EXIF comment as a tooltip. The picFileName, picImage and PicBox1 arrays share index
' positions, and the mouse handlers rely on this to open a popup and draw a translucent hover
' effect. PhotoControlArrayDefineSub must run before PhotoDrawSub, which indexes into those
' arrays.
Option Explicit On

Imports System.Drawing.Imaging
Imports System.IO
Imports TALNOREL_ClassLibrary

Module Md菜園写真

    Private fmPhotoPopup As frmPhotoPopup = Nothing     '写真ポップアップウインドウ

    '===================================
    '   写真用PictBox: メインの処理
    '===================================
    '-------------------------------------
    '写真エリア：コントロールアレイ定義
    '-------------------------------------
    Friend Sub PhotoControlArrayDefineSub(ByRef pnl As Panel)
        ' An upper bound of 98 gives 99 slots, matching the 99-file cap in PicPathAndNameGetFunc.
        ReDim picFileName(98)

        'コントロールのインスタンス生成と初期化
        ReDim picImage(98)
        ReDim PicBox1(98)
        For n1 As Integer = 0 To 98
            PicBox1(n1) = New PictureBox
            PicBox1(n1).SizeMode = PictureBoxSizeMode.StretchImage
            ' The three-digit suffix is how the click handler finds the array index; PicBox1_042
            ' maps to slot 42.
            PicBox1(n1).Name = "PicBox1_" & n1.ToString("000")
            PicBox1(n1).AllowDrop = False
            PicBox1(n1).BorderStyle = BorderStyle.None
            PicBox1(n1).Cursor = Cursors.Hand
            PicBox1(n1).Visible = False
            PicBox1(n1).BringToFront()
            AddHandler PicBox1(n1).MouseClick, AddressOf PicBox1_Popup_MouseClick
            ' MouseLeave has two handlers: one closes the popup and the other restores the
            ' original image.
            AddHandler PicBox1(n1).MouseLeave, AddressOf PicBox1_Popup_MouseLeave
            AddHandler PicBox1(n1).MouseEnter, AddressOf PicBox1_Opa_MouseEnter
            AddHandler PicBox1(n1).MouseLeave, AddressOf PicBox1_Opa_MouseLeave
            pnl.Controls.Add(PicBox1(n1))
        Next
    End Sub

    '-------------------------------------
    '写真エリア：１枚ごとのＰＩＣＢＯＸに画像を設定して貼り付ける
    '-------------------------------------
    Friend Sub PhotoDrawSub(ByVal SelDate As Date, ByVal SakuKey As String, ByVal pnl As Panel, ByRef GrpBox As GroupBox, ByRef tooltip As ToolTip)

        ' Count, names and images are reset, and old bitmaps disposed, so a date with no photos
        ' shows none and keeps no stale images.
        picKensu = 0
        Array.Clear(picFileName, 0, picFileName.Length)
        For n1 As Integer = 0 To picImage.GetUpperBound(0)
            If picImage(n1) IsNot Nothing Then picImage(n1).Dispose()
        Next
        Array.Clear(picImage, 0, picImage.Length)

        '表示されている写真をすべて消去
        For n1 As Integer = 0 To 98
            PicBox1(n1).Visible = False
        Next

        '事前処理
        PhotoDrawEngineSub(SelDate, SakuKey, SakuNameGetFunc(SakuKey), pnl, GrpBox, tooltip)

    End Sub

    '-------------------------------------
    '写真エリア ： １枚ごとのＰＩＣＢＯＸに画像を設定して貼り付ける。実処理。
    '-------------------------------------
    Friend Sub PhotoDrawEngineSub(ByVal Hizuke As Date, ByVal SakuKey As String, ByVal SakuText As String, ByRef pnl As Panel, ByRef GrpBox As GroupBox, ByRef tooltip As ToolTip)
        Dim SelectedPath As String
        GrpBox.Text = "菜園写真"

        frmMDIForm.ssLabel2.Text = ""


        '作物キーなし
        If SakuKey = "" Then Exit Sub

        '「全ての日付」
        If Hizuke = Nothing Then
            GrpBox.Text = SakuText & "の写真"
            GoTo Foot
        End If

        '写真の画像ファイルのパス取得
        SelectedPath = ImageFolder & "\" & Hizuke.ToString("yyyyMMdd") & "\" & SakuKey
        ' A missing folder, or one with no image files, still gets the dated title by jumping to
        ' Head.
        If Not Directory.Exists(SelectedPath) Then GoTo Head

        picPath = PicPathAndNameGetFunc(SelectedPath)
        If picPath Is Nothing Then GoTo Head

        picKensu = picPath.GetUpperBound(0) + 1
        For n2 As Integer = 0 To picPath.GetUpperBound(0)
            picImage(n2) = Nothing
            picFileName(n2) = Path.GetFileName(picPath(n2))

            Dim pict As New PictureReadAndDisp2
            pict.NormalPicGetSub(picPath(n2), picImage(n2))

            '幅の広い横長写真なら４枚表示、幅の狭い縦長写真なら５枚表示
            Dim werk As Integer = CInt(pnl.Width - IIf(picKensu <= 4, 0, 36 * perDPIX))
            Dim psizeFit As New PhotoSizeFit
            Call psizeFit.PhotoSizeFit(picImage(n2), PicBox1(n2), werk, werk)

            '写真を表示するＰＩＣＢＯＸの位置を設定
            Call PicBoxLocationSetSub(n2, PicBox1, pnl)

            PicBox1(n2).Image = picImage(n2)
            ' InitialImage keeps the original, so the mouse-leave handler can assign it back and
            ' repaint over the translucent drawing.
            PicBox1(n2).InitialImage = picImage(n2)
            PicBox1(n2).Visible = True

            '2014/09/27 追加
            Dim EI As New TALNOREL_ClassLibrary.ExifInfo
            Call EI.GetExifInfo(picImage(n2), "")
            tooltip.SetToolTip(PicBox1(n2), EI.UserComment)

            EI = Nothing

        Next

' Both the loop's fall-through and the jumps land here, so any real date gets the dated title.
Head:
        '日付がある時はタイトルを追加表示
        GrpBox.Text = Hizuke.ToString("M/d") & "の" & SakuText & "の写真"

Foot:
        frmMDIForm.ssLabel2.Text = CStr(IIf(picKensu = 0, "写真なし", "写真" & picKensu & "枚"))

    End Sub

    '-------------------------------------
    '貼り付け準備：使用する写真ファイルのパスと枚数の取得
    '-------------------------------------
    Private Function PicPathAndNameGetFunc(ByVal picFolderPath As String) As String()
        Dim picPaths() As String = Nothing

        ' Files are ordered by path text and filtered by lowercased extension, so the display
        ' order is alphabetical and the extension match ignores case.
        For Each sFile As String In IO.Directory.GetFiles(picFolderPath).OrderBy(Function(f) f)
            Select Case LCase(Path.GetExtension(sFile))
                Case ".jpg", ".bmp", ".gif", ".png"
                    If picPaths Is Nothing Then
                        ReDim Preserve picPaths(0)
                        picPaths(0) = sFile
                    Else
                        ' Files beyond 99 are skipped so indexes stay within the picture box
                        ' array; with no image files, Nothing is returned.
                        If picPaths.GetUpperBound(0) < 98 Then
                            ReDim Preserve picPaths(picPaths.GetUpperBound(0) + 1)
                            picPaths(picPaths.GetUpperBound(0)) = sFile
                        End If
                    End If
            End Select
        Next
        Return picPaths
    End Function

    '------------------------------------------------
    '写真ＰＩＣＢＯＸ：位置の再計算
    '------------------------------------------------
    Sub PicBoxLocationSetSub(ByVal pos As Integer, ByRef picBox() As PictureBox, ByRef basePanel As Panel)
        ' A box is centred in the panel; a 300-pixel panel and a 200-pixel box give x = 50.
        Dim xxPosition As Integer = CInt((basePanel.Width - picBox(pos).Width) / 2)

        If pos = 0 Then
            picBox(0).Location = New Point(xxPosition, 2)
        Else
            picBox(pos).Location = New Point(xxPosition, picBox(pos - 1).Bottom + 2)
        End If

    End Sub

    '------------------------------------------------
    '　PictureBox　位置の再計算
    '------------------------------------------------
    Friend Sub AllPicBoxLocationSetSub(ByVal sPos As Integer, ByVal ePos As Integer, ByRef picBox() As PictureBox, ByRef basePanel As Panel)
        For n1 As Integer = sPos To ePos
            PicBoxLocationSetSub(n1, picBox, basePanel)
        Next
    End Sub

    '-------------------------------------
    'PictureBox :ポップアップ：マウス・クリック
    '-------------------------------------
    Sub PicBox1_Popup_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
            ' Only one popup exists at a time, so a click while one is open does nothing.
            If fmPhotoPopup Is Nothing Then
                fmPhotoPopup = New frmPhotoPopup

                '画像を取得する
                Dim xxName As String = Right(CType(sender, PictureBox).Name, 3)
                Dim count As Integer = CInt(xxName)

                fmPhotoPopup.fNameLink = picFileName(count)
                fmPhotoPopup.ImageLink = picImage(count)

                fmPhotoPopup.Text = "この画面はマウスをサムネール画像から外すと閉じます"
                fmPhotoPopup.Show()
            End If
        End If
    End Sub

    '------------------------------------------------
    'PicBox :ポップアップ：マウス・リーブ
    '------------------------------------------------
    Sub PicBox1_Popup_MouseLeave(ByVal sender As Object, ByVal e As EventArgs)
        If fmPhotoPopup IsNot Nothing Then
            fmPhotoPopup.Close()
            fmPhotoPopup = Nothing
        End If
    End Sub

    '------------------------------------------------
    'PicBox　Opa Over
    '------------------------------------------------
    Friend Sub PicBox1_Opa_MouseEnter(ByVal sender As Object, ByVal e As EventArgs)
        ' Only boxes that show an image get the 70% opacity overlay.
        If CType(sender, PictureBox).Image Is Nothing = False Then PicAlphaDispSub(CType(sender, PictureBox), 0.7F)
    End Sub

    '------------------------------------------------
    'PicBox　Opa leave
    '------------------------------------------------
    Friend Sub PicBox1_Opa_MouseLeave(ByVal sender As Object, ByVal e As EventArgs)
        CType(sender, PictureBox).Image = CType(sender, PictureBox).InitialImage
    End Sub

    '------------------------------------------------
    '半透明表示
    '------------------------------------------------
    'Alpha　１が最大
    Sub PicAlphaDispSub(ByRef PicBox As PictureBox, ByVal Alpha As Single)
        Dim myBitmap As Bitmap '描画用ビットマップの作成

        Try
            ' A copy of the image is drawn into a new white-backed bitmap through a ColorMatrix
            ' and then painted straight onto the control's surface. The control's Image property
            ' stays unchanged.
            Dim myBitmap2 As Image = New Bitmap(PicBox.Image)

            Using myGraphics As Graphics = PicBox.CreateGraphics

                'ImageAttributesオブジェクトの作成
                Dim ImgAtt As New ImageAttributes()

                'ColorMatrixオブジェクトの作成
                Dim ClrMtrx As New ColorMatrix()

                ' The identity on red, green and blue keeps colours. Matrix33 multiplies only
                ' alpha, so 0.7 blends the image at 70% over white.
                ClrMtrx.Matrix00 = 1
                ClrMtrx.Matrix11 = 1
                ClrMtrx.Matrix22 = 1

                'Imageの不透明度を設定
                ClrMtrx.Matrix33 = Alpha '（透明度０～１の順に不透明）
                ClrMtrx.Matrix44 = 1

                'ColorMatrixを設定する
                ImgAtt.SetColorMatrix(ClrMtrx)

                'ImageAttributesを使用して描画

                '一旦背景処理
                myBitmap = New Bitmap(myBitmap2.Width, myBitmap2.Height)

                Using g2 As Graphics = Graphics.FromImage(myBitmap)
                    ' 白で塗りつぶす
                    g2.Clear(Color.White)

                    ' The image is scaled to the box size in the top-left of a source-sized
                    ' bitmap, which is then drawn unscaled at the box origin, so the visible area
                    ' matches the stretched image.
                    g2.DrawImage(myBitmap2, _
                                 New Rectangle(0, 0, PicBox.Width, PicBox.Height), _
                                 0, 0, myBitmap2.Width, myBitmap2.Height, _
                                 GraphicsUnit.Pixel, ImgAtt)
                    myGraphics.DrawImage(myBitmap, 0, 0)

                End Using
                ClrMtrx = Nothing
                ImgAtt.Dispose()
            End Using
            myBitmap.Dispose()
            myBitmap2.Dispose()

        Catch ex As Exception

        End Try
    End Sub


End Module
