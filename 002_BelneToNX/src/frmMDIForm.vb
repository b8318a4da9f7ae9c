' Runs the main MDI window of the application. On load it works out DPI scale factors, reads the
' starting view number from stored settings and opens that view as the MDI child. Menu and toolbar
' clicks go to ViewOpenSub to switch views, or to helpers that open modal dialogs, start the help
' page, or copy the visible view's grid into a new Excel workbook. The view number 0–6 is shared
' state in CurrentView: it decides which menu items are enabled, which Excel routine runs, and
' which view reopens at the next start. Window bounds are saved whenever a child is replaced and
' on close, and are read back each time a view opens.
Imports System.Drawing.Printing
Imports System.IO
Imports System.Xml
Imports Excel = Microsoft.Office.Interop.Excel
Imports TALNOREL_ClassLibrary
Imports Kinenbi = DalmeVo.NX

''' <summary>
''' Keeps a single view form as the MDI child and replaces it on each view switch; every other
''' window it opens is a modal dialog created and disposed within one handler.
''' </summary>
Friend Class frmMDIForm
    ' 初回起動時か否かのフラグ
    Private LoadSw As Boolean = False
    ' ウィンドウの状態を保持する変数
    Private WindowStateSave As Integer = 0

    ' フォームロード
    Private Sub MDIForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ステータスストリップの背景（色や模様）を表示しないよ うにする
        StatusStrip1.BackColor = Color.Transparent
        ' The four status labels are cleared so that no designer text is visible before any view
        ' writes to them.
        ssLabel1.Text = ""
        ssLabel2.Text = ""
        ssLabel3.Text = ""
        ssLabel4.Text = ""

        ' A Graphics object from the form reports the screen DPI, and dividing by 96 gives the
        ' scale factor; at 144 DPI perDPIY is 1.5, so the 60 * perDPIY offset used to place
        ' dialogs becomes 90 pixels. The Graphics is disposed at once because only the DPI values
        ' are needed.
        Dim CurG As Graphics = Me.CreateGraphics()
        perDPIX = CurG.DpiX / 96
        perDPIY = CurG.DpiY / 96
        CurG.Dispose()

        ' CurDate is fixed to the date on which the program started, not the time of each later
        ' use.
        CurDate = Today()
        ' With KinenbiFlag True the anniversary item starts disabled; MenuEnabledSub applies the
        ' same Not KinenbiFlag rule again whenever view 0 opens.
        If KinenbiFlag = True Then
            mnKinenbi.Enabled = False
        End If

        ' The default "0" means that on a first run, with nothing stored, the input view opens;
        ' the stored value is converted on assignment to CurrentView.
        CurrentView = GetRegInfo("Startup", "CurrentView", "0")
        ' メニュー項目からの起動時の場合、、、
        If IniGamenFlag = True Then
            ' IniGamenFlag overrides whatever view number was stored in the settings.
            CurrentView = 3     ' スケジュールビュー
        End If

        ' The first view opens inside Load, so the saved window bounds are applied before the form
        ' is first shown.
        ' The MDI client area is laid out first, so the first view opens maximized at its full size.
        LayoutEngine.Layout(Me, New LayoutEventArgs(Me, ""))
        ViewOpenSub(CurrentView)
    End Sub

    '-----------------------------------------------------------------------
    ' プロシージャ    : MDIForm_Shown
    ' 処理説明        : フォームが表示された後のいろいろ処理を行う
    ' 引数   e        　: なし
    ' 戻り値          : なし
    ' 備考            : なし
    '-----------------------------------------------------------------------
    Private Sub MDIForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Marks that the first display has finished; Load has already opened the first view by
        ' this point.
        LoadSw = True
        ' スプラッシュスクリーン終了処理
        If frmSplash IsNot Nothing Then
            ' The splash is closed here rather than in Load, so it stays up until the main window
            ' is really on screen; it is disposed and set to Nothing so that this block runs only
            ' once.
            frmSplash.Close()
            frmSplash.Dispose()
            frmSplash = Nothing
        End If
        'すべてのフォームが表示された後に休日の登録状況をメッセージボックスで出す

        YasumiTorokuCheckSub()

    End Sub

    '-----------------------------------------------------------------------
    ' プロシージャ    : MDIForm1_Resize
    ' 処理説明        : ウィンドウのリサイズ
    ' 引数            : なし
    ' 戻り値          : なし
    ' 備考            : なし
    '-----------------------------------------------------------------------
    Private Sub MDIForm1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles MyBase.Resize
        ' Both branches store the same value, so every resize, minimizing included, leaves the
        ' current state in WindowStateSave; the minimized branch only exits early.
        Select Case (Me.WindowState)
            Case System.Windows.Forms.FormWindowState.Minimized
                WindowStateSave = Me.WindowState
                Exit Sub
            Case Else
                WindowStateSave = Me.WindowState
        End Select
    End Sub

    '-----------------------------------------------------------------------
    ' プロシージャ    : MDIForm_FormClosing
    ' 処理説明        : フォームの閉じる処理
    '                   （なんでわざわざフックしてクローズ処理をするのかって？）
    '                   （F4+Alt でも終了確認ダイオログを出したいから処理するのよ）
    ' 引数   e        　: なし
    ' 戻り値          : なし
    ' 備考            : なし
    '-----------------------------------------------------------------------
    Private Sub MDIForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' DoEvents lets the status label repaint before the slower saving and folder deletion
        ' below hold up the UI thread.
        ssLabel3.Text = "終了手続きを実行中です"
        ' FormClosing never sets e.Cancel, so this handler always lets the close go ahead, whether
        ' it started from the menu, the toolbar or the system close.
        Application.DoEvents()

        ' Bounds are saved while the window still has its live Top, Left, Width and Height; only
        ' Normal-state geometry is written, as WindowSizeSaveSub explains.
        WindowSizeSaveSub()
        ' Storing CurrentView lets the next Load reopen the view that was showing at exit, unless
        ' IniGamenFlag forces view 3.
        Call SaveRegInfo("Startup", "CurrentView", CurrentView)
        ' 終了時処理
        Call TrailRunSub()
    End Sub

    '-----------------------------------------------------------------------
    ' プロシージャ    : MDIControlEnabledSub
    ' 処理説明        : いろんなコントロールを有効 or 無効にする
    ' 引数            : TrueFalse = 最初の引数
    ' 戻り値          : なし
    ' 備考            : なし
    '-----------------------------------------------------------------------
    Private Sub MDIControlEnabledSub(ByVal TrueFalse As Boolean)

        ' Enables or disables the main menu, the toolbar and every open MDI child together, so
        ' that all user input to the main window can be blocked or restored in one call.
        MenuStrip1.Enabled = TrueFalse

        ToolStrip1.Enabled = TrueFalse

        For Each cf As Object In Me.MdiChildren
            ' cf is typed as Object, so Enabled is set through late binding on each child form.
            cf.enabled = TrueFalse
        Next

    End Sub

    '-----------------------------------------------------------------------
    ' プロシージャ    : TrailRunSub
    ' 処理説明        : 終了時処理
    ' 引数            : なし
    ' 戻り値          : なし
    ' 備考            : なし
    '-----------------------------------------------------------------------
    Private Sub TrailRunSub()
        ' ret ends the retry loop, on success or on giving up; cnt counts failed delete attempts.
        Dim ret As Boolean
        Dim cnt As Integer

        ' 終了時処理
        RegInfoXmlSaveSub()

        ' Undo/Redo用フォルダーの処理
        If Directory.Exists(UndoFolder) = True Then

            ' Each failed recursive delete waits 500 ms and tries again; on the 10th failure,
            ' about 5 seconds of waiting, ret is forced True so the loop ends after the message is
            ' shown.
            ret = False
            cnt = 0
            Do

                Try
                    ' The recursive delete removes the folder with all its contents; it throws if
                    ' any file in it is still in use, which starts the wait and retry.
                    Directory.Delete(UndoFolder, True)
                    ret = True
                Catch ex As Exception
                    Threading.Thread.Sleep(500)
                    cnt += 1
                    ' Testing for exactly 10 works because cnt rises by one per failure and the
                    ' loop ends on that same pass.
                    If cnt = 10 Then
                        ret = True
                        MsgBox("アンドゥリドゥ処理用フォルダを削除できませんでした。" & vbCrLf & _
                               UndoFolder & vbCrLf & vbCrLf & _
                               "削除できなかったフォルダは次回の起動時に削除されます。" & vbCrLf & vbCrLf & _
                               ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxSetForeground Or _
                               MsgBoxStyle.Question, "徒然MyGarden.NX")
                    End If
                End Try

            Loop Until ret = True

        End If

    End Sub

#Region "----- メインメニューイベント処理 -----"
    '-----------------------------------------------------------------------
    ' プロシージャ    : mnFile_DropDownItemClicked
    ' 処理説明        : ファイルメニュー項目選択
    ' 引数            : メニュークリックイベント時の発生元オブジェクト
    '                   メニュークリックイベント時のイベントデータ
    ' 戻り値          : なし
    ' 備考            : なし
    '-----------------------------------------------------------------------
    Private Sub mnFile_DropDownItemClicked(ByVal sender As Object, _
                                           ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) _
                                           Handles mnFile.DropDownItemClicked
        ' pnt is computed for symmetry with the other menu handlers; the only item handled here
        ' does not use it.
        Dim pnt As Point

        ' OwnerItem is the top-level menu entry that opened this drop-down, so its bounds are
        ' converted to screen coordinates.
        pnt = Me.PointToScreen(New Point(e.ClickedItem.OwnerItem.Bounds.X, e.ClickedItem.OwnerItem.Bounds.Y))
        Select Case e.ClickedItem.Name
            Case "mnExit"
                '...... 終了..................................................................
                mnFile.HideDropDown()
                ' Me.Close raises FormClosing, so exiting from the menu saves settings and runs
                ' TrailRunSub like any other close.
                Me.Close()
        End Select
    End Sub

    '-----------------------------------------------------------------------
    ' プロシージャ    : mnSelect_DropDownItemClicked
    ' 処理説明        : 表示選択メニュー項目選択
    ' 引数            : メニュークリックイベント時の発生元オブジェクト
    '                   メニュークリックイベント時のイベントデータ
    ' 戻り値          : なし
    ' 備考            : なし
    '-----------------------------------------------------------------------
    Private Sub mnSelect_DropDownItemClicked(ByVal sender As Object, _
                                             ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) _
                                             Handles mnSelect.DropDownItemClicked
        ' Each drop-down item maps to the same view number that the matching toolbar button uses
        ' and that ViewOpenSub's Select Case expects.
        Select Case e.ClickedItem.Name
            Case "mnCalendarView"
                '...... 入力画面..................................................................
                ViewOpenSub(0)

            Case "mnTableView"
                '...... テーブルビュー..................................................................
                ViewOpenSub(1)

            Case "mnListView"
                '...... リストビュー..................................................................
                ViewOpenSub(2)

            Case "mnScheduleView"
                '...... スケジュールビュー..................................................................
                ViewOpenSub(3)

            Case "mnPhotoView"
                '...... 写真ビュー..................................................................
                ViewOpenSub(4)

            Case "mnLayout"
                '...... 菜園レイアウト..................................................................
                ViewOpenSub(5)

            Case "mnSummaryView"
                '...... サマリービュー..................................................................
                ViewOpenSub(6)

        End Select
    End Sub
    '-----------------------------------------------------------------------
    ' プロシージャ    : mnHojyo_DropDownItemClicked
    ' 処理説明        : 補助機能メニュー項目選択
    ' 引数            : メニュークリックイベント時の発生元オブジェクト
    '                   メニュークリックイベント時のイベントデータ
    ' 戻り値          : なし
    ' 備考            : なし
    '-----------------------------------------------------------------------
    Private Sub mnHojyo_DropDownItemClicked(ByVal sender As Object, _
                                           ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) _
                                           Handles mnHojyo.DropDownItemClicked
        Dim pnt As Point

        ' pnt is the screen position of the top-left corner of the menu header; dialogs that take
        ' it are placed at that X and 60 scaled pixels lower, just under the menu bar.
        pnt = Me.PointToScreen(New Point(e.ClickedItem.OwnerItem.Bounds.X, e.ClickedItem.OwnerItem.Bounds.Y))
        Select Case e.ClickedItem.Name
            Case "mnBackup"              '...... 簡易バックアップ呼び出し...........................................
                doBackupSub(pnt)
            Case "mnExport"              '...... データのエクスポート................................................
                doExportSub(pnt)
            ' The Excel routine is chosen by the view now open, not by the item; view 4 has no
            ' branch, and MenuEnabledSub disables mnExcel and tsExcel in view 4, so this item
            ' cannot be clicked there.
            Case "mnExcel"              '...... Excelへの出力................................................
                ' 現在開かれているビューごとにExcel処理を分ける
                Select Case CurrentView
                    Case 0      ' 入力
                        doExcelSub1()
                    Case 1      ' テーブルビュー
                        doExcelSub2()
                    Case 2      ' リストビュー
                        doExcelSub3()
                    Case 3      ' スケジュールビュー
                        doExcelSub4()
                    Case 5      ' レイアウト
                        doExcelSub5()
                    Case 6      ' サマリービュー
                        doExcelSub6()
                End Select
            ' This item and mnHoliday are enabled only in view 0, because their helpers refresh
            ' frmDataInput after the dialog closes.
            Case "mnSekkiMainte"         '...... 二十四節季と雑節の登録..............................................
                doSekkiMainteSub()
            Case "mnHoliday"         '......休日の登録..............................................
                doHolidaySub()
            Case "mnKinenbi"    '記念日の登録
                doKinenbiSub()

        End Select
    End Sub

    '-----------------------------------------------------------------------
    ' プロシージャ    : mnTool_DropDownItemClicked
    ' 処理説明        : ツールメニュー項目選択
    ' 引数            : メニュークリックイベント時の発生元オブジェクト
    '                   メニュークリックイベント時のイベントデータ
    ' 戻り値          : なし
    ' 備考            : なし
    '-----------------------------------------------------------------------
    Private Sub mnTool_DropDownItemClicked(ByVal sender As Object, _
                                           ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) _
                                           Handles mnTool.DropDownItemClicked
        Dim pnt As Point

        ' The configuration dialog is positioned from the Tools menu header, the same way the
        ' other menu dialogs are.
        pnt = Me.PointToScreen(New Point(e.ClickedItem.OwnerItem.Bounds.X, e.ClickedItem.OwnerItem.Bounds.Y))
        Select Case e.ClickedItem.Name
            Case "mnTool1"
                '...... 環境設定..................................................................
                doConfigurationSub(pnt)
        End Select

    End Sub

    '-----------------------------------------------------------------------
    ' プロシージャ    : mnHelpMenu_DropDownItemClicked
    ' 処理説明        : ヘルプメニュー項目選択
    ' 引数            : メニュークリックイベント時の発生元オブジェクト
    '                   メニュークリックイベント時のイベントデータ
    ' 戻り値          : なし
    ' 備考            : なし
    '-----------------------------------------------------------------------
    Private Sub mnHelpMenu_DropDownItemClicked(ByVal sender As Object, _
                                               ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) _
                                               Handles mnHelpMenu.DropDownItemClicked
        Dim pnt As Point

        ' Both about forms are placed under the Help menu header through LocationXLink and
        ' LocationYLink before being shown modally.
        pnt = Me.PointToScreen(New Point(e.ClickedItem.OwnerItem.Bounds.X, e.ClickedItem.OwnerItem.Bounds.Y))
        Select Case e.ClickedItem.Name
            Case "mnHelp"
                '...... 操作説明..................................................................
                Call HelpSub()
            Case "mnShiharai"
                'お支払い方法 
                frmAbout1.LocationXLink = pnt.X
                ' The vertical offset is scaled by perDPIY, so at 150% scaling the form opens 90
                ' pixels below the menu header instead of 60.
                frmAbout1.LocationYLink = pnt.Y + 60 * perDPIY
                ' frmAbout1 is used through its default instance and shown modally, so the main
                ' window is blocked until it closes.
                frmAbout1.ShowDialog()

            Case "mnVersion"
                '...... バージョン情報..................................................................
                frmAbout2.LocationXLink = pnt.X
                frmAbout2.LocationYLink = pnt.Y + 60 * perDPIY
                ' frmAbout2 is placed and shown modally in the same way as frmAbout1 above.
                frmAbout2.ShowDialog()
        End Select
    End Sub

#End Region

#Region "----- ツールバーイベント処理 -----"
    '-----------------------------------------------------------------------
    ' プロシージャ    : ToolStrip1_ItemClicked
    ' 処理説明        : ツールバーアイテム選択
    ' 引数            : メニュークリックイベント時の発生元オブジェクト
    '                   メニュークリックイベント時のイベントデータ
    ' 戻り値          : なし
    ' 備考            : Excel出力処理分割
    '                   
    '-----------------------------------------------------------------------
    Private Sub ToolStrip1_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) _
        Handles ToolStrip1.ItemClicked
        Dim pnt As Point

        ' Unlike the menus, the clicked button's own bounds are used, converted through
        ' ToolStrip1, so dialogs open just below the button that was pressed.
        pnt = ToolStrip1.PointToScreen(New Point(e.ClickedItem.Bounds.X, e.ClickedItem.Bounds.Y))
        Select Case e.ClickedItem.Name
            Case "tsExit"            ' 終了 ...........................................................
                ' Closing from the toolbar runs the same FormClosing path as the File menu's exit
                ' item.
                Me.Close()

            Case "tsCalendarView"            ' 入力画面 ...........................................................
                ViewOpenSub(0)

            Case "tsTableView"            ' テーブルビュー ...........................................................
                ViewOpenSub(1)

            Case "tsListView"            ' リストビュー ...........................................................
                ViewOpenSub(2)

            Case "tsScheduleView"            ' スケジュールビュー ...........................................................
                ViewOpenSub(3)

            Case "tsPhotoView"            ' 写真ビュー ...........................................................
                ViewOpenSub(4)

            Case "tsLayout"            ' 菜園レイアウト ...........................................................
                ViewOpenSub(5)

            Case "tsSummaryView"            ' サマリービュー ...........................................................
                ViewOpenSub(6)

            Case "tsBackup"              '...... 簡易バックアップ呼び出し...........................................
                doBackupSub(pnt)
            Case "tsExport"              '...... データのエクスポート................................................
                doExportSub(pnt)
            Case "tsExcel"              '......Excelの出力................................................
                ' 現在開かれているビューごとにExcel処理を分ける
                Select Case CurrentView
                    Case 0      ' 入力
                        doExcelSub1()
                    Case 1      ' テーブルビュー
                        doExcelSub2()
                    Case 2      ' リストビュー
                        doExcelSub3()
                    Case 3      ' スケジュールビュー
                        doExcelSub4()
                    Case 5      ' レイアウト
                        doExcelSub5()
                    Case 6      ' サマリービュー
                        doExcelSub6()
                End Select
            Case "tsSekkiMainte"         '...... 二十四節季と雑節の登録..............................................
                doSekkiMainteSub()
            Case "tsHoliday"         '......　休日の登録..............................................
                doHolidaySub()
            Case "tsKinenbi"  '記念日の登録
                doKinenbiSub()

            ' tsTool1 is the toolbar twin of the Tools menu's mnTool1 and opens the same
            ' configuration dialog.
            Case "tsTool1"
                '...... 環境設定..................................................................
                doConfigurationSub(pnt)

            Case "tsHelp"
                '...... 操作説明..................................................................
                Call HelpSub()

        End Select

    End Sub

    '-----------------------------------------------------------------------
    ' プロシージャ    : ToolStrip1_MouseEnter
    ' 処理説明        : ツールバーにマウスが入った時の処理
    ' 引数   e        　: なし
    ' 戻り値          : なし
    ' 備考            : マウスカーソルを手のマークにする
    '-----------------------------------------------------------------------
    Private Sub ToolStrip1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) _
       Handles ToolStrip1.MouseEnter
        ' The hand cursor is set on entry and put back to Default by the MouseLeave handler below.
        ToolStrip1.Cursor = System.Windows.Forms.Cursors.Hand
    End Sub

    '-----------------------------------------------------------------------
    ' プロシージャ    : ToolStrip1_MouseLeave
    ' 処理説明        : ツールバーからマウスが出た時の処理
    ' 引数   e        　: なし
    ' 戻り値          : なし
    ' 備考            : マウスカーソルを標準に戻す
    '-----------------------------------------------------------------------
    Private Sub ToolStrip1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) _
       Handles ToolStrip1.MouseLeave
        ToolStrip1.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

#End Region

    '-----------------------------------------------------------------------
    ' プロシージャ    : ViewOpenSub
    ' 処理説明        : ビューウィンドウオープン
    ' 引数            : view = 開くビューの番号
    ' 戻り値          : なし
    ' 備考            : なし
    '-----------------------------------------------------------------------
    Public Sub ViewOpenSub(ByVal view As Integer)

        ' 開かれている子ウィンドウがある場合...
        If Me.ActiveMdiChild IsNot Nothing Then
            ' ウィンドウサイズの保存...
            WindowSizeSaveSub()
            ' 子ウィンドウを消す
            ' Disposed as well: Mono leaves a child closed under an open dialog (settings) undisposed,
            ' and Show would bring the old form back.
            Dim child As Form = Me.ActiveMdiChild
            ' Only the active child is closed; before that, WindowSizeSaveSub records the main
            ' window bounds, so they can be restored exactly below.
            child.Close()
            ' Because the old child is disposed, the next use of the same default-instance form
            ' name (for example frmScheduleView when switching between views 1 and 3) gives a
            ' fresh form instead of reviving the disposed one.
            child.Dispose()
        End If

        ' 現在のビュー情報を更新
        CurrentView = view

        ' 現在のビュー番号のメニュー等表示状態を更新
        MenuEnabledSub(CurrentView)

        ' ウィンドウサイズの復元...
        Me.Top = CType(GetRegInfo("Startup", "MDITop", 0), Integer)
        ' The restore defaults are 0 for position and the current size for Width and Height, so
        ' with nothing stored the window keeps its designer size at the top-left of the screen.
        Me.Left = CType(GetRegInfo("Startup", "MDILeft", 0), Integer)
        Me.Width = CType(GetRegInfo("Startup", "MDIWidth", Me.Width), Integer)
        Me.Height = CType(GetRegInfo("Startup", "MDIHeight", Me.Height), Integer)
        ' The stored state is applied after the bounds; if the window closed while maximized, only
        ' the state changes and the earlier Normal bounds stay in place for a later restore.
        Me.WindowState = CType(GetRegInfo("Startup", "WindowState", 0), FormWindowState)

        ' Views 1 and 3 both open frmScheduleView and differ here only in the window title; the
        ' Excel export likewise reads frmScheduleView.DataGridView1 for both.
        Select Case CurrentView

            Case 0  ' 入力
                Me.Text = "徒然MyGarden.NX／農作業の入力"
                frmDataInput.MdiParent = Me
                frmDataInput.Show()

            Case 1  ' テーブルビュー
                Me.Text = "徒然MyGarden.NX／テーブルビュー"
                frmScheduleView.MdiParent = Me
                frmScheduleView.Show()

            Case 2  ' リストビュー
                Me.Text = "徒然MyGarden.NX／リストビュー"
                frmListView.MdiParent = Me
                frmListView.Show()

            Case 3  ' スケジュールビュー
                Me.Text = "徒然MyGarden.NX／スケジュールビュー"
                frmScheduleView.MdiParent = Me
                frmScheduleView.Show()

            Case 4  ' 写真ビュー
                Me.Text = "徒然MyGarden.NX／写真ビュー"
                frmPhotoView.MdiParent = Me
                frmPhotoView.Show()


            Case 5  ' レイアウト
                Me.Text = "徒然MyGarden.NX／菜園レイアウトの入力"

                frm菜園Layout.MdiParent = Me

                frm菜園Layout.Show()

            Case 6  ' サマリービュー
                Me.Text = "徒然MyGarden.NX／サマリービュー"
                frmSummaryView.MdiParent = Me
                frmSummaryView.Show()

        End Select

        ' The status strip is transparent from Load until the first view opens; after that it
        ' takes BaseMiddleColor2.
        StatusStrip1.BackColor = BaseMiddleColor2


    End Sub


#Region "----- フォームにまつわる処理 -----"
    '-----------------------------------------------------------------------
    ' プロシージャ    : WindowSizeSaveSub
    ' 処理説明        : ウィンドウサイズの保存
    ' 引数            : なし
    ' 戻り値          : なし
    ' 備考            : 現在のフォームの位置・サイズをレジストリに保存
    '                   通常状態の場合のみ位置・サイズを保存する
    '-----------------------------------------------------------------------
    Private Sub WindowSizeSaveSub()

        ' Position and size are written only in Normal state, because while maximized or minimized
        ' they describe that geometry and would overwrite the normal bounds that ViewOpenSub
        ' restores.
        If Me.WindowState = FormWindowState.Normal Then
            ' フォームの座標・サイズを保存する
            Call SaveRegInfo("Startup", "MDITop", Me.Top)
            Call SaveRegInfo("Startup", "MDILeft", Me.Left)
            Call SaveRegInfo("Startup", "MDIWidth", Me.Width)
            Call SaveRegInfo("Startup", "MDIHeight", Me.Height)
        End If
        ' The state itself is always written, so a window closed while maximized reopens
        ' maximized; closing while minimized stores Minimized as well.
        Call SaveRegInfo("Startup", "WindowState", Me.WindowState)

    End Sub

#End Region

#Region "----- ヘルプ表示 -----"
    '-----------------------------------------------------------------------
    ' プロシージャ    : HelpSub
    ' 処理説明        : ヘルプファイルのオープン
    ' 引数            : なし
    ' 戻り値          : なし
    ' 備考            : なし
    '-----------------------------------------------------------------------
    Private Sub HelpSub()
        Try
            ' Process.Start opens Help.htm from the Html folder under the program folder through
            ' the shell's file association; any exception, such as a missing file or no handler,
            ' ends in the message below.
            Process.Start(Application.StartupPath & "\Html\Help.htm")
        Catch ex As Exception
            MsgBox("操作説明のファイルが存在しません", MsgBoxStyle.Critical Or _
                   MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
        End Try
    End Sub
#End Region

    '-----------------------------------------------------------------------
    ' プロシージャ    : MenuEnabledSub
    ' 処理説明        : メニュー等の表示状態の更新
    ' 引数            : view = 開くビューの番号
    ' 戻り値          : なし
    ' 備考            : なし
    '-----------------------------------------------------------------------
    Private Sub MenuEnabledSub(ByVal view As Integer)

        ' Every item is first reset to its default, so entries that the previous view disabled
        ' come back before the new view's rules are applied.
        mnCalendarView.Enabled = True
        tsCalendarView.Enabled = True
        mnTableView.Enabled = True
        tsTableView.Enabled = True
        mnListView.Enabled = True
        tsListView.Enabled = True
        mnScheduleView.Enabled = True
        tsScheduleView.Enabled = True
        mnPhotoView.Enabled = True
        tsPhotoView.Enabled = True
        mnLayout.Enabled = True
        tsLayout.Enabled = True
        mnSummaryView.Enabled = True
        tsSummaryView.Enabled = True
        mnExcel.Enabled = True
        tsExcel.Enabled = True
        ' The calendar maintenance items are off by default and turned on only for view 0, where
        ' frmDataInput is the open child that their helpers refresh.
        mnSekkiMainte.Enabled = False
        tsSekkiMainte.Enabled = False
        mnHoliday.Enabled = False
        tsHoliday.Enabled = False
        mnKinenbi.Enabled = False
        tsKinenbi.Enabled = False
        Select Case view

            Case 0  ' 入力
                ' In each view, the menu item and toolbar button that would reopen the current
                ' view are disabled, so ViewOpenSub is never asked to replace a view with itself
                ' from the UI.
                mnCalendarView.Enabled = False
                tsCalendarView.Enabled = False
                mnSekkiMainte.Enabled = True
                tsSekkiMainte.Enabled = True
                mnHoliday.Enabled = True
                tsHoliday.Enabled = True
                ' The anniversary entries follow KinenbiFlag even in view 0, matching the check
                ' made in Load.
                mnKinenbi.Enabled = Not KinenbiFlag
                tsKinenbi.Enabled = Not KinenbiFlag

            Case 1  ' テーブルビュー
                mnTableView.Enabled = False
                tsTableView.Enabled = False

            Case 2  ' リストビュー
                mnListView.Enabled = False
                tsListView.Enabled = False

            Case 3  ' スケジュールビュー
                mnScheduleView.Enabled = False
                tsScheduleView.Enabled = False

            Case 4  ' 写真ビュー
                mnPhotoView.Enabled = False
                tsPhotoView.Enabled = False

                ' The photo view has no Excel routine in either dispatch, so its export entries
                ' are turned off.
                mnExcel.Enabled = False
                tsExcel.Enabled = False

            Case 5  ' レイアウト
                mnLayout.Enabled = False
                tsLayout.Enabled = False

            Case 6  ' サマリービュー
                mnSummaryView.Enabled = False
                tsSummaryView.Enabled = False

        End Select

    End Sub


#Region "------ 休日登録のチェック ------"
    Private Sub YasumiTorokuCheckSub()
        Dim xmlNode As XmlElement
        Dim MsgStr As String

        ' The XPath matches any 休日 element anywhere in xmlHoDoc whose date attribute begins with
        ' the current four-digit year; Nothing means no holiday has been registered for this year.
        xmlNode = xmlHoDoc.SelectSingleNode("//休日[starts-with(@date,'" & Today.ToString("yyyy") & "')]")
        If xmlNode Is Nothing Then
            MsgStr = Today.Year & "年の休日が未登録のようです。メインメニューの「休日登録」から休日を登録して下さい。"
            ' This is only an information box; startup continues whether or not holidays are
            ' registered.
            MsgBox(MsgStr, MsgBoxStyle.Information Or _
                                     MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
        End If

    End Sub
#End Region

#Region "------ 簡易バックアップの呼び出し ------"
    Private Sub doBackupSub(ByVal pnt As Point)

        ' A new dialog instance is made on each call and disposed after ShowDialog returns;
        ' LocationXLink and LocationYLink are set beforehand so the dialog can position itself
        ' under the clicked button or menu.
        Dim myForm As New frmBackup
        myForm.LocationXLink = pnt.X
        myForm.LocationYLink = pnt.Y + 60 * perDPIY
        myForm.ShowDialog()

        myForm.Dispose()

    End Sub

#End Region

    '-----------------------------------------------------------------------
    ' プロシージャ    : doExportSub
    ' 処理説明        : エクスポートダイアログ表示
    ' 引数            : pnt = ボタンの位置情報
    ' 戻り値          : なし
    ' 備考            : なし
    '-----------------------------------------------------------------------
    Private Sub doExportSub(ByVal pnt As Point)

        ' The export dialog is created, placed below the clicked button or menu header, shown
        ' modally and disposed on each call, in the same way as the backup dialog.
        Dim myForm As New frmExport

        ' 表示位置
        myForm.LocationXLink = pnt.X
        myForm.LocationYLink = pnt.Y + 60 * perDPIY
        myForm.ShowDialog()
        myForm.Dispose()

    End Sub

#Region "------二十四節季と雑節の登録------"
    Private Sub doSekkiMainteSub()

        Dim myForm As frmSekkiMain
        myForm = New frmSekkiMain()
        myForm.ShowDialog()
        myForm.Dispose()
        ' After the modal dialog closes, the input calendar is redrawn so the edits show; this
        ' depends on frmDataInput being the open child, which MenuEnabledSub guarantees by
        ' enabling this action only in view 0.
        frmDataInput.CalendarEditSub()
    End Sub
#End Region

#Region "------休日の登録------"
    Private Sub doHolidaySub()

        Dim myForm As frmHolidayMain
        myForm = New frmHolidayMain()
        myForm.ShowDialog()
        myForm.Dispose()
        ' The same refresh runs after the holiday dialog; the startup holiday check does not run
        ' again here.
        frmDataInput.CalendarEditSub()
    End Sub
#End Region

#Region "-----記念日入力フォームの呼び出し------"
    Private Sub doKinenbiSub()

        Dim myForm As Kinenbi.frmMain
        myForm = New Kinenbi.frmMain
        ' The background color and the XML path are passed in before the dialog is shown; no
        ' calendar refresh follows it.
        myForm.BgColor = BaseColor       ' 背景色の設定
        myForm.KinenbiXMLPath = kinenbiXmlFile
        myForm.ShowDialog()
        myForm.Dispose()
    End Sub
#End Region

#Region "------環境設定ダイアログの呼び出し------"
    Private Sub doConfigurationSub(ByVal pnt As Point)

        Dim myForm As New frmConfiguration
        myForm.LocationXLink = pnt.X
        ' Here the 60-pixel offset is not multiplied by perDPIY, so this dialog sits the same
        ' pixel distance below the button at any DPI.
        myForm.LocationYLink = pnt.Y + 60
        myForm.ShowDialog()
        myForm.Dispose()

    End Sub
#End Region

#Region "------Excelへデータの出力------"

    ' 出力処理......................................................................................
    '    入力画面は表の形式なので結合セルだらけなること必須なような気がした
    '                   何とかは硬さで勝負なので、それなら目を出す要素を取り払ってしまえ、ってことで
    '                   とりあえず普通の入力項目だけ出力して発色色塗りだけ赤色に反映する
    Private Sub doExcelSub1()
        Try
            Dim xlAppl As Excel.Application
            Dim xlBooks As Excel.Workbooks
            Dim xlBook As Excel.Workbook
            Dim xlSheets As Excel.Sheets
            Dim xlSheet As Excel.Worksheet

            ' 2013/06/25 農作業入力項目の追加 (No.001)
            For cn As Integer = 0 To 2
                ' Before anything is read, the first of the three DgvNoushigotoArray grids that
                ' holds focus gets InputCalendarTextBoxSet called for it; Exit For stops after
                ' that one grid.
                If DgvNoushigotoArray(cn).ContainsFocus = True Then
                    Call InputCalendarTextBoxSet(cn)
                    Exit For
                End If
            Next

            ' Excelインスタンスの作成
            xlAppl = CType(CreateObject("Excel.Application"), Excel.Application)


            ' 新しいブックを再生成してないことを信頼して、、、
            xlAppl.SheetsInNewWorkbook = 1

            ' 新しいブックを生成(ブックの集合に新しくエントリを追加)
            xlBooks = xlAppl.Workbooks
            xlBook = xlBooks.Add

            ' ブック内からシートを生成, ファイルを開いて処理している(起動時に生成されたシート)
            xlSheets = xlBook.Sheets
            xlSheet = xlSheets(1)

            ' シート名を設定
            xlSheet.Name = "入力画面"

            ' Excelを表示
            xlAppl.Visible = True

            ' 表のフォント設定
            xlAppl.Range(xlAppl.Cells(1, 1), xlAppl.Cells(999, 7)).Font.Name = "メイリオ"
            xlAppl.Range(xlAppl.Cells(1, 1), xlAppl.Cells(999, 7)).Font.Size = 9

            xlAppl.Range(xlAppl.Cells(1, 1), xlAppl.Cells(1, 7)).MergeCells = True
            xlAppl.Cells(1, 1).VerticalAlignment = Excel.Constants.xlBottom
            xlAppl.Cells(1, 1) = "【　入力画面　】"

            xlAppl.Range(xlAppl.Cells(3, 1), xlAppl.Cells(3, 7)).MergeCells = True
            xlAppl.Cells(3, 1).VerticalAlignment = Excel.Constants.xlBottom
            ' Row 3 shows the parent node's text and the current node's text; if NodeSearch finds
            ' no node or the node has no parent, the resulting exception ends the export through
            ' the Catch.
            xlAppl.Cells(3, 1) = NodeSearch(frmDataInput.TreeView1, CurNodeKey).Parent.Text & "/" & CurNodeText

            ' 列幅
            xlAppl.Range(xlAppl.Columns(1), xlAppl.Columns(7)).ColumnWidth = 20
            ' The first block starts at row 5 and is labelled with the month before Togetu: Togetu
            ' & "/01" is parsed as a date and one month is subtracted, so a January Togetu gives
            ' December of the year before.
            Call ExcelEngineSub(xlAppl, frmDataInput.DGView1, 5, Format(DateAdd(DateInterval.Month, -1, CDate(Togetu & "/01")), "yyyy/MM"))

            ' When two calendars are shown, the second block starts at row 20 with Togetu's own
            ' label; the first block takes rows 5 to 18, so one blank row separates them.
            If CalenSu = 2 Then
                Call ExcelEngineSub(xlAppl, frmDataInput.DGView2, 20, Togetu)
            End If


            ' AutoFit runs after all cells are filled, so the multi-line day cells written by
            ' ExcelEngineSub get enough height.
            xlSheet.Rows.AutoFit()          ' サイズの自動設定

            Call ExcelSaveSub(xlBook)

            ' The COM references are cleared here; Excel itself stays open and visible with the
            ' new workbook.
            xlSheet = Nothing
            xlSheets = Nothing
            xlBook = Nothing
            xlBooks = Nothing
            xlAppl = Nothing

        Catch ex As Exception
            Call ExcelExceptionMsgSub(ex)
        End Try
    End Sub

    ' 出力メインエンジン............................................................................
    Private Sub ExcelEngineSub(ByRef xlAppl As Excel.Application, ByRef DGView() As DataGridView, ByVal TopRow As Integer, ByVal getudo As String)

        ' Writes one calendar month of 42 day grids, six weeks of seven days, to the sheet: row
        ' TopRow holds the month label, TopRow+1 the weekday names, and each week takes two rows
        ' (date, then entries).
        Dim p As Integer
        Dim pd As Integer
        Dim i, j As Integer

        ' 月度・曜日
        xlAppl.Cells(TopRow, 1) = "'" & getudo
        ' ColorTranslator.ToWin32 gives the BGR-ordered value that Excel's Interior.Color expects,
        ' so the fill matches the application's BaseMiddleColor2.
        xlAppl.Range(xlAppl.Cells(TopRow + 1, 1), xlAppl.Cells(TopRow + 1, 7)).Interior.Color = ColorTranslator.ToWin32(BaseMiddleColor2)
        xlAppl.Range(xlAppl.Cells(TopRow + 1, 1), xlAppl.Cells(TopRow + 1, 7)).HorizontalAlignment = Excel.Constants.xlCenter

        For j = 0 To 6
            xlAppl.Cells(TopRow + 1, j + 1) = Yobi(j)
            ' Excel reads Font.Color in BGR order, so &HFF0000 shows Saturday in blue and &HFF in
            ' the 日 branch shows Sunday in red.
            If Yobi(j) = "土" Then
                xlAppl.Cells(TopRow + 1, j + 1).font.color = &HFF0000           ' ついでにフォント色も区別
            End If
            If Yobi(j) = "日" Then
                xlAppl.Cells(TopRow + 1, j + 1).font.color = &HFF            ' ついでにフォント色も区別
            End If
        Next j

        ' 入力項目
        For i = 0 To 41
            ' For day index i, p is the week (0–5) and pd the column (1–7); with TopRow 5 and i =
            ' 9, p = 1, pd = 3 and j = 9, so the date goes to row 9, column 3, and its entries to
            ' row 10.
            p = Int(i / 7)          ' 何番目のセルか
            pd = (i - p * 7) + 1    ' 代表データ列位置
            j = (p * 2) + TopRow + 2  ' 下行位置

            xlAppl.Cells(j, pd).HorizontalAlignment = Excel.Constants.xlCenter
            ' The first column header of each day grid holds that day's date label, and it is
            ' written to the week's date row.
            xlAppl.Cells(j, pd) = DGView(i).Columns(0).HeaderText                 ' 日付
            xlAppl.Cells(j, pd).Interior.Color = ColorTranslator.ToWin32(BaseMiddleColor2)

        Next i

        ' The second pass recomputes the same p, pd and j and writes into row j + 1, the entry row
        ' under each date.
        For i = 0 To 41
            p = Int(i / 7)          ' 何番目のセルか
            pd = (i - p * 7) + 1    ' 代表データ列位置
            j = (p * 2) + TopRow + 2  ' 下行位置

            xlAppl.Cells(j + 1, pd).VerticalAlignment = Excel.Constants.xlTop
            ' The cell is emptied first because the inner loop builds its value by appending to
            ' the cell's current Text.
            xlAppl.Cells(j + 1, pd) = ""
            For n As Integer = 0 To DGView(i).RowCount - 1
                ' Each grid row's first-column value is appended with a newline; rows "A" and "B"
                ' give "A", newline, "B", newline, and an empty grid leaves the cell blank.
                xlAppl.Cells(j + 1, pd) = (xlAppl.Cells(j + 1, pd).Text & DGView(i)(0, n).Value & vbNewLine)
            Next n

        Next i


        ' 罫線................................................................................
        xlAppl.Range(xlAppl.Cells(TopRow + 1, 1), xlAppl.Cells(TopRow + 1, 7)).Borders(Excel.XlBordersIndex.xlEdgeTop).Weight = Excel.XlBorderWeight.xlMedium
        xlAppl.Range(xlAppl.Cells(TopRow + 1, 1), xlAppl.Cells(TopRow + 13, 1)).Borders(Excel.XlBordersIndex.xlEdgeLeft).Weight = Excel.XlBorderWeight.xlMedium
        xlAppl.Range(xlAppl.Cells(TopRow + 1, 3), xlAppl.Cells(TopRow + 13, 7)).Borders(Excel.XlBordersIndex.xlEdgeRight).Weight = Excel.XlBorderWeight.xlMedium
        xlAppl.Range(xlAppl.Cells(TopRow + 13, 1), xlAppl.Cells(TopRow + 13, 7)).Borders(Excel.XlBordersIndex.xlEdgeBottom).Weight = Excel.XlBorderWeight.xlMedium

        ' A thin line is drawn above each week's date row, at TopRow+2, +4 and on up to +12, which
        ' separates the six weeks.
        For j = TopRow + 2 To TopRow + 12 Step 2
            xlAppl.Range(xlAppl.Cells(j, 1), xlAppl.Cells(j, 7)).Borders(Excel.XlBordersIndex.xlEdgeTop).Weight = Excel.XlBorderWeight.xlThin
        Next j
        ' Dotted vertical lines separate the seven day columns inside the block.
        xlAppl.Range(xlAppl.Cells(TopRow + 1, 1), xlAppl.Cells(TopRow + 132, 7)).Borders(Excel.XlBordersIndex.xlInsideVertical).LineStyle = Excel.XlLineStyle.xlDot

    End Sub

    ' 出力処理......................................................................................
    Private Sub doExcelSub2()

        Dim pj As Integer
        Try
            Dim i, j As Integer

            ' The sheet uses colmax + 1 columns, because column 1 holds the grid's row headers and
            ' grid column j goes to sheet column j + 2.
            Dim colmax As Integer = frmScheduleView.DataGridView1.ColumnCount
            Dim xlAppl As Excel.Application
            Dim xlBooks As Excel.Workbooks
            Dim xlBook As Excel.Workbook
            Dim xlSheets As Excel.Sheets
            Dim xlSheet As Excel.Worksheet

            ' 2013/06/25 農作業入力項目の追加 (No.001)
            For cn As Integer = 0 To 2
                If DgvNoushigotoArray(cn).ContainsFocus = True Then
                    Call InputCalendarTextBoxSet(cn)
                    Exit For
                End If
            Next

            ' Excelインスタンスの作成
            xlAppl = CType(CreateObject("Excel.Application"), Excel.Application)


            ' 新しいブックを再生成してないことを信頼して、、、
            xlAppl.SheetsInNewWorkbook = 1

            ' 新しいブックを生成(ブックの集合に新しくエントリを追加)
            xlBooks = xlAppl.Workbooks
            xlBook = xlBooks.Add

            ' ブック内からシートを生成, ファイルを開いて処理している(起動時に生成されたシート)
            xlSheets = xlBook.Sheets
            xlSheet = xlSheets(1)

            ' シート名を設定
            xlSheet.Name = "テーブルビュー"

            ' Excelを表示
            xlAppl.Visible = True

            ' 列幅
            xlAppl.Columns(1).ColumnWidth = 12
            ' Column 1 (the row headers) is 12 wide and each grid column is 20 wide.
            For j = 1 To colmax
                xlAppl.Columns(j + 1).ColumnWidth = 20
            Next j

            ' 表のフォント設定
            xlAppl.Range(xlAppl.Cells(1, 1), xlAppl.Cells(999, colmax + 1)).Font.Name = "メイリオ"
            xlAppl.Range(xlAppl.Cells(1, 1), xlAppl.Cells(999, colmax + 1)).Font.Size = 9

            xlAppl.Range(xlAppl.Cells(1, 1), xlAppl.Cells(1, colmax + 1)).MergeCells = True
            xlAppl.Cells(1, 1).VerticalAlignment = Excel.Constants.xlCenter
            xlAppl.Cells(1, 1) = "【　テーブルビュー　】"

            xlAppl.Range(xlAppl.Cells(3, 1), xlAppl.Cells(3, colmax + 1)).Interior.Color = ColorTranslator.ToWin32(BaseMiddleColor2)
            xlAppl.Range(xlAppl.Cells(3, 1), xlAppl.Cells(3, colmax + 1)).HorizontalAlignment = Excel.Constants.xlCenter
            ' The top-left header cell is labelled 作物 above the row-header column.
            xlAppl.Cells(3, 1) = "作物"

            ' 農作業項目......................................
            For j = 0 To colmax - 1
                xlAppl.Cells(3, j + 2) = frmScheduleView.DataGridView1.Columns(j).HeaderCell.Value

                ' IndexOf > 0 counts a match only after the first character of the header; 日 is
                ' tested first, so a header containing both 日 and 土 is colored red.
                If frmScheduleView.DataGridView1.Columns(j).HeaderCell.Value.ToString.IndexOf("日") > 0 Then
                    xlAppl.Cells(3, j + 2).Font.Color = &HFF            ' フォントの色を変更可
                ElseIf frmScheduleView.DataGridView1.Columns(j).HeaderCell.Value.ToString.IndexOf("土") > 0 Then
                    xlAppl.Cells(3, j + 2).Font.Color = &HFF0000        ' フォントの色を変更可
                End If
            Next j

            ' Alignment and wrapping are set for a fixed block down to row 999 instead of the
            ' actual number of rows.
            xlAppl.Range(xlAppl.Cells(4, 1), xlAppl.Cells(999, 1)).HorizontalAlignment = Excel.Constants.xlRight
            xlAppl.Range(xlAppl.Cells(4, 2), xlAppl.Cells(999, colmax + 1)).HorizontalAlignment = Excel.Constants.xlLeft
            xlAppl.Range(xlAppl.Cells(4, 1), xlAppl.Cells(999, colmax + 1)).VerticalAlignment = Excel.Constants.xlTop
            xlAppl.Range(xlAppl.Cells(4, 2), xlAppl.Cells(999, colmax + 1)).WrapText = True

            ' 作物ごと......................................
            pj = 3
            For i = 0 To frmScheduleView.DataGridView1.RowCount - 1
                pj += 1
                xlAppl.Cells(pj, 1) = frmScheduleView.DataGridView1.Rows(i).HeaderCell.Value
                xlAppl.Cells(pj, 1).Interior.Color = ColorTranslator.ToWin32(BaseMiddleColor2)

                For j = 0 To frmScheduleView.DataGridView1.ColumnCount - 1
                    ' The grid indexer takes (column, row), so DataGridView1(j, i) is column j of
                    ' row i, written to sheet row pj and column j + 2.
                    xlAppl.Cells(pj, j + 2) = frmScheduleView.DataGridView1(j, i).Value
                Next j
            Next i

            ' 罫線....................................................................................
            xlAppl.Range(xlAppl.Cells(3, 1), xlAppl.Cells(pj, colmax + 1)).Borders(Excel.XlBordersIndex.xlEdgeTop).Weight = Excel.XlBorderWeight.xlMedium
            xlAppl.Range(xlAppl.Cells(4, 1), xlAppl.Cells(4, colmax + 1)).Borders(Excel.XlBordersIndex.xlEdgeTop).Weight = Excel.XlBorderWeight.xlThin
            xlAppl.Range(xlAppl.Cells(3, 1), xlAppl.Cells(pj, 1)).Borders(Excel.XlBordersIndex.xlEdgeLeft).Weight = Excel.XlBorderWeight.xlMedium
            xlAppl.Range(xlAppl.Cells(3, 2), xlAppl.Cells(pj, colmax + 1)).Borders(Excel.XlBordersIndex.xlEdgeRight).Weight = Excel.XlBorderWeight.xlMedium
            xlAppl.Range(xlAppl.Cells(pj, 1), xlAppl.Cells(pj, colmax + 1)).Borders(Excel.XlBordersIndex.xlEdgeBottom).Weight = Excel.XlBorderWeight.xlMedium
            xlAppl.Range(xlAppl.Cells(3, 1), xlAppl.Cells(pj, colmax + 1)).Borders(Excel.XlBordersIndex.xlInsideVertical).Weight = Excel.XlBorderWeight.xlThin

            xlSheet.Rows.AutoFit()          ' サイズの自動設定

            Call ExcelSaveSub(xlBook)

            xlSheet = Nothing
            xlSheets = Nothing
            xlBook = Nothing
            xlBooks = Nothing
            xlAppl = Nothing

        Catch ex As Exception
            Call ExcelExceptionMsgSub(ex)
        End Try
    End Sub
    Private Sub doExcelSub3()

        Dim pj As Integer
        Try
            Dim i, j As Integer

            Dim colmax As Integer = frmListView.DataGridView1.ColumnCount
            Dim xlAppl As Excel.Application
            Dim xlBooks As Excel.Workbooks
            Dim xlBook As Excel.Workbook
            Dim xlSheets As Excel.Sheets
            Dim xlSheet As Excel.Worksheet

            ' 結合セル数......
            Dim margep As Integer = (frmListView.DataGridView1.ColumnCount - 1) / 2

            ' 2013/06/25 農作業入力項目の追加 (No.001)
            For cn As Integer = 0 To 2
                If DgvNoushigotoArray(cn).ContainsFocus = True Then
                    Call InputCalendarTextBoxSet(cn)
                    Exit For
                End If
            Next

            ' Excelインスタンスの作成
            xlAppl = CType(CreateObject("Excel.Application"), Excel.Application)


            ' 新しいブックを再生成してないことを信頼して、、、
            xlAppl.SheetsInNewWorkbook = 1

            ' 新しいブックを生成(ブックの集合に新しくエントリを追加)
            xlBooks = xlAppl.Workbooks
            xlBook = xlBooks.Add

            ' ブック内からシートを生成, ファイルを開いて処理している(起動時に生成されたシート)
            xlSheets = xlBook.Sheets
            xlSheet = xlSheets(1)

            ' シート名を設定
            xlSheet.Name = "リストビュー"

            ' Excelを表示
            xlAppl.Visible = True

            ' 列幅
            xlAppl.Columns(1).ColumnWidth = 7
            ' Column 1 holds the first grid column; each pair then takes a 3-wide column for the
            ' mark from grid column j*2+1 and a 40-wide column for the task name from grid column
            ' j*2+2.
            For j = 0 To margep - 1
                xlAppl.Columns(j * 2 + 2).ColumnWidth = 3       ' ダミー
                xlAppl.Columns(j * 2 + 3).ColumnWidth = 40      ' 作業名
            Next j

            ' 表のフォント設定
            xlAppl.Range(xlAppl.Cells(1, 1), xlAppl.Cells(999, colmax)).Font.Name = "メイリオ"
            xlAppl.Range(xlAppl.Cells(1, 1), xlAppl.Cells(999, colmax)).Font.Size = 9

            xlAppl.Range(xlAppl.Cells(1, 1), xlAppl.Cells(1, colmax)).MergeCells = True
            xlAppl.Cells(1, 1).VerticalAlignment = Excel.Constants.xlCenter
            xlAppl.Cells(1, 1) = "【　リストビュー　】"

            xlAppl.Range(xlAppl.Cells(3, 1), xlAppl.Cells(3, colmax)).Interior.Color = ColorTranslator.ToWin32(BaseMiddleColor2)
            xlAppl.Range(xlAppl.Cells(3, 1), xlAppl.Cells(3, colmax)).HorizontalAlignment = Excel.Constants.xlCenter

            ' 農作業項目......................................
            For j = 0 To margep - 1
                ' Grid column k lands in sheet column k + 1; for j = 1, sheet columns 4 and 5 are
                ' merged and get the header of grid column 4.
                xlAppl.Range(xlAppl.Cells(3, j * 2 + 2), xlAppl.Cells(3, j * 2 + 3)).MergeCells = True
                xlAppl.Cells(3, j * 2 + 2) = frmListView.DataGridView1.Columns(j * 2 + 2).HeaderText
            Next j

            xlAppl.Range(xlAppl.Cells(4, 1), xlAppl.Cells(999, 1)).HorizontalAlignment = Excel.Constants.xlRight

            For j = 0 To margep - 1
                xlAppl.Range(xlAppl.Cells(4, j * 2 + 2), xlAppl.Cells(999, j * 2 + 2)).HorizontalAlignment = Excel.Constants.xlCenter
                xlAppl.Range(xlAppl.Cells(4, j * 2 + 3), xlAppl.Cells(999, j * 2 + 3)).HorizontalAlignment = Excel.Constants.xlLeft
            Next j

            ' ついでに色づけ処理いるかなぁ
            pj = 3
            For i = 0 To frmListView.DataGridView1.RowCount - 1
                pj += 1
                ' The apostrophe makes Excel keep the first-column value as text instead of
                ' converting it.
                xlAppl.Cells(pj, 1) = "'" & frmListView.DataGridView1(0, i).Value
                For j = 0 To margep - 1
                    xlAppl.Cells(pj, j * 2 + 2) = frmListView.DataGridView1(j * 2 + 1, i).Value
                    ' 日付がらみの色づけ処理....................................................................
                    If frmListView.DataGridView1(j * 2 + 1, i).Value Is Nothing = False Then
                        ' 日曜日
                        If frmListView.DataGridView1(j * 2 + 1, i).Value.ToString.IndexOf("日") >= 0 Then
                            xlAppl.Cells(pj, j * 2 + 2).Font.Color = &HFF            ' ついでにフォント色も区別
                            ' 土曜日
                        ElseIf frmListView.DataGridView1(j * 2 + 1, i).Value.ToString.IndexOf("土") >= 0 Then
                            xlAppl.Cells(pj, j * 2 + 2).Font.Color = &HFF0000           ' ついでにフォント色も区別
                        End If
                    End If
                    xlAppl.Cells(pj, j * 2 + 3) = frmListView.DataGridView1(j * 2 + 2, i).Value
                Next j
            Next i

            ' The frame spans header row 3 to the last data row pj, with thin vertical lines
            ' between all columns, pair columns included.
            xlAppl.Range(xlAppl.Cells(3, 1), xlAppl.Cells(pj, colmax)).Borders(Excel.XlBordersIndex.xlEdgeTop).Weight = Excel.XlBorderWeight.xlMedium
            xlAppl.Range(xlAppl.Cells(3, 1), xlAppl.Cells(pj, 1)).Borders(Excel.XlBordersIndex.xlEdgeLeft).Weight = Excel.XlBorderWeight.xlMedium
            xlAppl.Range(xlAppl.Cells(3, 2), xlAppl.Cells(pj, colmax)).Borders(Excel.XlBordersIndex.xlEdgeRight).Weight = Excel.XlBorderWeight.xlMedium
            xlAppl.Range(xlAppl.Cells(pj, 1), xlAppl.Cells(pj, colmax)).Borders(Excel.XlBordersIndex.xlEdgeBottom).Weight = Excel.XlBorderWeight.xlMedium
            xlAppl.Range(xlAppl.Cells(3, 1), xlAppl.Cells(pj, colmax)).Borders(Excel.XlBordersIndex.xlInsideVertical).Weight = Excel.XlBorderWeight.xlThin

            xlSheet.Rows.AutoFit()          ' サイズの自動設定

            Call ExcelSaveSub(xlBook)

            xlSheet = Nothing
            xlSheets = Nothing
            xlBook = Nothing
            xlBooks = Nothing
            xlAppl = Nothing

        Catch ex As Exception
            Call ExcelExceptionMsgSub(ex)
        End Try
    End Sub
    Private Sub doExcelSub4()

        Dim pj As Integer
        Try
            Dim i, j As Integer

            ' colmax includes the row-header column, so the loops to colmax - 2 cover grid columns
            ' 0 to ColumnCount - 1, each written to sheet column j + 2.
            Dim colmax As Integer = frmScheduleView.DataGridView1.ColumnCount + 1
            Dim xlAppl As Excel.Application
            Dim xlBooks As Excel.Workbooks
            Dim xlBook As Excel.Workbook
            Dim xlSheets As Excel.Sheets
            Dim xlSheet As Excel.Worksheet

            ' Excelインスタンスの作成
            xlAppl = CType(CreateObject("Excel.Application"), Excel.Application)


            ' 新しいブックを再生成してないことを信頼して、、、
            xlAppl.SheetsInNewWorkbook = 1

            ' 新しいブックを生成(ブックの集合に新しくエントリを追加)
            xlBooks = xlAppl.Workbooks
            xlBook = xlBooks.Add

            ' ブック内からシートを生成, ファイルを開いて処理している(起動時に生成されたシート)
            xlSheets = xlBook.Sheets
            xlSheet = xlSheets(1)

            ' シート名を設定
            xlSheet.Name = "スケジュールビュー"

            ' Excelを表示
            xlAppl.Visible = True

            ' 列幅
            xlAppl.Columns(1).ColumnWidth = 15
            ' Column 1 (the row headers) is 15 wide and each schedule column is 25 wide.
            For j = 0 To colmax - 2
                xlAppl.Columns(j + 2).ColumnWidth = 25       ' 予定
            Next j

            ' 表のフォント設定
            xlAppl.Range(xlAppl.Cells(1, 1), xlAppl.Cells(999, colmax)).Font.Name = "メイリオ"
            xlAppl.Range(xlAppl.Cells(1, 1), xlAppl.Cells(999, colmax)).Font.Size = 9

            xlAppl.Range(xlAppl.Cells(1, 1), xlAppl.Cells(1, colmax)).MergeCells = True
            xlAppl.Cells(1, 1).VerticalAlignment = Excel.Constants.xlCenter
            xlAppl.Cells(1, 1) = "【　スケジュールビュー　】"

            xlAppl.Range(xlAppl.Cells(3, 1), xlAppl.Cells(3, colmax)).Interior.Color = ColorTranslator.ToWin32(BaseMiddleColor2)
            xlAppl.Range(xlAppl.Cells(3, 1), xlAppl.Cells(3, colmax)).HorizontalAlignment = Excel.Constants.xlCenter

            ' The top-left header cell is left blank, above the row headers.
            xlAppl.Cells(3, 1) = ""

            For j = 0 To colmax - 2
                xlAppl.Cells(3, j + 2) = frmScheduleView.DataGridView1.Columns(j).HeaderText
            Next j

            xlAppl.Range(xlAppl.Cells(4, 1), xlAppl.Cells(999, 1)).HorizontalAlignment = Excel.Constants.xlRight
            xlAppl.Range(xlAppl.Cells(4, 2), xlAppl.Cells(999, colmax)).HorizontalAlignment = Excel.Constants.xlLeft

            pj = 3
            For i = 0 To frmScheduleView.DataGridView1.RowCount - 1
                pj += 1
                ' The row header of each grid row goes to column 1; the rows follow the same pj
                ' numbering as the table view, starting on row 4.
                xlAppl.Cells(pj, 1) = frmScheduleView.DataGridView1.Rows(i).HeaderCell.Value
                For j = 0 To colmax - 2
                    xlAppl.Cells(pj, j + 2) = frmScheduleView.DataGridView1(j, i).Value
                Next j
            Next i

            ' The same frame as the other grid exports: medium outside, thin vertical lines
            ' inside, from header row 3 to row pj.
            xlAppl.Range(xlAppl.Cells(3, 1), xlAppl.Cells(pj, colmax)).Borders(Excel.XlBordersIndex.xlEdgeTop).Weight = Excel.XlBorderWeight.xlMedium
            xlAppl.Range(xlAppl.Cells(3, 1), xlAppl.Cells(pj, 1)).Borders(Excel.XlBordersIndex.xlEdgeLeft).Weight = Excel.XlBorderWeight.xlMedium
            xlAppl.Range(xlAppl.Cells(3, 2), xlAppl.Cells(pj, colmax)).Borders(Excel.XlBordersIndex.xlEdgeRight).Weight = Excel.XlBorderWeight.xlMedium
            xlAppl.Range(xlAppl.Cells(pj, 1), xlAppl.Cells(pj, colmax)).Borders(Excel.XlBordersIndex.xlEdgeBottom).Weight = Excel.XlBorderWeight.xlMedium
            xlAppl.Range(xlAppl.Cells(3, 1), xlAppl.Cells(pj, colmax)).Borders(Excel.XlBordersIndex.xlInsideVertical).Weight = Excel.XlBorderWeight.xlThin

            xlSheet.Rows.AutoFit()          ' サイズの自動設定

            Call ExcelSaveSub(xlBook)

            xlSheet = Nothing
            xlSheets = Nothing
            xlBook = Nothing
            xlBooks = Nothing
            xlAppl = Nothing

        Catch ex As Exception
            Call ExcelExceptionMsgSub(ex)
        End Try
    End Sub
    Private Sub doExcelSub5()

        Try
            Dim xlAppl As Excel.Application
            Dim xlBooks As Excel.Workbooks
            Dim xlBook As Excel.Workbook
            Dim xlSheets As Excel.Sheets
            Dim xlSheet As Excel.Worksheet

            ' 2013/06/25 農作業入力項目の追加 (No.001)
            For cn As Integer = 0 To 2
                If DgvNoushigotoArray(cn).ContainsFocus = True Then
                    Call InputCalendarTextBoxSet(cn)
                    Exit For
                End If
            Next

            ' Excelインスタンスの作成
            xlAppl = CType(CreateObject("Excel.Application"), Excel.Application)


            ' 新しいブックを再生成してないことを信頼して、、、
            xlAppl.SheetsInNewWorkbook = 1

            ' 新しいブックを生成(ブックの集合に新しくエントリを追加)
            xlBooks = xlAppl.Workbooks
            xlBook = xlBooks.Add

            ' ブック内からシートを生成, ファイルを開いて処理している(起動時に生成されたシート)
            xlSheets = xlBook.Sheets
            xlSheet = xlSheets(1)

            ' シート名を設定
            xlSheet.Name = "菜園レイアウト"

            ' Excelを表示
            xlAppl.Visible = True

            ' The sheet mirrors the layout grid cell for cell: clm columns by row rows, starting
            ' one row below sp.
            Dim clm As Integer = frm菜園Layout.DataGridView1.ColumnCount
            Dim row As Integer = frm菜園Layout.DataGridView1.RowCount

            ' 表のフォント設定
            xlAppl.Range(xlAppl.Cells(1, 1), xlAppl.Cells(999, clm)).Font.Name = "メイリオ"
            xlAppl.Range(xlAppl.Cells(1, 1), xlAppl.Cells(999, clm)).Font.Size = 9
            xlAppl.Range(xlAppl.Cells(1, 1), xlAppl.Cells(1, clm)).MergeCells = True
            xlAppl.Cells(1, 1).VerticalAlignment = Excel.Constants.xlCenter
            xlAppl.Cells(1, 1) = "【　菜園レイアウト　】"

            Dim sp As Integer = 3

            xlAppl.Range(xlAppl.Columns(1), xlAppl.Columns(clm)).ColumnWidth = 10
            ' Grid rows get a fixed height of 50, so AutoFit is not called for this export.
            xlAppl.Range(xlAppl.Rows(sp + 1), xlAppl.Rows(sp + row)).RowHeight = 50
            ' The caption in row 3 joins LayoutCurNodeText with the selected tab's text; if no tab
            ' is selected, SelectedIndex is -1 and the lookup throws, which ends in the Catch.
            xlAppl.Cells(sp, 1) = "'" & frm菜園Layout.LayoutCurNodeText & "（" & frm菜園Layout.TabControl1.TabPages(frm菜園Layout.TabControl1.SelectedIndex).Text & "）"


            ' Sheet rows and columns are 1-based and the grid is 0-based and indexed (column,
            ' row); sheet cell (sp + 2, 2) = row 5, column 2 takes grid cell (1, 1).
            For r As Integer = 1 To row
                For c As Integer = 1 To clm
                    xlAppl.Cells(sp + r, c).HorizontalAlignment = Excel.Constants.xlCenter
                    xlAppl.Cells(sp + r, c) = frm菜園Layout.DataGridView1(c - 1, r - 1).Value
                    ' Each cell's own Style.BackColor is copied through ToWin32, so the sheet
                    ' keeps the plot colors shown on screen.
                    xlAppl.Cells(sp + r, c).Interior.Color = ColorTranslator.ToWin32(frm菜園Layout.DataGridView1(c - 1, r - 1).Style.BackColor)
                Next c
            Next r

            ' 枠部分↓
            xlAppl.Range(xlAppl.Cells(sp + 1, 1), xlAppl.Cells(sp + 1, clm)).Borders(Excel.XlBordersIndex.xlEdgeTop).Weight = Excel.XlBorderWeight.xlMedium
            xlAppl.Range(xlAppl.Cells(sp + 1, 1), xlAppl.Cells(sp + row, clm)).Borders(Excel.XlBordersIndex.xlEdgeLeft).Weight = Excel.XlBorderWeight.xlMedium
            xlAppl.Range(xlAppl.Cells(sp + 1, clm), xlAppl.Cells(sp + row, clm)).Borders(Excel.XlBordersIndex.xlEdgeRight).Weight = Excel.XlBorderWeight.xlMedium
            xlAppl.Range(xlAppl.Cells(sp + row, 1), xlAppl.Cells(sp + row, clm)).Borders(Excel.XlBordersIndex.xlEdgeBottom).Weight = Excel.XlBorderWeight.xlMedium

            xlAppl.Range(xlAppl.Cells(sp + 1, 1), xlAppl.Cells(sp + row, clm)).Borders(Excel.XlBordersIndex.xlInsideVertical).LineStyle = Excel.XlLineStyle.xlContinuous
            xlAppl.Range(xlAppl.Cells(sp + 1, 1), xlAppl.Cells(sp + row, clm)).Borders(Excel.XlBordersIndex.xlInsideHorizontal).LineStyle = Excel.XlLineStyle.xlContinuous

            ' The workbook is saved while Excel stays open and visible.
            Call ExcelSaveSub(xlBook)

            xlSheets = Nothing
            xlBook = Nothing
            xlBooks = Nothing
            xlAppl = Nothing

        Catch ex As Exception
            Call ExcelExceptionMsgSub(ex)
        End Try
    End Sub
    Private Sub doExcelSub6()

        Dim pj As Integer
        Try
            Dim i, j As Integer

            Dim clm As Integer = frmSummaryView.DataGridView1.ColumnCount
            Dim xlAppl As Excel.Application
            Dim xlBooks As Excel.Workbooks
            Dim xlBook As Excel.Workbook
            Dim xlSheets As Excel.Sheets
            Dim xlSheet As Excel.Worksheet


            ' 2013/06/25 農作業入力項目の追加 (No.001)
            For cn As Integer = 0 To 2
                If DgvNoushigotoArray(cn).ContainsFocus = True Then
                    Call InputCalendarTextBoxSet(cn)
                    Exit For
                End If
            Next

            ' Excelインスタンスの作成
            xlAppl = CType(CreateObject("Excel.Application"), Excel.Application)


            ' 新しいブックを再生成してないことを信頼して、、、
            xlAppl.SheetsInNewWorkbook = 1

            ' 新しいブックを生成(ブックの集合に新しくエントリを追加)
            xlBooks = xlAppl.Workbooks
            xlBook = xlBooks.Add

            ' ブック内からシートを生成, ファイルを開いて処理している(起動時に生成されたシート)
            xlSheets = xlBook.Sheets
            xlSheet = xlSheets(1)

            ' シート名を設定
            xlSheet.Name = "サマリービュー"

            ' Excelを表示
            xlAppl.Visible = True

            ' 列幅
            xlAppl.Columns(1).ColumnWidth = 12
            ' Column 1 is 12 wide and each of the clm grid columns is 25 wide.
            For j = 1 To clm
                xlAppl.Columns(j + 1).ColumnWidth = 25
            Next j
            ' 表のフォント設定
            xlAppl.Range(xlAppl.Cells(1, 1), xlAppl.Cells(999, clm + 1)).Font.Name = "メイリオ"
            xlAppl.Range(xlAppl.Cells(1, 1), xlAppl.Cells(999, clm + 1)).Font.Size = 9

            xlAppl.Range(xlAppl.Cells(1, 1), xlAppl.Cells(1, clm + 1)).MergeCells = True
            xlAppl.Cells(1, 1).VerticalAlignment = Excel.Constants.xlCenter
            xlAppl.Cells(1, 1) = "【　サマリービュー　】"

            ' The header row and the row-header cells use the fixed fill &H99CC99 instead of
            ' BaseMiddleColor2.
            xlAppl.Range(xlAppl.Cells(3, 1), xlAppl.Cells(3, clm + 1)).Interior.Color = &H99CC99
            xlAppl.Range(xlAppl.Cells(3, 1), xlAppl.Cells(3, clm + 1)).HorizontalAlignment = Excel.Constants.xlCenter

            xlAppl.Cells(3, 1) = "作物"
            For j = 0 To clm - 1
                ' The column headers are sequence numbers 1 to clm, not the grid's header text.
                xlAppl.Cells(3, j + 2) = j + 1
            Next j

            ' Alignment is set only for columns 1 and 2 of rows 4 to 999; other columns keep
            ' Excel's defaults.
            xlAppl.Range(xlAppl.Cells(4, 1), xlAppl.Cells(999, 1)).HorizontalAlignment = Excel.Constants.xlCenter
            xlAppl.Range(xlAppl.Cells(4, 2), xlAppl.Cells(999, 2)).HorizontalAlignment = Excel.Constants.xlLeft
            xlAppl.Range(xlAppl.Cells(4, 1), xlAppl.Cells(999, 2)).VerticalAlignment = Excel.Constants.xlTop

            ' ついでに色づけ処理いるかなぁ
            pj = 3
            For i = 0 To frmSummaryView.DataGridView1.RowCount - 1
                pj += 1
                ' The row header goes to column 1 and that cell gets the header fill.
                xlAppl.Cells(pj, 1) = frmSummaryView.DataGridView1.Rows(i).HeaderCell.Value

                xlAppl.Cells(pj, 1).Interior.Color = &H99CC99

                For j = 0 To frmSummaryView.DataGridView1.ColumnCount - 1
                    xlAppl.Cells(pj, j + 2) = frmSummaryView.DataGridView1(j, i).Value
                    ' A cell is filled only when both its row header and its value are non-empty;
                    ' VB's string comparison treats Nothing as "", so null cells and rows with no
                    ' header are left unfilled.
                    If frmSummaryView.DataGridView1.Rows(i).HeaderCell.Value <> "" Then
                        If frmSummaryView.DataGridView1(j, i).Value <> "" Then
                            xlAppl.Cells(pj, j + 2).Interior.Color = &H99CC99
                        End If
                    End If
                Next j
            Next i

            ' Same frame as the table view: medium outside, a thin line under the header row and
            ' thin vertical lines inside.
            xlAppl.Range(xlAppl.Cells(3, 1), xlAppl.Cells(pj, clm + 1)).Borders(Excel.XlBordersIndex.xlEdgeTop).Weight = Excel.XlBorderWeight.xlMedium
            xlAppl.Range(xlAppl.Cells(4, 1), xlAppl.Cells(4, clm + 1)).Borders(Excel.XlBordersIndex.xlEdgeTop).Weight = Excel.XlBorderWeight.xlThin
            xlAppl.Range(xlAppl.Cells(3, 1), xlAppl.Cells(pj, 1)).Borders(Excel.XlBordersIndex.xlEdgeLeft).Weight = Excel.XlBorderWeight.xlMedium
            xlAppl.Range(xlAppl.Cells(3, 2), xlAppl.Cells(pj, clm + 1)).Borders(Excel.XlBordersIndex.xlEdgeRight).Weight = Excel.XlBorderWeight.xlMedium
            xlAppl.Range(xlAppl.Cells(pj, 1), xlAppl.Cells(pj, clm + 1)).Borders(Excel.XlBordersIndex.xlEdgeBottom).Weight = Excel.XlBorderWeight.xlMedium
            xlAppl.Range(xlAppl.Cells(3, 1), xlAppl.Cells(pj, clm + 1)).Borders(Excel.XlBordersIndex.xlInsideVertical).Weight = Excel.XlBorderWeight.xlThin

            xlSheet.Rows.AutoFit()          ' サイズの自動設定

            Call ExcelSaveSub(xlBook)

            xlSheet = Nothing
            xlSheets = Nothing
            xlBook = Nothing
            xlBooks = Nothing
            xlAppl = Nothing

        Catch ex As Exception
            Call ExcelExceptionMsgSub(ex)
        End Try
    End Sub

    Private Sub ExcelSaveSub(ByRef xlBook As Excel.Workbook)

        Try

            ' Each export is saved to the same fixed file name in the user's temp folder, so a new
            ' export replaces the previous file.
            Dim strPathFile As String = System.IO.Path.GetTempPath() & "徒然MyGarden.xls"

            ' The old file is deleted first so that SaveAs does not stop on Excel's overwrite
            ' prompt.
            If System.IO.File.Exists(strPathFile) = True Then
                System.IO.File.Delete(strPathFile)
            End If

            ' Any failure, for example the previous export still open in Excel and locking the
            ' file, is swallowed, and the workbook stays open unsaved in the visible Excel window.
            xlBook.SaveAs(strPathFile)


        Catch ex As Exception

        End Try
    End Sub

    Private Sub ExcelExceptionMsgSub(ByRef ex As Exception)

        ' The message shows both ex.Message and ex.ToString, the latter adding the exception type
        ' and stack trace.
        MsgBox("何らかの原因により、Excelへの出力を行えませんでした" & vbCrLf & vbCrLf & _
                ex.Message & vbCrLf & vbCrLf & ex.ToString, MsgBoxStyle.Critical Or _
                               MsgBoxStyle.MsgBoxSetForeground Or _
                               MsgBoxStyle.Question, "徒然MyGarden.NX")

    End Sub

#End Region

    '-----------------------------------------------------------------------
    ' プロシージャ    : frmMDIForm_DragEnter
    ' 処理説明        : ドラッグ中に発生するイベント
    '                   ドラッグが入っている間中発生する感じ
    ' 引数   e        　: ドラッグされているデータ諸々
    '                       (UniformResourceLocator かファイルかの判定をしている)
    ' 戻り値          : なし
    ' 備考            : 画面スケールは１００％なこと必須だよキミぃ(あんまし理由知らない)
    '-----------------------------------------------------------------------
    Private Sub frmMDIForm_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        ' 2013/06/06 ドラッグ＆ドロップの実装

        If WindowState <> FormWindowState.Minimized AndAlso CurrentView = 0 AndAlso InputDGView IsNot Nothing Then
            ' Reacts only while the window is not minimized, the input view is open and
            ' InputDGView is set; in every other case the drag passes by unchanged.
            Dim fileNames() As String = Nothing

            'ドラッグされているデータにURLが含まれている場合、
            If e.Data.GetDataPresent("UniformResourceLocator") Then
                ' A dragged link brings the main window to the front so the user can reach the
                ' input view.
                Activate()

            Else
                'ドラッグされているデータからすべてのファイル名...
                fileNames = CType(e.Data.GetData(DataFormats.FileDrop), String())
                ' GetUpperBound(0) = 0 means exactly one file; dragging several files does not
                ' activate the window.
                If fileNames IsNot Nothing AndAlso fileNames.GetUpperBound(0) = 0 Then
                    Activate()
                End If

            End If
        End If


    End Sub

End Class
