' Shows a crop schedule as a grid with one block of rows per crop. The first three columns hold
' past entries (two weeks to half a year, one to two weeks, within one week), then one column per
' day for the chosen number of days from topDate, then a final column for anything later.
' DataReadSub reads the per-day .dat files under MyGardenPath into SakuDataTbl, DataSortSub can
' reorder crops by their earliest date, and DataGridViewReadySub and DataEditSub build the rows
' and cell tags; navigation, setting changes, deletions and drops all rerun this chain through
' DataReadAndEditSub. Each cell's Tag string carries the crop key, border type, category, presence
' flag, record number and date, and painting, clicking, the context menu and drag-and-drop all
' read their data back from it. The selection fields drive the red outlines and the photo, memo,
' link and garden-info panels. Dropping an entry on another day of the same crop adds it there,
' deletes the original and reloads.
Imports System.IO
Imports BelneTo.NX.Md日誌データReadWrite
Imports BelneTo.NX.Module1

Public Class frmScheduleView
    ''' <summary>
    ''' False until Shown has finished. The combo, checkbox, splitter, hover and tooltip handlers
    ''' test it, so setting controls during Load and Shown saves no settings, triggers no reload and
    ''' shows no tooltips.
    ''' </summary>
    Dim LoadSw As Boolean
    ''' <summary>
    ''' Date shown in column 3. Day column c shows topDate + (c − 3), and the final column starts at
    ''' topDate + day count.
    ''' </summary>
    Private topDate As Date        '先頭の日付

    ''' <summary>
    ''' Indexed as (crop index, grid column 0 to day count + 3, slot). Each filled element is a
    ''' tab-separated diary record with the diary file's date appended as one more tab field; empty
    ''' slots stay Nothing.
    ''' </summary>
    Private SakuDataTbl As String(,,)    '栽培予定データテーブル
    ''' <summary>
    ''' For each crop, the highest number of filled slots found in any one column. This is the
    ''' number of grid rows the crop occupies, and 0 hides the crop.
    ''' </summary>
    Private SakuMaxKensu As Integer()    '作物事の行数

    ''' <summary>
    ''' Earliest diary file date found for each crop, stored as text. DataSortSub uses it as the
    ''' sort key.
    ''' </summary>
    Private SakuHizukeTbl As String() '日付テーブル

    ''' <summary>
    ''' Scroll position captured before each reload. DataEditSub restores it only when the row still
    ''' exists.
    ''' </summary>
    Private FirstRowIdx As Integer  '再表示時に先頭だった行番号（-1:非表示の状態

    'DataGridView用
    Private SelDate As Date = Nothing      '選択状態の日付
    ''' <summary>
    ''' Compared with the first five characters of cell tags when painting and clicking. Nothing and
    ''' "" compare equal under VB string equality, so either means no crop is selected.
    ''' </summary>
    Private SelSakuKey As String = ""    '選択状態の作物キー
    ''' <summary>
    ''' Column of the selected cell, or -1. Painting uses it to place the outline in the past and
    ''' later columns, while day columns are matched through SelDate instead.
    ''' </summary>
    Private SelCol As Integer = -1
    ''' <summary>
    ''' Row of the selected cell, or -1. A second click on the same past or later cell clears the
    ''' selection only when both row and column match.
    ''' </summary>
    Private SelRow As Integer = -1

    ''' <summary>
    ''' Row header text colour saved on mouse enter and put back on mouse leave.
    ''' </summary>
    Dim ColorSave As Color '上記の退避用

    'Drag and Drop 用
    Dim srcRowIdx As Integer    'ドラッグ元の行
    Dim srcColIdx As Integer    'ドラッグ元の列
    Dim srcDate As Date         'ドラッグ元の日付
    Dim srcSakuKey As String    'ドラッグ元の作物キー
    Dim srcText As String       'ドラッグ元の名称
    ''' <summary>
    ''' Two-digit category taken from tag characters 7–8 and passed to DiaryAddSub on drop.
    ''' </summary>
    Dim srcClassId As Integer   'ドラッグ元の分類
    ''' <summary>
    ''' Record number from tag characters 10–12 minus one, since the tag stores it one-based.
    ''' </summary>
    Dim srcDataRowIdx As Integer 'ドラッグ元のデータ行（0～）

    ' コンテキストメニュー関連
    Dim csSelDate As Date          '右クリックで選択された栽培予定の日付
    Dim csSelSakuKey As String     '右クリックで選択された栽培予定の作物キー
    ''' <summary>
    ''' Record number from tag characters 10–12 minus one, passed to DiaryDeleteSub.
    ''' </summary>
    Dim csSelRowNo As Integer      '右クリックで選択された栽培予定の行番号（0～
    ''' <summary>
    ''' Cell text without its leading marker, cut to 14 characters plus "..." when long. Used in
    ''' both the menu item text and the delete confirmation.
    ''' </summary>
    Dim csDeleteText As String     '栽培予定（作物名＋分類名）

    ''' <summary>
    ''' Sets up colours, the photo area and the day-count and sort settings. Data loading waits for
    ''' Shown.
    ''' </summary>
    Private Sub frmScheduleView_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Keeps the change handlers idle while the combo box and checkbox are filled in below.
        LoadSw = False

        Me.ControlBox = False
        Me.WindowState = FormWindowState.Maximized

        ' ※デザイン上の色設定→デザインビューの表示中のタイミングでプロパティーを変更すると設定値に関係なく上書きされてしまう、という鬼設定
        Me.BackColor = BaseMiddleColor2
        Me.SplitContainer2.BackColor = BaseMiddleColor2
        Me.SplitContainer3.BackColor = BaseMiddleColor2
        RichTextBox1.BackColor = BaseMiddleColor2
        RichTextBox1.ReadOnly = True

        ' -1 means no scroll position to restore on the first load.
        FirstRowIdx = -1

        Panel4.BackColor = BaseMiddleColor2

        MemoLargeBtn.Visible = False

        ' ステータスバー消去
        frmMDIForm.ssLabel2.Text = ""
        frmMDIForm.ssLabel3.Text = ""
        frmMDIForm.ssLabel4.Text = ""

        ' 本日の日付を取得
        topDate = Today

        ' 栽培日誌入力画面の菜園写真表示域初期化処理 
        Call PhotoControlArrayDefineSub(Panel3)

        ' 日数コンボボックス設定
        ComboBox1.Items.Clear()
        ComboBox1.Items.AddRange(New String() {"2", "3", "4", "5", "6", "7", "8", "9", "10",
                                               "11", "12", "13", "14", "15", "16", "17", "18", "19", "20"})
        ' Day count read from the registry with a default of 5. Its text becomes the number of day
        ' columns, so the grid gets day count + 4 columns.
        ComboBox1.Text = GetRegInfo("ScheduleView", "ColCount", "5")
        ' Sort-by-date setting stored as the integer form of a CheckState. DataSortSub sorts only
        ' when it is Checked.
        CheckBox1.CheckState = CInt(GetRegInfo("ScheduleView", "CheckBox1", CStr(0)))
    End Sub

    ''' <summary>
    ''' Restores the splitter layout, loads the crop list and the schedule while the grid is hidden,
    ''' sets the status hints, then sets LoadSw. The splitter restores run while LoadSw is still
    ''' False, so the SplitterMoved handlers do not write the values straight back.
    ''' </summary>
    Private Sub frmScheduleView_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        ' 前回保存位置復元（splitterの位置） 
        SplitContainer2.SplitterDistance = SplitContainer2.Width - CInt(GetRegInfo("Startup", "Splitter2Panel2Width", CStr(100)))
        ' The right panel of SplitContainer2 was saved as a width, so the distance is the
        ' container width minus that value; SplitContainer3 saves its distance directly.
        SplitContainer3.SplitterDistance = CInt(GetRegInfo("Startup", "Splitter3Panel1Width", CStr(SplitContainer3.SplitterDistance)))
        ' お気に入りURL、ファイルリンク表示設定 
        Call Grp1Grp2ResizeSub(SplitContainer3, GroupBox1, GroupBox2)

        Call SpContainer3visibleInitSub(Me, SplitContainer2, SplitContainer3, VisibleBtn) 'v1.17リサイズスプリッター操作ボタン用初期化処理

        ' Centres Panel5 horizontally in Panel4. The Resize handler repeats this.
        Panel5.Left = (Panel4.Width - Panel5.Width) / 2

        ' 作物一覧データ読込 
        Call GetSakumotuSub(-1)
        ' The grid stays hidden while data is read and rows are rebuilt, and is shown again right
        ' after.
        DataGridView1.Visible = False
        ' 栽培予定データ読込 
        Call DataReadAndEditSub()

        DataGridView1.Visible = True

        ' ステータスバー設定 
        frmMDIForm.ssLabel4.Text = "[←]前日へ [Ctrl]+[←]" & ComboBox1.Text & "日前へ [Shift]+[←]前月へ "
        frmMDIForm.ssLabel4.Text = frmMDIForm.ssLabel4.Text & "[→]翌日へ [Ctrl]+[→]" & ComboBox1.Text & "日先へ [Shift]+[→]翌月へ [Home]当月へ"

        ' メモビューア表示 
        If (MemoWinVisible) OrElse (MemoInputOpenFlag) AndAlso (MemoWinPowerCloseFlag = False) Then
            ' Reached when MemoWinVisible is set, or when MemoInputOpenFlag is set and
            ' MemoWinPowerCloseFlag is False, because AndAlso binds tighter than OrElse.
            Call MemoViewerSub(Me, RichTextBox1, "", "")
        End If

        ' From here on, resize, splitter, combo, checkbox and hover events take effect.
        LoadSw = True
    End Sub

    Private Sub frmScheduleView_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Resize fires while the form is still loading, so the photo and memo handling waits until
        ' Shown has completed.
        If LoadSw Then
            ' 菜園写真の再描画 
            Call PhotoDrawSub(SelDate, SelSakuKey, Panel3, GroupBox4, ToolTip1)

            ' リサイズ時、メモビューア移動 
            Panel5.Left = (Panel4.Width - Panel5.Width) / 2
            ' The memo viewer follows this form: minimised when this form is minimised, normal
            ' otherwise.
            If frmMemoViewer.Visible Then
                ' 最小化状態でリサイズが行われた際にメモビューアInputが表示になってしまう →メモビューアの状態がMinimizedだったら後にやっても表示にならないためこの位置に
                frmMemoViewer.WindowState = IIf(Me.WindowState = FormWindowState.Minimized, FormWindowState.Minimized, FormWindowState.Normal)
            End If
        End If
    End Sub

    Private Sub frmScheduleView_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        'メモウインドが起動してたら終了する
        If frmMemoViewer.Visible Then
            frmMemoViewer.Close()
        End If

    End Sub

    ''' <summary>
    ''' パネル４のグラデーション
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Public Sub Panel4_Paint(sender As Object, e As PaintEventArgs) Handles Panel4.Paint
        ' グラデーションオブジェクトの生成
        Dim Gradation As New TALNOREL_ClassLibrary.Gradation

        ' Paints Panel4's background from BaseMiddleColor to BaseLightColor using the shared
        ' Gradation helper.
        Call Gradation.ControlGradation(Panel4, e.Graphics,
                                        BaseMiddleColor, BaseLightColor, SystemColors.Control, 3)
    End Sub

    ''' <summary>
    ''' Keeps SplitContainer2 from getting narrower than the Splitter1Panel1Width setting, then
    ''' saves the right-panel width and redraws the photos for the new size.
    ''' </summary>
    Private Sub SplitContainer2_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles SplitContainer2.SplitterMoved
        If LoadSw = True Then  'DataGridView_RowHeight_Setの対応
            ' When the splitter is dragged left of the stored minimum, it is pushed to that
            ' minimum plus 8 DPI-scaled pixels. Setting SplitterDistance here raises this event
            ' again, but the second pass no longer meets the condition.
            If CInt(GetRegInfo("Startup", "Splitter1Panel1Width", CStr(100))) > SplitContainer2.SplitterDistance Then
                SplitContainer2.SplitterDistance = CInt(GetRegInfo("Startup", "Splitter1Panel1Width", CStr(100))) + 8 * perDPIX
            End If

            ' Saves the width of the right panel rather than the distance, matching how Shown
            ' restores it.
            SaveRegInfo("Startup", "Splitter2Panel2Width", CStr(SplitContainer2.Width - SplitContainer2.SplitterDistance)) 'v1.14ウインドウ表示修正
            ' 菜園写真の再描画 
            Call PhotoDrawSub(SelDate, SelSakuKey, Panel3, GroupBox4, ToolTip1)
        End If
    End Sub

    ''' <summary>
    ''' Saves the new distance and resizes the URL and file-link group boxes to fit.
    ''' </summary>
    Private Sub SplitContainer3_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles SplitContainer3.SplitterMoved
        If LoadSw = True Then
            SaveRegInfo("Startup", "Splitter3Panel1Width", CStr(SplitContainer3.SplitterDistance))

            ' お気に入りURL、ファイルリンク表示設定 
            Call Grp1Grp2ResizeSub(SplitContainer3, GroupBox1, GroupBox2)
        End If
    End Sub

    ''' <summary>
    ''' Owner-draws all three kinds of cell (column headers, row headers, data cells) and sets
    ''' e.Handled so the grid draws none of them itself. The red lines frame the three past columns
    ''' and the final column with dotted lines and the first day column with solid lines. The thin
    ''' outline from BorderDrawSub marks the selected crop in the selected column or date.
    ''' </summary>
    Private Sub DataGridView1_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles DataGridView1.CellPainting
        ' Both pens are disposed at the end of the method. The final-column branch disposes them
        ' itself before its Exit Sub.
        Dim WhitePen As New Pen(Color.White)

        Dim MainGPen As New Pen(BaseMiddleColor2)

        ' RowIndex -1 means a column header cell.
        If e.RowIndex = -1 Then ' ヘッダー行

            ' セルの背景
            Call vGradientBrushSub(e, BaseLightColor, BaseMiddleColor)

            ' Every header except the row-header corner and the last column gets a white dividing
            ' line on its right.
            If e.ColumnIndex <> -1 AndAlso e.ColumnIndex < DataGridView1.ColumnCount - 1 Then
                ' セル内の罫線表示
                Call RightLineDrawSub(e, WhitePen)
            End If

            ' Only day columns get a weather mark and the solar-term and calendar text; for these
            ' the date is topDate + (column − 3).
            If e.ColumnIndex > 2 AndAlso e.ColumnIndex < DataGridView1.ColumnCount - 1 Then

                Dim wData As TALNOREL_ClassLibrary.Weather
                wData = New TALNOREL_ClassLibrary.Weather(weatherFile, splWeatherImageFolder)  'v1.18 Dropbox関連フォルダ対応
                ' For example, with day count 5, header columns 3 to 7 read weather for topDate to
                ' topDate + 4.
                wData.weatherDataRead(CStr(topDate.AddDays(e.ColumnIndex - 3).ToString("yyyy/MM/dd")))

                Dim classIdAM As Integer = wData.WeatherMarkIdxPro
                ' A mark index of 0 or less means no mark for that date. Any failure loading or
                ' drawing the 22×22 image is swallowed so painting carries on.
                If classIdAM > 0 Then
                    Try
                        Using MarkBmp As New Bitmap(wData.WeatherMarkPro, 22, 22)
                            e.Graphics.DrawImage(MarkBmp, e.CellBounds.X + 5, e.CellBounds.Y + 22)
                        End Using
                    Catch ex As Exception
                    End Try
                End If
                ' The Weather object is created for each header cell each time that cell is
                ' painted.
                wData = Nothing

                Dim SekkiText As String
                Dim KinenText As String

                ' Both texts are joined with two spaces when a solar term exists and drawn under
                ' the date.
                SekkiText = SekkiZasetuGetFunc(topDate.AddDays(e.ColumnIndex - 3)) ' 二十四節気を取得
                KinenText = kinenFileReadEnginefunction(topDate.AddDays(e.ColumnIndex - 3)) ' 暦を取得する

                Using SekkiFont As New Font("メイリオ", 9)
                    ' The text starts 30 pixels in when a weather mark takes the left side, and 10
                    ' pixels in otherwise.
                    TextRenderer.DrawText(e.Graphics, SekkiText & CStr(IIf(SekkiText <> "", "  ", "")) & KinenText, SekkiFont,
                                          New Rectangle(CInt(e.CellBounds.X + IIf(classIdAM > 0, 30, 10)), e.CellBounds.Y + 26, e.CellBounds.Width, e.CellBounds.Height),
                                          Color.Black, TextFormatFlags.Default)
                End Using
            End If

            ' セル外の罫線設定 

            ' 枠色設定 
            Dim Pen1 As New Pen(Color.Red, 2)
            ' Dotted red is used for the past and later columns; column 3 gets a solid red pen
            ' below.
            Pen1.DashStyle = Drawing2D.DashStyle.Dot

            ' Column 0 opens the dotted frame on the left, columns 1–2 continue its top, column 3
            ' is boxed in solid red, and the last column gets its own dotted box.
            Select Case e.ColumnIndex
                Case 0
                    Call LeftLineDrawSub(e, Pen1)
                    Call TopLineDrawSub(e, Pen1)
                Case 1 To 2
                    Call TopLineDrawSub(e, Pen1)
                Case 3
                    Dim MainPen As New Pen(Color.Red, 2)
                    Call LeftLineDrawSub(e, MainPen)
                    Call TopLineDrawSub(e, MainPen)
                    Call RightLineDrawSub(e, MainPen)
                    MainPen.Dispose()
                Case DataGridView1.ColumnCount - 1
                    Call LeftLineDrawSub(e, Pen1)
                    Call TopLineDrawSub(e, Pen1)
                    Call RightLineDrawSub(e, Pen1)

            End Select

            ' Background and border have been painted by hand, so only the remaining parts, such
            ' as the header text, are drawn by the grid.
            PaintPartSub(e, Not (DataGridViewPaintParts.Background Or DataGridViewPaintParts.Border))
            e.Handled = True
            Pen1.Dispose()

        ElseIf (e.ColumnIndex = -1) Then ' 行ヘッダー列

            ' セルの背景
            Call hGradientBrushSub(e, BaseLightColor, BaseMiddleColor)
            ' セル外の罫線表示（上下のみ）

            ' 枠線表示
            If DataGridView1.Rows(e.RowIndex).HeaderCell.Value <> "" Then
                ' A header value is set only on the first row of each crop block, so this line
                ' separates one crop from the next.
                Call TopLineDrawSub(e, WhitePen)
            End If

            ' The content background is also excluded so the horizontal gradient stays visible
            ' behind the crop name.
            PaintPartSub(e, Not (DataGridViewPaintParts.Background Or DataGridViewPaintParts.Border Or DataGridViewPaintParts.ContentBackground))
            e.Handled = True

        Else  '' データ列
            Dim wStr2 As String

            ' The final, later-dates column has its own branch with a dotted left and right frame.
            If (e.ColumnIndex = DataGridView1.ColumnCount - 1) Then ' 最終列
                ' Tag layout built by DataEditSub: chars 0–4 crop key, 5–6 border type, 7–8
                ' category, 9 flag (有/無), 10–12 record number + 1, 13–22 date. For example, the
                ' middle row of a three-row crop holding record 0 of category 3 has "02", "03",
                ' "有", "001" and the date as yyyy/MM/dd.
                wStr2 = CStr(DataGridView1.Item(e.ColumnIndex, e.RowIndex).Tag).Substring(5, 2)

                Dim wDataRowIdx2 As Integer = CInt(DataGridView1.Item(e.ColumnIndex, e.RowIndex).Tag.ToString.Substring(7, 2))
                Dim wMarkFlag2 As String = DataGridView1.Item(e.ColumnIndex, e.RowIndex).Tag.ToString.Substring(9, 1)
                Dim wStrSakuKey2 As String = Strings.Left(CStr(DataGridView1.Item(e.ColumnIndex, e.RowIndex).Tag), 5)

                ' 背景塗
                Dim Brush2 As Brush = Nothing
                ' The value named wDataRowIdx2 is the category from chars 7–8. Category n fills
                ' the cell with classIdColor(n − 1), so category 1 uses element 0. Cells without
                ' an entry carry "00" and fall to the flag test.
                If wDataRowIdx2 > 0 Then
                    Brush2 = New SolidBrush(classIdColor(wDataRowIdx2 - 1))
                Else
                    ' An empty cell is tinted InputBackColor when the crop has at least one entry
                    ' in this column (flag 有), and white otherwise.
                    Brush2 = If(wMarkFlag2 = "有", New SolidBrush(InputBackColor), New SolidBrush(Color.White))
                End If

                ' Brushes are made per cell paint and disposed right after use.
                Call RectangleFillDrawSub(e, Brush2)
                Brush2.Dispose()

                '選択中の栽培予定に直接入力中のセルだった場合
                If wStrSakuKey2 = SelSakuKey AndAlso wMarkFlag2 = "無" Then
                    'セルの背景を淡い赤にする
                    Using SelBrush As New SolidBrush(SelRowBgColor)
                        ' Rows of the selected crop in columns where it has no entry are washed
                        ' with SelRowBgColor, so the whole crop block reads as selected.
                        Call RectangleFillDrawSub(e, SelBrush)
                    End Using
                End If

                ' 枠線表示（外側）
                ' 線色設定 
                Dim Pen2 As New Pen(Color.Red, 2)
                ' Left and right dotted lines on every row form the sides of the later-dates
                ' frame; the bottom line is added only on the grid's last row.
                Pen2.DashStyle = Drawing2D.DashStyle.Dot
                Call LeftLineDrawSub(e, Pen2)
                Call RightLineDrawSub(e, Pen2)

                If e.RowIndex = DataGridView1.RowCount - 1 Then
                    Call BottomLineDrawSub(e, Pen2)
                End If

                ' 枠線表示（上下のみ）
                If DataGridView1.Rows(e.RowIndex).HeaderCell.Value <> "" Then
                    ' Marks the boundary between crop blocks, as in the other branches.
                    Call TopLineDrawSub(e, MainGPen)
                End If

                ' The selected crop's cells in this column get the outline shape given by their
                ' border type, tracing one band round the crop's rows.
                If wStrSakuKey2 = SelSakuKey AndAlso SelCol = e.ColumnIndex Then
                    Call BorderDrawSub(e, wStr2)
                End If

                ' Background and border are excluded; the grid paints the rest, including the cell
                ' text.
                PaintPartSub(e, Not (DataGridViewPaintParts.Background Or DataGridViewPaintParts.Border))
                e.Handled = True
                Pen2.Dispose()
                ' Exit Sub skips the disposal at the end of the method, so the shared pens are
                ' released here.
                WhitePen.Dispose()
                MainGPen.Dispose()
                Exit Sub
            End If

            ' Same tag fields as in the final-column branch; wDataRowIdx again holds the category.
            wStr2 = CStr(DataGridView1.Item(e.ColumnIndex, e.RowIndex).Tag).Substring(5, 2)
            Dim wDataRowIdx As Integer = CInt(DataGridView1.Item(e.ColumnIndex, e.RowIndex).Tag.ToString.Substring(7, 2))
            Dim wMarkFlag As String = DataGridView1.Item(e.ColumnIndex, e.RowIndex).Tag.ToString.Substring(9, 1)
            Dim wStrSakuKey As String = Strings.Left(CStr(DataGridView1.Item(e.ColumnIndex, e.RowIndex).Tag), 5)

            ' 先頭行
            Dim Pen1 As New Pen(Color.Red, 2)
            Pen1.DashStyle = Drawing2D.DashStyle.Dot

            Dim MainPen As New Pen(Color.Red, 2)

            ' 背景塗
            Dim Brush3 As Brush = Nothing
            ' Background choice matches the final-column branch: category colour, then
            ' InputBackColor or white by the flag.
            If wDataRowIdx > 0 Then
                Brush3 = New SolidBrush(classIdColor(wDataRowIdx - 1))
            Else
                Brush3 = If(wMarkFlag = "有", New SolidBrush(InputBackColor), New SolidBrush(Color.White))
            End If

            Call RectangleFillDrawSub(e, Brush3)
            Brush3.Dispose()

            '選択中の栽培予定に直接入力中のセルだった場合
            If wStrSakuKey = SelSakuKey AndAlso wMarkFlag = "無" Then
                'セルの背景を淡い赤にする
                Using SelBrush As New SolidBrush(SelRowBgColor)
                    ' Same selected-crop wash as the final column, applied where this crop has no
                    ' entry in the column.
                    Call RectangleFillDrawSub(e, SelBrush)
                End Using
            End If

            ' 枠線表示
            Select Case e.ColumnIndex
                ' The past columns close their dotted frame along the bottom of the grid's last
                ' row.
                Case 0 To 2
                    ' 各栽培予定の最下行
                    If e.RowIndex = DataGridView1.RowCount - 1 Then
                        Call BottomLineDrawSub(e, Pen1)
                    End If

                ' Column 3 closes its solid red frame on the last row.
                Case 3
                    If e.RowIndex = DataGridView1.RowCount - 1 Then
                        Call BottomLineDrawSub(e, MainPen)
                    End If
                ' Day columns after the first get a bottom line in the background colour on the
                ' last row.
                Case Else
                    If e.RowIndex = DataGridView1.Rows.Count - 1 Then
                        Call BottomLineDrawSub(e, MainGPen)
                    End If
            End Select

            If DataGridView1.Rows(e.RowIndex).HeaderCell.Value <> "" Then
                Call TopLineDrawSub(e, MainGPen)
            End If

            ' A right line in the background colour on every data cell separates the columns,
            ' since the grid's own cell borders are off.
            Call RightLineDrawSub(e, MainGPen)

            ' Column 0 opens the dotted frame on the left, and column 3 draws its solid red sides
            ' on every row.
            Select Case e.ColumnIndex
                ' 左端線色設定 
                Case 0
                    Call LeftLineDrawSub(e, Pen1)

                Case 3
                    Call LeftLineDrawSub(e, MainPen)
                    Call RightLineDrawSub(e, MainPen)
            End Select

            ' それ以降

            If wStrSakuKey = SelSakuKey Then
                ' Past columns are matched on the selected column, because their entries span many
                ' dates. Day columns are matched on the selected date, so the outline follows the
                ' date across reloads that shift columns.
                Select Case e.ColumnIndex
                    Case 0 To 2
                        If SelCol = e.ColumnIndex Then
                            Call BorderDrawSub(e, wStr2)
                        End If
                    Case Else
                        ' セルの日付を求める
                        If CDate(topDate.AddDays(e.ColumnIndex - 3)) = SelDate Then
                            ' For example, with topDate T and SelDate T + 2, the outline goes on
                            ' column 5 for each row of the selected crop.
                            Call BorderDrawSub(e, wStr2)
                        End If
                End Select
            End If

            ' Background and border are excluded; the grid paints the rest, including the cell
            ' text.
            PaintPartSub(e, Not (DataGridViewPaintParts.Background Or DataGridViewPaintParts.Border))
            e.Handled = True
            Pen1.Dispose()
            MainPen.Dispose()
        End If
        WhitePen.Dispose()
        MainGPen.Dispose()
    End Sub

    ''' <summary>
    ''' Draws a thin red outline on one cell according to the two-character border type from its
    ''' tag. Painted over a crop's consecutive rows, these shapes join into one closed box.
    ''' </summary>
    Private Sub BorderDrawSub(e As DataGridViewCellPaintingEventArgs, BorderType As String)

        ' セルアクティブな日付を帯状の罫線表示（外側）
        ' 線色設定 
        Dim Pen1 As New Pen(Color.Red, 1)
        ' 線描画 
        Select Case BorderType
            ' "01" is the first row of a multi-row crop: top and both sides.
            Case "01"
                Call TopLineDrawSub(e, Pen1)
                Call LeftLineDrawSub(e, Pen1)
                Call RightLineDrawSub(e, Pen1)
            ' "02" is a middle row: sides only, so the band stays open above and below.
            Case "02"
                Call LeftLineDrawSub(e, Pen1)
                Call RightLineDrawSub(e, Pen1)
            ' "03" is the last row: both sides plus a bottom line drawn one pixel inside the cell.
            Case "03"
                Call LeftLineDrawSub(e, Pen1)
                Call RightLineDrawSub(e, Pen1)
                e.Graphics.DrawLine(Pen1, e.CellBounds.X, e.CellBounds.Bottom - 1, e.CellBounds.Right - 1, e.CellBounds.Bottom - 1) 'セル外の罫線 下
            ' "04" is a crop that occupies a single row: a full rectangle.
            Case "04"
                Call RectangleDrawSub(e, Pen1)
        End Select
        Pen1.Dispose()
    End Sub

    ''' <summary>
    ''' The navigation buttons pass codes understood by goNextBackSub: ±30 for a month, ±10 for the
    ''' combo box's day count, ±1 for one day, 0 for today.
    ''' </summary>
    Private Sub BackBtn3_Click(sender As Object, e As EventArgs) Handles BackBtn3.Click

        Call goNextBackSub(-30)

    End Sub

    Private Sub BackBtn2_Click(sender As Object, e As EventArgs) Handles BackBtn2.Click

        Call goNextBackSub(-10)

    End Sub

    Private Sub BackBtn1_Click(sender As Object, e As EventArgs) Handles BackBtn1.Click

        Call goNextBackSub(-1)

    End Sub

    Private Sub HomeBtn_Click(sender As Object, e As EventArgs) Handles HomeBtn.Click

        Call goNextBackSub(0)

    End Sub

    Private Sub NextBtn1_Click(sender As Object, e As EventArgs) Handles NextBtn1.Click

        Call goNextBackSub(1)

    End Sub

    Private Sub NextBtn2_Click(sender As Object, e As EventArgs) Handles NextBtn2.Click

        Call goNextBackSub(10)

    End Sub

    Private Sub NextBtn3_Click(sender As Object, e As EventArgs) Handles NextBtn3.Click

        Call goNextBackSub(30)

    End Sub

    ''' <summary>
    ''' Left and Right move by one day, by the day count with Ctrl, or by a month with Shift. Shift
    ''' is tested first, so Shift+Ctrl moves a month. Home jumps to today.
    ''' </summary>
    Private Sub frmTableView_NextBack_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Homeキー、左右後キーを使うとスクロールバーはその操作に連動して動いてくれるため
        ' スクロール処理を書く必要なし

        Select Case e.KeyCode

            Case Keys.Left  ' 後へ帰る
                ' IIf evaluates both branches, which is harmless here because they are only
                ' constants.
                Call goNextBackSub(IIf((ModifierKeys And Keys.Shift) = Keys.Shift, -30, IIf((ModifierKeys And Keys.Control) = Keys.Control, -10, -1)))
                e.Handled = True

            Case Keys.Right  ' 次へ進む
                Call goNextBackSub(IIf((ModifierKeys And Keys.Shift) = Keys.Shift, 30, IIf((ModifierKeys And Keys.Control) = Keys.Control, 10, 1)))
                e.Handled = True

            Case Keys.Home  ' 当月へ
                ' Code 0 sets topDate to today.
                Call goNextBackSub(0)
                e.Handled = True

            ' Up is passed through without setting Handled.
            Case Keys.Up
                Exit Select

        End Select
    End Sub

    ''' <summary>
    ''' 栽培予定表示用サブ
    ''' </summary>
    ''' <param name="para"></param>
    Public Sub goNextBackSub(para As Integer)
        ' Records the first visible row so the reloaded grid keeps its scroll position.
        FirstRowIdx = DataGridView1.FirstDisplayedScrollingRowIndex
        Select Case para
            ' The codes are not distances: -10 and 10 move by the combo box's day count, and ±30
            ' move by a calendar month.
            Case -30  ' 前月へ戻る
                topDate = topDate.AddMonths(-1)
            Case -10  ' ボタン操作による前へ戻る
                topDate = topDate.AddDays(-CInt(ComboBox1.Text))
            Case -1  ' 前へ戻る
                topDate = topDate.AddDays(-1)
            ' Moves to today's date itself, not the start of the month.
            Case 0  ' 当月へ移動
                topDate = Today
            Case 1  ' 次へ進む
                topDate = topDate.AddDays(1)
            Case 10  ' ボタン操作による次へ進む
                topDate = topDate.AddDays(CInt(ComboBox1.Text))
            Case 30  ' 翌月へ進む
                topDate = topDate.AddMonths(1)
        End Select
        ' Every code, including one that matches no case, leads to a full reload.
        Call DataReadAndEditSub()
    End Sub

    ''' <summary>
    ''' Opens frmDateSelect near the button with the current topDate. A default Date value coming
    ''' back counts as no selection, and the grid is left unchanged.
    ''' </summary>
    Private Sub DateSelBtn_Click(sender As Object, e As EventArgs) Handles DateSelBtn.Click
        Dim DiaryInput As frmDateSelect

        ' Captured before the dialog so the scroll position survives the reload.
        FirstRowIdx = DataGridView1.FirstDisplayedScrollingRowIndex

        DiaryInput = New frmDateSelect
        DiaryInput.PointLink = DateSelBtn.PointToScreen(New Point(0, 0))

        DiaryInput.DateLink = topDate

        DiaryInput.ShowDialog()

        ' Nothing for a Date is the default Date value, so only a real returned date triggers the
        ' reload.
        If DiaryInput.DateLink <> Nothing Then
            topDate = DiaryInput.DateLink
            DiaryInput.Dispose()

            Call DataReadAndEditSub()
        Else
            DiaryInput.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' A new day count changes the column count and the shape of SakuDataTbl, so the setting is
    ''' saved and all data is reloaded.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged

        If LoadSw = True Then
            FirstRowIdx = DataGridView1.FirstDisplayedScrollingRowIndex

            ' Saved under the same registry value that Load reads back.
            SaveRegInfo("ScheduleView", "ColCount", ComboBox1.Text)

            ' 再表示 
            Call DataReadAndEditSub()
        End If
    End Sub

    ''' <summary>
    ''' Saves the sort setting and reloads the crop list before reloading data. DataSortSub reorders
    ''' SakuNames, SakuKeys and SakuStatus in place, so the reload starts from a fresh crop list.
    ''' </summary>
    Private Sub CheckBox1_CheckStateChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckStateChanged

        If LoadSw = True Then
            ' The CheckState is stored as an integer string, matching the read in Load.
            SaveRegInfo("ScheduleView", "CheckBox1", CStr(CInt(CheckBox1.CheckState)))

            ' 作物一覧データ読込
            Call GetSakumotuSub(-1)

            ' 再表示
            Call DataReadAndEditSub()
        End If
    End Sub

    ''' <summary>
    ''' Highlights the row header of a crop's first row in blue with a hand cursor. Only that row
    ''' has header text. The previous colour is saved for the leave handler.
    ''' </summary>
    Private Sub DataGridView1_CellMouseEnter_RowHeaderCell_Cell(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellMouseEnter

        If LoadSw = True Then
            ' 行ヘッダー列
            If (e.RowIndex <> -1 AndAlso e.ColumnIndex = -1) Then

                ' Saved for any row header, even an empty one, so the leave handler always has a
                ' colour to restore.
                ColorSave = DataGridView1.Rows(e.RowIndex).HeaderCell.Style.ForeColor

                If DataGridView1.Rows(e.RowIndex).HeaderCell.Value <> "" Then
                    DataGridView1.Cursor = Cursors.Hand
                    DataGridView1.Rows(e.RowIndex).HeaderCell.Style.ForeColor = Color.Blue
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Restores the row header colour and resets the cursor for any cell left.
    ''' </summary>
    Private Sub DataGridView1_CellMouseLeave_RowHeaderCell_Cell(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellMouseLeave

        If LoadSw = True Then
            If (e.RowIndex <> -1) Then
                '行ヘッダーの場合
                If (e.ColumnIndex = -1) Then
                    DataGridView1.Rows(e.RowIndex).HeaderCell.Style.ForeColor = Me.ColorSave
                End If

                DataGridView1.Cursor = Cursors.Default
            End If
        End If
    End Sub

    ''' <summary>
    ''' Toggles the selection and refreshes the side panels. Clicking the same target again clears
    ''' the selection, and clicking elsewhere moves it. Past and later cells take their date from
    ''' the tag, while day cells take it from the column. The panels are reloaded even when the
    ''' click cleared the selection.
    ''' </summary>
    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Dim SelStaDate As Date        '選択状態の開始日付
        Dim SelEndDate As Date        '選択状態の終了日付
        Dim SelNowDate As Date        '選択状態の現在の日付

        If e.RowIndex <> -1 Then

            FirstRowIdx = DataGridView1.FirstDisplayedScrollingRowIndex
            Select Case e.ColumnIndex     ' セルの列番号によって場合分け
                ' A row header selects the whole crop without a date or cell; a second click on
                ' any row of the same crop clears it.
                Case -1   ' 行ヘッダーのクリックの場合
                    ' Every row of a crop block carries the crop key in its header tag, so any row
                    ' in the block works.
                    If DataGridView1.Rows(e.RowIndex).HeaderCell.Tag = "" Then Exit Sub
                    If DataGridView1.Rows(e.RowIndex).HeaderCell.Tag.ToString.Substring(0, 5) = SelSakuKey Then
                        SelSakuKey = Nothing
                    Else
                        SelSakuKey = DataGridView1.Rows(e.RowIndex).HeaderCell.Tag.ToString.Substring(0, 5)
                    End If
                    SelDate = Nothing
                    SelCol = -1    'Drag%Drop用の選択状態の列番号
                    SelRow = -1    'Drag%Drop用の選択状態の行番号
                ' Empty past cells are ignored. The selected date is the entry's own date from tag
                ' chars 13–22.
                Case 0 To 2  ' 経過済み部分
                    If DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value = "" Then Exit Sub
                    SelStaDate = CDate(DataGridView1.Item(e.ColumnIndex, e.RowIndex).Tag.ToString.Substring(13, 10))
                    ' The selection clears only when this exact cell was the selected one; a
                    ' different cell of the same crop moves the selection.
                    If (DataGridView1.Item(e.ColumnIndex, e.RowIndex).Tag.ToString.Substring(0, 5) = SelSakuKey) AndAlso _
                                (e.ColumnIndex = SelCol) AndAlso (e.RowIndex = SelRow) Then
                        SelDate = Nothing
                        SelSakuKey = Nothing
                        SelCol = -1    'Drag%Drop用の選択状態の列番号
                        SelRow = -1    'Drag%Drop用の選択状態の行番号
                    Else
                        SelDate = SelStaDate
                        SelSakuKey = DataGridView1.Item(e.ColumnIndex, e.RowIndex).Tag.ToString.Substring(0, 5)
                        SelCol = e.ColumnIndex    'Drag%Drop用の選択状態の列番号
                        SelRow = e.RowIndex    'Drag%Drop用の選択状態の行番号
                    End If
                ' Same handling as the past columns, for the later-dates column.
                Case DataGridView1.ColumnCount - 1
                    If DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value = "" Then Exit Sub
                    SelEndDate = CDate(DataGridView1.Item(e.ColumnIndex, e.RowIndex).Tag.ToString.Substring(13, 10))
                    If DataGridView1.Item(e.ColumnIndex, e.RowIndex).Tag.ToString.Substring(0, 5) = SelSakuKey _
                                    AndAlso e.ColumnIndex = SelCol _
                                    AndAlso e.RowIndex = SelRow Then
                        SelDate = Nothing
                        SelSakuKey = Nothing
                        SelCol = -1    'Drag%Drop用の選択状態の列番号
                        SelRow = -1    'Drag%Drop用の選択状態の行番号
                    Else
                        SelDate = SelEndDate
                        SelSakuKey = DataGridView1.Item(e.ColumnIndex, e.RowIndex).Tag.ToString.Substring(0, 5)
                        SelCol = e.ColumnIndex    'Drag%Drop用の選択状態の列番号
                        SelRow = e.RowIndex    'Drag%Drop用の選択状態の行番号
                    End If
                Case Else
                    ' The flag is per crop and column, so a day cell is ignored only when the crop
                    ' has no entry on that day at all. A blank row in a day that has entries still
                    ' selects that day.
                    If DataGridView1.Item(e.ColumnIndex, e.RowIndex).Tag.ToString.Substring(9, 1) = "無" Then Exit Sub
                    ' For example, column 4 with topDate T selects T + 1.
                    SelNowDate = topDate.AddDays(e.ColumnIndex - 3)
                    ' Day cells toggle on crop and date only, so clicking another row of the same
                    ' crop on the same day also clears.
                    If (DataGridView1.Item(e.ColumnIndex, e.RowIndex).Tag.ToString.Substring(0, 5) = SelSakuKey) AndAlso (CDate(SelNowDate) = SelDate) Then
                        SelDate = Nothing
                        SelSakuKey = Nothing
                        SelCol = -1    'Drag%Drop用の選択状態の列番号
                        SelRow = -1    'Drag%Drop用の選択状態の行番号
                    Else
                        SelDate = SelNowDate
                        SelSakuKey = DataGridView1.Item(e.ColumnIndex, e.RowIndex).Tag.ToString.Substring(0, 5)
                        SelCol = e.ColumnIndex    'Drag%Drop用の選択状態の列番号
                        SelRow = e.RowIndex    'Drag%Drop用の選択状態の行番号
                    End If
            End Select

            Dim i As Integer
            ' All rows are invalidated because the outline and wash can move between crop blocks
            ' anywhere in the grid.
            For i = 0 To DataGridView1.RowCount - 1
                DataGridView1.InvalidateRow(i)
            Next

            ' 菜園写真の再描画
            Call PhotoDrawSub(SelDate, SelSakuKey, Panel3, GroupBox4, ToolTip1)

            ' メモの表示  
            Call frmDataInput.MemoDataReadSub(SelSakuKey, SakuNameGetFunc(SelSakuKey), RichTextBox1, GroupBox3)
            ' The enlarge-memo button is shown only when a memo was loaded.
            MemoLargeBtn.Visible = IIf(RichTextBox1.Text = "", False, True)

            ' URLリンクの表示 
            Call frmDataInput.UrlDataReadSub(SelSakuKey, Panel1, GroupBox1)

            Call UrlAddHandleSub() 'V1 09 ↑で登録されたテキストボックス群にドラッグアンドドロップのイベントハンドラを登録する

            ' ファイルリンクの表示 
            Call frmDataInput.fLinkDataReadSub(SelSakuKey, Panel2, GroupBox2)
            Call fLinkAddHandleSub() 'V1 09 ↑で登録されたテキストボックス群にドラッグアンドドロップのイベントハンドラを登録する

            ' 菜園情報表示 
            Call frmDataInput.GargenInfoEditSub(SelSakuKey, GroupBox5, InfoLabel, Today)

            ' メモビューア表示中ならメモの内容を再設定 
            If frmMemoViewer.Visible Then
                ' The open memo viewer is closed and reopened so it shows the memo of the new
                ' selection.
                frmMemoViewer.Close()
                Call MemoViewerOpenSub()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Full refresh in a fixed order. Reading sizes SakuDataTbl and SakuMaxKensu, sorting reorders
    ''' them together with the crop arrays, the grid is sized from SakuMaxKensu, and editing fills
    ''' the cells and tags from the same indexes. Changing the order breaks the link between rows
    ''' and crops.
    ''' </summary>
    Private Sub DataReadAndEditSub()

        ' 栽培予定データ読込 
        Call DataReadSub()

        Call DataSortSub()

        ' 表示用DataGridView生成 
        Call DataGridViewReadySub()

        ' 栽培予定データ編集 
        Call DataEditSub()

        DataGridView1.Focus()

    End Sub

    ''' <summary>
    ''' Scans every six-digit (yyyyMM) folder under MyGardenPath in name order. Files named
    ''' yyyyMMdd.dat from half a year back up to topDate feed the three past columns; files in the
    ''' visible range feed the day columns; later files feed the last column. Records whose crop key
    ''' is not in SakuKeys are skipped, and SakuHizukeTbl keeps each crop's earliest file date. At
    ''' the end, SakuMaxKensu is derived.
    ''' </summary>
    Private Sub DataReadSub()

        ' Menus and the navigation panel stay disabled until DataGridViewReadySub enables them
        ' again, which blocks new navigation during the reload.
        frmMDIForm.MenuStrip1.Enabled = False
        frmMDIForm.ToolStrip1.Enabled = False
        Panel4.Enabled = False

        ' Starts with one slot per crop and column; later ReDim Preserve calls grow only the slot
        ' dimension, the only one VB lets Preserve resize.
        ReDim SakuDataTbl(SakuCtr, ComboBox1.Text + 3, 0)

        ReDim SakuHizukeTbl(SakuCtr)

        ' Month bounds for folder selection: the month of topDate, the month of the last visible
        ' day, and the month six months before topDate.
        Dim FstNendo As String = topDate.ToString("yyyyMM")
        Dim LstNendo As String = topDate.AddDays(CInt(ComboBox1.Text) - 1).ToString("yyyyMM")
        Dim YearBefore_YyyyMm As String = topDate.AddMonths(-6).ToString("yyyyMM")
        ' Folder names are plain yyyyMM text, so ordinary string comparison orders them by date.
        For Each Item As String In Directory.GetDirectories(MyGardenPath).OrderBy(Function(d) d) '日付型で作成された年度初めの年月２００件のデータ行を回す
            Dim DirName As String = Path.GetFileName(Item)

            ' Folders whose names are not exactly six digits are skipped.
            If IsNumeric(DirName) AndAlso DirName.Length = 6 Then
                ' Past range: folders from six months before through topDate's month. Only files
                ' dated before topDate are used below.
                If (DirName >= YearBefore_YyyyMm) And (DirName <= FstNendo) Then ' yyyyMMより半年前のYyyyMM～FstNendo
                    For Each Item4 As String In Directory.GetFiles(Item, "*.dat").OrderBy(Function(f) f) ' Item=xxxx\MyGarden\YyyyMM
                        Dim wDateStr As String = Path.GetFileNameWithoutExtension(Item4)
                        ' Compares yyyyMMdd text, which orders the same way as the dates.
                        If wDateStr < topDate.ToString("yyyyMMdd") Then  'v1.18 ２週間前が対象 ToAge="2"だった
                            'v1.18 伸ばしていた日付範囲を1年から半年に短縮
                            Dim FldRng As Integer = -1
                            ' Bucket by age relative to topDate T. A file older than T − 14 goes
                            ' to column 0, one older than T − 7 to column 1, and anything newer to
                            ' column 2. For example, a file from T − 10 lands in column 1 and one
                            ' from T − 3 in column 2.
                            If wDateStr < topDate.AddDays(-14).ToString("yyyyMMdd") Then ' "2W-1")
                                FldRng = 0
                            ElseIf wDateStr < topDate.AddDays(-7).ToString("yyyyMMdd") Then
                                FldRng = 1
                            Else
                                FldRng = 2
                            End If

                            ' Turns the yyyyMMdd file name into a date.
                            Dim DiaryDate As Date = CDate(wDateStr.Substring(0, 4) & "/" & wDateStr.Substring(4, 2) & "/" & wDateStr.Substring(6, 2))
                            Dim CsvTbl2 As String() = DiaryReadEngineFunc(DiaryDate, "all", Nothing)

                            If Not CsvTbl2 Is Nothing Then
                                For i As Integer = 0 To CsvTbl2.GetUpperBound(0)
                                    Dim wCsv2() As String = CsvTbl2(i).Split(vbTab)
                                    ' Past columns take a record only when its field 4 date is
                                    ' earlier than the date of the file it sits in.
                                    If CDate(wCsv2(4)) < DiaryDate Then
                                        ' A record's crop key must appear in SakuKeys, and its
                                        ' position there becomes the crop index.
                                        Dim wSakuRowIdx As Integer = Array.IndexOf(SakuKeys, wCsv2(0))
                                        If wSakuRowIdx >= 0 Then  ' 日誌の作物キーが当年度の栽培予定の作物キーの場合

                                            ' SakuDataTbl配列の配列数が足りない場合の修正処理
                                            Dim wDataRowIdx As Integer = -1
                                            ' Past entries go into the first empty slot of their
                                            ' crop and column, so several days can pile up in one
                                            ' past column.
                                            For ii As Integer = 0 To SakuDataTbl.GetUpperBound(2)
                                                If SakuDataTbl(wSakuRowIdx, FldRng, ii) = "" Then
                                                    wDataRowIdx = ii
                                                    Exit For
                                                End If
                                            Next
                                            If wDataRowIdx = -1 Then
                                                wDataRowIdx = SakuDataTbl.GetUpperBound(2) + 1
                                                ' When all slots are full, one slot is added for
                                                ' every crop and column at once.
                                                ReDim Preserve SakuDataTbl(SakuCtr, CInt(ComboBox1.Text) + 3, wDataRowIdx)
                                            End If
                                            ' The file date is appended as an extra tab field
                                            ' (index 5 after Split), which DataEditSub uses as the
                                            ' entry date.
                                            SakuDataTbl(wSakuRowIdx, FldRng, wDataRowIdx) = CsvTbl2(i) & vbTab & DiaryDate.ToString("yyyy/MM/dd")

                                            ' Keeps the earliest file date per crop; an empty
                                            ' value always takes the first date found.
                                            If (SakuHizukeTbl(wSakuRowIdx) = "") OrElse (CDate(SakuHizukeTbl(wSakuRowIdx)) > DiaryDate) Then
                                                SakuHizukeTbl(wSakuRowIdx) = DiaryDate
                                            End If
                                        End If
                                    End If
                                Next
                            End If
                        End If
                    Next
                End If
                ' Visible range: folders from topDate's month through the last visible month.
                ' Folders equal to a boundary month are also scanned by the other passes, but each
                ' pass filters files by its own date range, so no file is used twice.
                If (DirName >= FstNendo) _
                    AndAlso (DirName <= LstNendo) Then
                    ' 年度の先頭の月から年度の最終月まで繰り返し 

                    ' 日誌データのファイル抽出処理 
                    For Each Item4 As String In Directory.GetFiles(Item, "*.dat")
                        Dim wDateStr As String = Path.GetFileNameWithoutExtension(Item4)
                        ' Only files from topDate through topDate + day count − 1 are used.
                        If (wDateStr >= topDate.ToString("yyyyMMdd") _
                            And wDateStr <= topDate.AddDays(CInt(ComboBox1.Text) - 1).ToString("yyyyMMdd")) Then

                            Dim DiaryDate As Date = CDate(wDateStr.Substring(0, 4) & "/" & wDateStr.Substring(4, 2) & "/" & wDateStr.Substring(6, 2))

                            ' 日誌データ取出し処理 
                            Dim CsvTbl2 As String() = DiaryReadEngineFunc(DiaryDate, "all", Nothing)
                            If Not CsvTbl2 Is Nothing Then
                                For i As Integer = 0 To CsvTbl2.GetUpperBound(0)
                                    Dim wCsv2() As String = CsvTbl2(i).Split(vbTab)
                                    Dim wSakuKey As String = wCsv2(0)
                                    ' Day columns use the record's own number (field 1) as the
                                    ' slot, not the first free slot, so each row of the block
                                    ' lines up with one record number.
                                    Dim wDataRowIdx As Integer = CInt(wCsv2(1))
                                    Dim wSakuRowIdx As Integer = Array.IndexOf(SakuKeys, wSakuKey)

                                    If wSakuRowIdx >= 0 Then  ' 日誌の作物キーが当年度の栽培予定の作物キーの場合
                                        ' Grows the slot dimension up to the record number when
                                        ' needed.
                                        If SakuDataTbl.GetUpperBound(2) < wDataRowIdx Then  ' SakuDataTbl配列の配列数が足りない場合の修正処理
                                            ReDim Preserve SakuDataTbl(SakuCtr, CInt(ComboBox1.Text) + 3, wDataRowIdx)
                                        End If
                                        ' Column from the day offset: for example, a file dated
                                        ' topDate + 2 lands in column 5.
                                        Dim wFldRng As Integer = DateDiff(DateInterval.Day, topDate, DiaryDate) + 3
                                        SakuDataTbl(wSakuRowIdx, wFldRng, wDataRowIdx) = CsvTbl2(i) & vbTab & DiaryDate.ToString("yyyy/MM/dd")

                                        If (SakuHizukeTbl(wSakuRowIdx) = "") OrElse (CDate(SakuHizukeTbl(wSakuRowIdx)) > DiaryDate) Then
                                            SakuHizukeTbl(wSakuRowIdx) = DiaryDate
                                        End If
                                    End If
                                Next
                            End If
                        End If
                    Next

                End If


                ' Later range: every folder from the last visible month onward. Only files after
                ' the last visible day are used and placed in the final column.
                If DirName >= LstNendo Then 'v1.18 Dropbox中断時の対応
                    ' 日誌データ表示期間の最終月 
                    ' 日誌データのファイル抽出処理 
                    For Each Item4 As String In Directory.GetFiles(Item, "*.dat").OrderBy(Function(f) f) ' Item=xxxx\MyGarden\YyyyMM
                        Dim wDateStr2 As String = Path.GetFileNameWithoutExtension(Item4)
                        ' For example, with day count 5, files after topDate + 4 go to column 8.
                        If wDateStr2 > topDate.AddDays(CInt(ComboBox1.Text) - 1).ToString("yyyyMMdd") Then

                            ' The final column index equals the upper bound of SakuDataTbl's
                            ' second dimension.
                            Dim wFldRng As Integer = CInt(ComboBox1.Text) + 3

                            Dim DiaryDate As Date = CDate(wDateStr2.Substring(0, 4) & "/" & wDateStr2.Substring(4, 2) & "/" & wDateStr2.Substring(6, 2))

                            ' 日誌データ取出し処理 
                            Dim CsvTbl2 As String() = DiaryReadEngineFunc(DiaryDate, "all", Nothing)
                            If Not CsvTbl2 Is Nothing Then
                                For i As Integer = 0 To CsvTbl2.GetUpperBound(0)
                                    Dim wCsv2() As String = CsvTbl2(i).Split(vbTab)
                                    ' The later column uses the same field 4 filter as the past
                                    ' columns.
                                    If CDate(wCsv2(4)) < DiaryDate Then
                                        '  日誌データの登録日付フィールドの日に比べて日誌データファイルの日が大きい場合 
                                        Dim wSakuRowIdx As Integer = Array.IndexOf(SakuKeys, wCsv2(0))
                                        If wSakuRowIdx >= 0 Then  ' 日誌の作物キーが当年度の栽培予定の作物キーの場合

                                            ' SakuDataTbl配列の配列数が足りない場合の修正処理 
                                            Dim wDataRowIdx As Integer = -1
                                            ' First free slot in the final column, as in the past
                                            ' columns.
                                            For ii As Integer = 0 To SakuDataTbl.GetUpperBound(2)
                                                If SakuDataTbl(wSakuRowIdx, wFldRng, ii) = "" Then
                                                    wDataRowIdx = ii
                                                    Exit For
                                                End If
                                            Next
                                            If wDataRowIdx = -1 Then
                                                wDataRowIdx = SakuDataTbl.GetUpperBound(2) + 1
                                                ReDim Preserve SakuDataTbl(SakuCtr, CInt(ComboBox1.Text) + 3, wDataRowIdx)
                                            End If
                                            SakuDataTbl(wSakuRowIdx, wFldRng, wDataRowIdx) = CsvTbl2(i) & vbTab & DiaryDate.ToString("yyyy/MM/dd")

                                            If (SakuHizukeTbl(wSakuRowIdx) = "") OrElse (CDate(SakuHizukeTbl(wSakuRowIdx)) > DiaryDate) Then
                                                SakuHizukeTbl(wSakuRowIdx) = DiaryDate
                                            End If
                                        End If
                                    End If
                                Next
                            End If
                        End If
                    Next

                End If
            End If
        Next

        ' SakuMaxKensu is rebuilt from scratch for each reload.
        ReDim SakuMaxKensu(SakuCtr)
        Array.Clear(SakuMaxKensu, 0, SakuMaxKensu.Length)
        Dim MaxKensu As Integer

        ' For each crop, counts the filled slots per column and keeps the largest count. That
        ' count is the number of rows DataGridViewReadySub reserves for the crop.
        For i As Integer = 0 To SakuCtr ' 作物数分の繰返し（表の行）
            For iii As Integer = 0 To CInt(ComboBox1.Text) + 3 ' データの連続日数分の繰返し（表の列）
                MaxKensu = Nothing
                ' MaxKensu = Nothing resets the count to 0 before each column.
                For ii As Integer = 0 To SakuDataTbl.GetUpperBound(2)
                    If SakuDataTbl(i, iii, ii) <> "" Then MaxKensu += 1
                Next
                If SakuMaxKensu(i) < MaxKensu Then SakuMaxKensu(i) = MaxKensu
            Next
        Next
    End Sub

    ''' <summary>
    ''' When sorting is checked, orders crops by their earliest file date using a pairwise exchange
    ''' sort. Every parallel array is swapped together: the date, the row count, the data slices,
    ''' and the shared SakuNames, SakuKeys and SakuStatus. Crops without any date hold Nothing,
    ''' which compares as "", so they move to the front, but they occupy no rows.
    ''' </summary>
    Private Sub DataSortSub()

        '日付順にソートする場合

        '先頭の行の日付を作成して配列回し
        Dim i As Integer
        Dim ii As Integer
        '作物の先頭日付テーブル'SakuHizukeTbl(wFldRng)
        '栽培予定データテーブル'SakuDataTbl(i, iii, SakuMaxKensu)
        '作物事の行数'SakuMaxKensu(i)
        '作物の最大数'SakuCtr
        '作物名称'SakuNames(i)

        If SakuHizukeTbl.GetUpperBound(0) > 0 Then

            ' Any other CheckState leaves the crops in their loaded order.
            Select Case CheckBox1.CheckState


                Case CheckState.Checked

                    ' For each position i, swaps in any later crop with a smaller key, so after
                    ' the pass position i holds the smallest remaining key.
                    For i = 0 To SakuHizukeTbl.GetUpperBound(0) - 1

                        For ii = (i + 1) To SakuHizukeTbl.GetUpperBound(0)
                            ' Compares the dates as stored text. SakuHizukeTbl received Date
                            ' values converted to strings under the current culture.
                            If SakuHizukeTbl(i) > SakuHizukeTbl(ii) Then
                                Dim wHizutuke As String
                                wHizutuke = SakuHizukeTbl(ii)
                                SakuHizukeTbl(ii) = SakuHizukeTbl(i)
                                SakuHizukeTbl(i) = wHizutuke

                                Dim wInt As String
                                wInt = SakuMaxKensu(ii)
                                SakuMaxKensu(ii) = SakuMaxKensu(i)
                                SakuMaxKensu(i) = wInt

                                ' Swaps the whole column-by-slot slice of the two crops, element
                                ' by element.
                                For j As Integer = 0 To SakuDataTbl.GetUpperBound(1)
                                    For k As Integer = 0 To SakuDataTbl.GetUpperBound(2)
                                        Dim SakuDataStr As String = SakuDataTbl(ii, j, k)
                                        SakuDataTbl(ii, j, k) = SakuDataTbl(i, j, k)
                                        SakuDataTbl(i, j, k) = SakuDataStr
                                    Next
                                Next

                                ' The shared crop arrays are swapped in place, so SakuKeys order
                                ' matches SakuDataTbl from here on.
                                Dim wStr As String = SakuNames(ii)
                                SakuNames(ii) = SakuNames(i)
                                SakuNames(i) = wStr
                                wStr = SakuKeys(ii)
                                SakuKeys(ii) = SakuKeys(i)
                                SakuKeys(i) = wStr
                                wStr = SakuStatus(ii)
                                SakuStatus(ii) = SakuStatus(i)
                                SakuStatus(i) = wStr

                            End If
                        Next
                    Next

            End Select

        End If

    End Sub
    ''' <summary>
    ''' Rebuilds the grid shape: the column count from the day count, the row count from the sum of
    ''' SakuMaxKensu, and the column headers. It then enables the menus and the navigation panel
    ''' disabled by DataReadSub.
    ''' </summary>
    Private Sub DataGridViewReadySub()
        Panel4.Enabled = False

        DataGridView1.Visible = False

        DGViewCreateSub(DataGridView1)

        Dim wmax As Integer = 0
        ' Adds the per-crop row counts; crops with 0 get no rows.
        For i As Integer = 0 To SakuMaxKensu.GetUpperBound(0)
            wmax += SakuMaxKensu(i)
        Next
        ' For example, with row counts 2, 0 and 3 the grid gets 5 rows.
        DataGridView1.RowCount = wmax

        DataGridView1.Columns(0).HeaderText = "経過済み" + vbCrLf + "(2週間～半年前)" ' v1.18
        DataGridView1.Columns(1).HeaderText = "経過済み" + vbCrLf + "（1～2週間）"

        DataGridView1.Columns(2).HeaderText = "経過済み" + vbCrLf + "（1週間以内）"
        ' The last column is labelled with the first date after the visible days, topDate + day
        ' count.
        DataGridView1.Columns(DataGridView1.ColumnCount - 1).HeaderText = topDate.AddDays(CInt(ComboBox1.Text)).ToString("yy/M/d") & vbCrLf & "以降"

        DataGridView1.Columns(0).HeaderCell.Style.ForeColor = Color.Red
        DataGridView1.Columns(1).HeaderCell.Style.ForeColor = Color.Red
        DataGridView1.Columns(2).HeaderCell.Style.ForeColor = Color.Red
        DataGridView1.Columns(DataGridView1.ColumnCount - 1).HeaderCell.Style.ForeColor = Color.Red

        Dim WWeek As String() = {"日", "月", "火", "水", "木", "金", "土"}
        ' カレンダーのヘッダー行表示 
        For i As Integer = 0 To DataGridView1.ColumnCount - 5
            Dim wDayOfWeak As Integer = topDate.AddDays(i).DayOfWeek
            DataGridView1.Columns(i + 3).HeaderText = topDate.AddDays(i).ToString("yy/M/d") & " (" & WWeek(wDayOfWeak) & ")"
            ' A date gets a red header when YasumiFunc returns 1. Otherwise Saturday is blue and
            ' every other day black.
            DataGridView1.Columns(i + 3).HeaderCell.Style.ForeColor = CType(IIf(YasumiFunc(CDate(topDate.AddDays(i).ToString("yyyy/MM/dd"))) = 1, Color.Red,
                                                           IIf(wDayOfWeak = 6, Color.Blue, Color.Black)), System.Drawing.Color)
        Next
        ' All row headers are cleared here; DataEditSub writes a name only on the first row of
        ' each crop block.
        For i As Integer = 0 To DataGridView1.RowCount - 1
            DataGridView1.Rows(i).HeaderCell.Value = ""
        Next
        DataGridView1.Visible = True

        DataGridView1.ClearSelection()
        Panel4.Enabled = True

        ' Ends the lock started in DataReadSub.
        frmMDIForm.ToolStrip1.Enabled = True
        frmMDIForm.MenuStrip1.Enabled = True

    End Sub

    ''' <summary>
    ''' Applies fixed styles and sizing to the grid and sets its column count to the day count + 4.
    ''' Cell borders are off because CellPainting draws every line itself.
    ''' </summary>
    Private Sub DGViewCreateSub(DGView As DataGridView)
        DGView.EnableHeadersVisualStyles = False
        DGView.ColumnHeadersVisible = True

        DGView.RowHeadersVisible = True

        ' 列ヘッダーのスタイル設定 
        DGView.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.None
        DGView.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        ' Header height and row header width are scaled by the DPI factors.
        DGView.ColumnHeadersHeight = 50 * perDPIY 'v1.13
        DGView.ColumnHeadersDefaultCellStyle.Font = New Font("メイリオ", 9, FontStyle.Regular)
        DGView.ColumnHeadersDefaultCellStyle.ForeColor = Color.Black
        DGView.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
        DGView.ColumnHeadersDefaultCellStyle.WrapMode = DataGridViewTriState.True
        DGView.ColumnHeadersDefaultCellStyle.Padding = New Padding(0, 3, 0, 0)

        ' 行ヘッダーのスタイル設定 
        DGView.RowHeadersBorderStyle = DataGridViewHeaderBorderStyle.None
        DGView.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DGView.RowHeadersWidth = 200 * perDPIX 'v1.13
        DGView.RowHeadersDefaultCellStyle.Font = New Font("メイリオ", 9, FontStyle.Regular)
        DGView.RowHeadersDefaultCellStyle.ForeColor = Color.Black
        DGView.RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
        DGView.RowHeadersDefaultCellStyle.Padding = New Padding(0, 4, 0, 4)
        DGView.RowHeadersDefaultCellStyle.WrapMode = DataGridViewTriState.False

        ' 自動サイズ設定 
        DGView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        ' Row heights follow cell content, so wrapped multi-line entries get taller rows.
        DGView.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders

        ' 枠線表示設定 
        DGView.BorderStyle = BorderStyle.None
        DGView.CellBorderStyle = DataGridViewCellBorderStyle.None

        ' スクロールバーの設定

        DGView.ScrollBars = ScrollBars.Vertical
        DGView.ShowCellToolTips = False

        DGView.Margin = New Padding(1, 0, 0, 2)

        ' DataGridの設定
        DGView.Dock = DockStyle.Fill
        DGView.AllowUserToAddRows = False
        DGView.AllowUserToResizeColumns = False
        DGView.AllowUserToResizeRows = False
        ' Drops are allowed so entries can be dragged between day columns.
        DGView.AllowDrop = True
        DGView.SelectionMode = DataGridViewSelectionMode.CellSelect
        DGView.MultiSelect = False
        ' Cells are read-only; entries are changed only by drag-and-drop and the context menu.
        DGView.ReadOnly = True
        DGView.RowsDefaultCellStyle.Font = New Font(fontName1, fontSize1)
        DGView.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.False
        DGView.BackgroundColor = Color.White

        ' For example, day count 7 gives 11 columns: 3 past, 7 days, 1 later.
        DGView.ColumnCount = CInt(ComboBox1.Text) + 4

        For i As Integer = 0 To DataGridView1.ColumnCount - 1
            ' 行ヘッダー以外の列の設定 
            DGView.Columns(i).DefaultCellStyle.BackColor = Color.White
            DGView.Columns(i).DefaultCellStyle.SelectionForeColor = Color.Black 'v1.13　選択時文字 白→黒  ,白文字で黒背景にした時、白黒反転表示していた
            DGView.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
            DGView.Columns(i).DefaultCellStyle.WrapMode = DataGridViewTriState.True
            DGView.Columns(i).DefaultCellStyle.Padding = New Padding(2, 0, 0, 0)
            DGView.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            DGView.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        DGView.ClearSelection()
    End Sub

    ''' <summary>
    ''' Fills the grid from SakuDataTbl. Each crop with rows gets a block of SakuMaxKensu(i) rows,
    ''' its name in the first row header, a marker-prefixed text per entry, a shared tooltip per
    ''' column, and the Tag string that painting, clicks, the menu and drag-and-drop decode by
    ''' character position.
    ''' </summary>
    Private Sub DataEditSub()

        BackBtn2.Text = ComboBox1.Text & "日"
        NextBtn2.Text = ComboBox1.Text & "日"
        DateSelBtn.Text = topDate.ToString("yyyy/M/d")

        ' 表の内容クリア
        For i As Integer = 0 To DataGridView1.ColumnCount - 1
            For ii As Integer = 0 To DataGridView1.RowCount - 1
                ' Values and tags are reset to "" first; later code treats "" as an empty cell.
                DataGridView1.Item(i, ii).Value = ""
                DataGridView1.Item(i, ii).Tag = ""
                DataGridView1.Item(i, ii).Style.BackColor = Color.White
                DataGridView1.Item(i, ii).ToolTipText = ""
            Next
        Next

        ' Running index of the first grid row of the current crop block.
        Dim Row As Integer = Nothing
        For i As Integer = 0 To SakuDataTbl.GetUpperBound(0) ' 作物数分の繰返し

            ' Crops with no rows take no space, so the row index advances only past crops with
            ' entries.
            If SakuMaxKensu(i) > 0 Then
                DataGridView1.Rows(Row).HeaderCell.Value = SakuNames(i)
                DataGridView1.Rows(Row).HeaderCell.Style.ForeColor = frmDataInput.CatStatusColorGetFunc(SakuStatus(i))
                For ii As Integer = 0 To SakuDataTbl.GetUpperBound(1)
                    Dim ToolTipStr As String = ""
                    ' The flag is per crop and column: 有 when the column's first slot holds an
                    ' entry, 無 otherwise. Every row of the column carries the same flag.
                    Dim flagstr As String = CStr(IIf(SakuDataTbl(i, ii, 0) = "", "無", "有"))
                    Dim wNum As Integer
                    ' Walks the crop's rows. A slot with no entry still gets a tag with zero
                    ' category, zero record number and date "0000000000".
                    For iii As Integer = 0 To SakuMaxKensu(i) - 1
                        Dim wClassID As String = "000"
                        Dim wCatID As String = "00"
                        Dim wYMD As String = "0000000000" 'v1.18 wYMD as string 初期化
                        ' Every row of the block gets the crop key in its header tag, which
                        ' CellClick and DragOver rely on.
                        DataGridView1.Rows(Row + iii).HeaderCell.Tag = SakuKeys(i)
                        If SakuDataTbl(i, ii, iii) <> "" Then

                            Dim wCsv As String() = SakuDataTbl(i, ii, iii).Split(vbTab)
                            ' The entry date is field 5, the file date appended by DataReadSub.
                            wYMD = CDate(wCsv(5)).ToString("yyyy/MM/dd")
                            ' Past and later cells show "●" or "■" followed by MM/dd, a space and
                            ' the text; day cells show "○" and the text only. Drag-and-drop strips
                            ' the marker and those 6 date characters again to recover the text.
                            If ii = 0 Or ii = 1 Or ii = 2 Then
                                DataGridView1.Item(ii, Row + iii).Value = "●" + CDate(wYMD).ToString("MM/dd") & " " & wCsv(2)
                            ElseIf ii = SakuDataTbl.GetUpperBound(1) Then 'それ以降の場合
                                DataGridView1.Item(ii, Row + iii).Value = "■" + CDate(wYMD).ToString("MM/dd") & " " & wCsv(2)
                            Else
                                ' Day cells carry no date in the text because the column header
                                ' already gives it.
                                DataGridView1.Item(ii, Row + iii).Value = "○" & wCsv(2)
                            End If

                            ' ツールチップテキスト生成
                            If ToolTipStr <> "" Then ToolTipStr = ToolTipStr & vbCrLf
                            ToolTipStr = ToolTipStr & DataGridView1.Item(ii, Row + iii).Value
                            ' Past entries are bold red and later entries regular red. Day entries
                            ' are red when dated after today, black when field 4 is on or after
                            ' the entry date, and red otherwise.
                            If ii = 0 Or ii = 1 Or ii = 2 Then
                                DataGridView1.Item(ii, Row + iii).Style.ForeColor = Color.Red
                                DataGridView1.Item(ii, Row + iii).Style.SelectionForeColor = Color.Red
                                DataGridView1.Item(ii, Row + iii).Style.Font = New Font(DataGridView1.RowsDefaultCellStyle.Font, DataGridView1.RowsDefaultCellStyle.Font.Style Or FontStyle.Bold)
                            ElseIf ii = SakuDataTbl.GetUpperBound(1) Then
                                DataGridView1.Item(ii, Row + iii).Style.ForeColor = Color.Red
                                DataGridView1.Item(ii, Row + iii).Style.SelectionForeColor = Color.Red
                                DataGridView1.Item(ii, Row + iii).Style.Font = New Font(DataGridView1.RowsDefaultCellStyle.Font, FontStyle.Regular) 'v1.13
                            ElseIf CDate(wYMD) > Today Then
                                'それ以外で 予定日が未来だったら「赤」
                                DataGridView1.Item(ii, Row + iii).Style.ForeColor = Color.Red
                                DataGridView1.Item(ii, iii + Row).Style.SelectionForeColor = Color.Red
                                DataGridView1.Item(ii, Row + iii).Style.Font = New Font(DataGridView1.RowsDefaultCellStyle.Font, FontStyle.Regular) 'v1.13
                            Else
                                If CDate(wCsv(4)) >= CDate(wYMD) Then
                                    'それ以外で 予定日が経過済みだったら「黒」
                                    DataGridView1.Item(ii, Row + iii).Style.ForeColor = Color.Black
                                    DataGridView1.Item(ii, iii + Row).Style.SelectionForeColor = Color.Black
                                    DataGridView1.Item(ii, Row + iii).Style.Font = New Font(DataGridView1.RowsDefaultCellStyle.Font, DataGridView1.RowsDefaultCellStyle.Font.Style Or FontStyle.Regular) 'v1.13
                                Else
                                    'それ以外で 予定日がまだ経過していないければ「赤」
                                    DataGridView1.Item(ii, Row + iii).Style.ForeColor = Color.Red
                                    DataGridView1.Item(ii, Row + iii).Style.SelectionForeColor = Color.Red
                                    DataGridView1.Item(ii, Row + iii).Style.Font = New Font(DataGridView1.RowsDefaultCellStyle.Font, DataGridView1.RowsDefaultCellStyle.Font.Style Or FontStyle.Regular) 'v1.13
                                End If
                            End If

                            ' The record number is stored one-based in three digits: record 0
                            ' becomes "001". Readers subtract one again.
                            wNum = CInt(wCsv(1)) + 1    'そのままだと[0から]数えるため+1
                            wClassID = wNum.ToString("000")

                            ' The category becomes two digits, for example 3 → "03"; painting uses
                            ' it to pick the fill colour.
                            wNum = CInt(wCsv(3))
                            wCatID = wNum.ToString("00")

                        End If

                        ' The border type depends on the row's position in the block: "04" for a
                        ' single row, "01" for the first, "03" for the last and "02" between.
                        ' BorderDrawSub turns these into one closed outline.
                        If SakuMaxKensu(i) = 1 Then
                            DataGridView1.Item(ii, Row + iii).Tag = SakuKeys(i) & "04" & wCatID & flagstr & wClassID & wYMD
                        ElseIf iii = 0 Then
                            DataGridView1.Item(ii, Row + iii).Tag = SakuKeys(i) & "01" & wCatID & flagstr & wClassID & wYMD
                        ElseIf iii = SakuMaxKensu(i) - 1 Then
                            DataGridView1.Item(ii, Row + iii).Tag = SakuKeys(i) & "03" & wCatID & flagstr & wClassID & wYMD
                        Else
                            DataGridView1.Item(ii, Row + iii).Tag = SakuKeys(i) & "02" & wCatID & flagstr & wClassID & wYMD
                        End If
                    Next
                    ' Every row of the crop in this column gets the joined text of all its entries
                    ' as the tooltip.
                    For iii As Integer = 0 To SakuMaxKensu(i) - 1
                        DataGridView1.Item(ii, Row + iii).ToolTipText = ToolTipStr
                    Next
                Next

                ' Moves to the first row of the next crop block.
                Row = Row + SakuMaxKensu(i)
            End If
        Next

        ' Restores the scroll position saved before the reload, if that row still exists.
        If FirstRowIdx >= 0 And DataGridView1.RowCount - 1 >= FirstRowIdx Then
            DataGridView1.FirstDisplayedScrollingRowIndex = FirstRowIdx
        End If

        DataGridView1.ClearSelection()
    End Sub

    ''' <summary>
    ''' Shows balloon tooltips. Day headers list weather, low and high temperature, comment, solar
    ''' term and calendar text for that date. Data cells show their stored tooltip, titled with the
    ''' column's range or date.
    ''' </summary>
    Private Sub DataGridView1_CellMouseEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellMouseEnter

        ' ツールチップ処理を行えない場合はその時点で処理抜け 
        If LoadSw = False Then Exit Sub
        If e.ColumnIndex < 0 Then Exit Sub

        ' マウスポインタが乗ったセルのツール・チップテキストを取得し
        ' ツール・チップが付けられている場合のみ表示処理を行う 
        Select Case e.RowIndex
            Case -1  ' 列ヘッダー行の場合 
                ' The past and later headers are not single dates, so they get no tooltip.
                If e.ColumnIndex < 3 OrElse e.ColumnIndex >= DataGridView1.ColumnCount - 1 Then Exit Sub
                ' 日付の位置にマウスポインターがある場合二十四節気出力 Start
                Dim SekkiText As String = SekkiZasetuGetFunc(topDate.AddDays(e.ColumnIndex - 3)) ' 二十四節気を取得

                ' 日付の位置にマウスポインターがある場合二十四節気出力 End

                ' 日付の位置にマウスポインターがある場合記念日出力 Start
                Dim KinenText As String
                KinenText = kinenFileReadEnginefunction(topDate.AddDays(e.ColumnIndex - 3)) ' 暦を取得する
                ' 日付の位置にマウスポインターがある場合記念日出力 End

                ' 日付の位置にマウスポインターがある場合天気出力 Start
                Dim weatherMarkIndex As Integer

                Dim strPro As String
                Dim strDef As String
                Dim strComm As String

                Dim wData As TALNOREL_ClassLibrary.Weather
                wData = New TALNOREL_ClassLibrary.Weather(weatherFile, splWeatherImageFolder)  'v1.18 Dropbox関連フォルダ対応
                ' Mark index n (> 0) maps to splWeatherText(n − 1).
                wData.weatherDataRead(CStr(topDate.AddDays(e.ColumnIndex - 3)))
                weatherMarkIndex = wData.WeatherMarkIdxPro

                Dim kData As New TALNOREL_ClassLibrary.KionInfo(KionFile)
                kData.KionDataRead(topDate.AddDays(e.ColumnIndex - 3))
                strDef = kData.KionLStrLink
                strPro = kData.KionHStrLink
                strComm = kData.CommentLink
                Dim MsgMake As String = ""

                ' Each part is added only when it has a value, and lines after the first are
                ' joined with line breaks.
                If weatherMarkIndex > 0 Then
                    MsgMake = IIf(MsgMake = "", "", MsgMake & vbCrLf) & "○空模様："
                    MsgMake = MsgMake & splWeatherText(weatherMarkIndex - 1)
                End If

                If strDef <> "" Then
                    MsgMake = IIf(MsgMake = "", "", MsgMake & vbCrLf) & "○最低気温："
                    MsgMake = MsgMake & strDef & "℃"
                End If
                If strPro <> "" Then
                    MsgMake = IIf(MsgMake = "", "", MsgMake & vbCrLf) & "○最高気温："
                    MsgMake = MsgMake & strPro & "℃" 'v1.15
                End If

                If strComm <> "" Then
                    MsgMake = IIf(MsgMake = "", "", MsgMake & vbCrLf) & "○コメント："
                    MsgMake = MsgMake & strComm
                End If
                ' 日付の位置にマウスポインターがある場合天気出力 End

                If SekkiText <> "" Then
                    ' 二十四節気の表示
                    MsgMake = IIf(MsgMake = "", "", MsgMake & vbCrLf) & "○二十節季＆雑節："
                    MsgMake = MsgMake & SekkiText

                End If

                If KinenText <> "" Then
                    ' 記念日の表示
                    MsgMake = IIf(MsgMake = "", "", MsgMake & vbCrLf) & "○記念日："
                    MsgMake = MsgMake & KinenText
                End If

                If MsgMake <> "" Then
                    Dim MsgString As String = MsgMake
                    Try
                        ' Anchored to row 0 of the hovered column; any error in placing or showing
                        ' the balloon is ignored.
                        Dim rectMy As Rectangle = DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, 0, False) ' マウスカーソルの当たった位置のセルを長方形にする
                        ' The point is centred horizontally and lifted one row height above row 0,
                        ' which puts it in the header area.
                        Dim pointMy As New Point(rectMy.Location.X + rectMy.Width / 2, rectMy.Location.Y - rectMy.Height) ' 長方形の中心を取得し、座標位置をセット

                        ToolTip2.IsBalloon = True ' ツールチップの説明文の表示スタイルをセット
                        ToolTip2.ToolTipIcon = ToolTipIcon.Info  ' ツールチップのアイコンのスタイルをセット
                        ToolTip2.ToolTipTitle = topDate.AddDays(e.ColumnIndex - 3).ToString("yyyy/M/d")
                        ' Trailing spaces on an extra line widen the balloon. It stays up for 10
                        ' seconds.
                        ToolTip2.Show(MsgString & vbCrLf & Space(60), DataGridView1, pointMy, 10000) ' ツールチップを表示
                    Catch ex As Exception
                    End Try
                End If

            ' Empty data cells have no tooltip text and show nothing.
            Case Else  '列ヘッダー以外の場合
                If DataGridView1.Item(e.ColumnIndex, e.RowIndex).ToolTipText <> "" Then

                    Dim rectMy As Rectangle = DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False) ' マウスカーソルの当たった位置のセルを長方形にする
                    ' Data cell tooltips are anchored just below the hovered cell.
                    Dim pointMy As New Point(rectMy.Location.X + rectMy.Width / 2, rectMy.Location.Y + rectMy.Height) ' 長方形の中心を取得し、座標位置をセット

                    ToolTip1.IsBalloon = True ' ツールチップの説明文の表示スタイルをセット
                    ToolTip1.ToolTipIcon = ToolTipIcon.Info ' ツールチップのアイコンのスタイルをセット

                    Select Case e.ColumnIndex
                        Case 0 '初期セルの場合は初期名称で
                            ToolTip1.ToolTipTitle = "経過済み（2週間～半年前）" 'v1.18初期セルは半年前まで
                        Case 1
                            ToolTip1.ToolTipTitle = "経過済み（1週間～2週間）"
                        Case 2
                            ToolTip1.ToolTipTitle = "経過済み（1週間以内）"
                        ' The later column's title uses topDate + day count, the same date as its
                        ' header.
                        Case DataGridView1.ColumnCount - 1 '最終セルの場合（以降）の場合の表示処理
                            ToolTip1.ToolTipTitle = topDate.AddDays(CInt(ComboBox1.Text)).ToString("yyyy/M/d") + "以降"
                        Case Else '年月日付で
                            ToolTip1.ToolTipTitle = topDate.AddDays(e.ColumnIndex - 3).ToString("yyyy/M/d")
                    End Select
                    ' Uses 80 trailing spaces to widen the balloon, wider than the header balloon.
                    ToolTip1.Show(DataGridView1.Item(e.ColumnIndex, e.RowIndex).ToolTipText & vbCrLf & Space(80), DataGridView1, pointMy, 10000) ' ツールチップを表示

                End If
        End Select
    End Sub

    ''' <summary>
    ''' Hides both balloons on leaving any cell, header or data.
    ''' </summary>
    Private Sub DataGridView1_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellMouseLeave
        ' ツールチップ処理を行えない場合はその時点で処理抜け
        If LoadSw = False Then Exit Sub

        ToolTip1.Hide(DataGridView1)
        ToolTip2.Hide(DataGridView1)
    End Sub

    Private Sub VisibleBtn_Click(sender As Object, e As EventArgs) Handles VisibleBtn.Click
        Call SpContainer3visibleSub(Me, SplitContainer2, SplitContainer3, VisibleBtn)
    End Sub

    Private Sub MemoLargeBtn_Click(sender As Object, e As EventArgs) Handles MemoLargeBtn.Click
        Call MemoViewerOpenSub()

    End Sub
    ''' <summary>
    ''' Opens the memo viewer for the selected crop, or with empty keys when nothing is selected,
    ''' unless it is already visible. Its closing handler is attached first, so the enlarge button
    ''' returns when the viewer closes.
    ''' </summary>
    Private Sub MemoViewerOpenSub()

        ' イベントハンドラーにフォーム終了処理メソッドを登録 
        If frmMemoViewer.Visible = True Then
        Else
            ' The handler is attached each time the viewer is opened from this form.
            AddHandler frmMemoViewer.FormClosing, New FormClosingEventHandler(AddressOf frmMemoViewer_FormClosing)
            MemoLargeBtn.Visible = False
            If SelSakuKey = Nothing Then ' 入力行が存在しない場合 
                ' 備考欄に空白をセット 
                Call MemoViewerSub(Me, RichTextBox1, "", "")
            Else
                ' An empty result from OyaKeyGetFunc passes the key alone; otherwise that result
                ' is passed first and the selected key second.
                If OyaKeyGetFunc(SelSakuKey) = "" Then ' 子作物の場合 
                    ' 子作物メモを表示する 
                    Call MemoViewerSub(Me, RichTextBox1, SelSakuKey, "")
                Else
                    ' 親作物メモを表示する 
                    Call MemoViewerSub(Me, RichTextBox1, OyaKeyGetFunc(SelSakuKey), SelSakuKey)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Brings the enlarge-memo button back when the memo viewer closes.
    ''' </summary>
    Private Sub frmMemoViewer_FormClosing(sender As Object, e As EventArgs)
        MemoLargeBtn.Visible = True
    End Sub


    ''' <summary>
    ''' On right-click over a non-empty data cell, stores the entry's date, crop key and record
    ''' number from its tag, sets the two menu item texts, and shows the context menu at the
    ''' pointer.
    ''' </summary>
    Private Sub DataGridView1_MouseUp(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseUp
        ' 右マウスボタンのみ判定すればよいのでそれ以外の場合は処理Exit
        If CBool(e.Button And MouseButtons.Right) = False Then
            Exit Sub
        End If

        ' マウスポインタが指す位置のセル座標を取得する
        Dim info As DataGridView.HitTestInfo = sender.HitTest(e.X, e.Y)

        ' セル以外を指していればProcessを抜ける
        If info.Type <> DataGridViewHitTestType.Cell Then
            Exit Sub
        End If

        ' 空のセルを右クリックした場合は以降を処理をExitする 
        If DataGridView1.Item(info.ColumnIndex, info.RowIndex).Value = "" Then Exit Sub

        ' The full cell text, marker included; the marker is removed when building the delete
        ' label.
        Dim SelDiaryKijiStr As String = CStr(DataGridView1.Item(info.ColumnIndex, info.RowIndex).Value) ' 選択された栽培予定の記事を取得

        ' Tag chars 13–22 hold the entry date as yyyy/MM/dd.
        csSelDate = CDate(DataGridView1.Item(info.ColumnIndex, info.RowIndex).Tag.ToString.Substring(13, 10))  ' 選択された栽培予定の日付を取得
        csSelSakuKey = DataGridView1.Item(info.ColumnIndex, info.RowIndex).Tag.ToString.Substring(0, 5) ' 選択された栽培予定の作物キーを取得
        ' Tag chars 10–12 hold the one-based record number, so subtracting one gives the value
        ' DiaryDeleteSub receives.
        csSelRowNo = CInt(DataGridView1.Item(info.ColumnIndex, info.RowIndex).Tag.ToString.Substring(10, 3)) - 1    '選択された行の栽培予定データテーブル（0～）を取得

        ' Cuts 8 characters from index 2 of the date's default text; with a yyyy/MM/dd short date
        ' this gives yy/MM/dd.
        csInput.Text = csSelDate.ToString.Substring(2, 8) & "の入力画面に切り替える"

        ' 削除用表示テキスト生成 
        Dim wText As String
        wText = SelDiaryKijiStr
        ' For example, a 20-character value gives its characters 1–14 plus "...", while a
        ' 10-character value loses only its marker.
        If wText.Length < 15 Then
            csDeleteText = wText.Substring(1)
        Else
            csDeleteText = wText.Substring(1, 14) & "..."
        End If
        csDelete.Text = csDeleteText & "、の予定を削除する"


        ' Shown at the click point relative to the grid.
        ContextMenuStrip1.Show(CType(sender, Control), New Point(e.X, e.Y))
    End Sub

    ''' <summary>
    ''' Acts on the entry stored by the last right-click: open the input view at its crop and date,
    ''' delete it after confirmation, or do nothing.
    ''' </summary>
    Private Sub ContextMenuStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ContextMenuStrip1.ItemClicked

        Select Case e.ClickedItem.Name
            Case "csInput"
                ' The crop key and date are handed over through CurNodeKey and CurDate before view
                ' 0 is opened.
                CurNodeKey = csSelSakuKey
                CurDate = csSelDate

                Call frmMDIForm.ViewOpenSub(0)

            Case "csDelete"
                ' The menu is closed before the confirmation box appears.
                ContextMenuStrip1.Close()

                ' メッセージボックス表示 
                Dim DialogRet As MsgBoxResult
                DialogRet = MsgBox(csDeleteText & "、の栽培予定を削除してもいいですか？（削除すると元に戻すことはできません）",
                      MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")

                ' Only Yes deletes; any other answer leaves the data and grid as they are.
                If DialogRet = MsgBoxResult.Yes Then
                    ' カレントの栽培予定データを削除する（削除処理中で栽培予定日誌データ追加処理を呼んでいるので二重登録にはならない） 
                    Call Md日誌データReadWrite.DiaryDeleteSub(csSelDate, csSelSakuKey, csSelRowNo)

                    ' 栽培予定表を再表示する 
                    Call DataReadAndEditSub()
                End If

            Case "csCancel"

        End Select
    End Sub

    ''' <summary>
    ''' On left press over a non-empty cell, saves the entry's date, key, text, category and record
    ''' number, then sets a system drag-size box around the press point. Any other press clears the
    ''' box so no drag can start.
    ''' </summary>
    Private Sub DataGridView1_MouseDown_Drag(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseDown
        Dim dragSize As Size

        If CBool(e.Button And MouseButtons.Left) = False Then
            Exit Sub
        End If

        ' マウスポインタが指す位置のセル座標を取得する 
        srcRowIdx = DataGridView1.HitTest(e.X, e.Y).RowIndex
        srcColIdx = DataGridView1.HitTest(e.X, e.Y).ColumnIndex

        ' Header cells give index -1 and are excluded. Empty cells hold "", which also stops a
        ' drag.
        If srcRowIdx <> -1 AndAlso srcColIdx <> -1 AndAlso DataGridView1.Item(srcColIdx, srcRowIdx).Value <> "" Then
            srcDate = CDate(DataGridView1.Item(srcColIdx, srcRowIdx).Tag.ToString.Substring(13, 10))
            srcSakuKey = DataGridView1.Item(srcColIdx, srcRowIdx).Tag.ToString.Substring(0, 5)
            ' Drops the one-character marker.
            srcText = DataGridView1.Item(srcColIdx, srcRowIdx).Value.ToString.Substring(1)
            ' Past and later cells also carry "MM/dd " (6 characters), which is stripped so only
            ' the text moves to the new day.
            If srcColIdx <= 2 OrElse srcColIdx = DataGridView1.ColumnCount - 1 Then
                srcText = srcText.Substring(6)
            End If
            srcClassId = CInt(DataGridView1.Item(srcColIdx, srcRowIdx).Tag.ToString.Substring(7, 2))

            ' One-based record number turned back into the zero-based value DiaryDeleteSub
            ' receives.
            srcDataRowIdx = CInt(DataGridView1.Item(srcColIdx, srcRowIdx).Tag.ToString.Substring(10, 3)) - 1
            dragSize = SystemInformation.DragSize

            ' The box is centred on the press point; the drag starts only once the pointer leaves
            ' it.
            dragBox = New Rectangle(New Point(CInt(e.X - (dragSize.Width / 2)), CInt(e.Y - (dragSize.Height / 2))), dragSize)
        Else
            dragBox = Rectangle.Empty
        End If
    End Sub

    ''' <summary>
    ''' With the left button held, starts a move drag as soon as the pointer leaves the drag box.
    ''' The payload is an empty string, because the source details are already in the src fields.
    ''' </summary>
    Private Sub DataGridView1_MouseMove_Drag(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseMove

        If CBool(e.Button And MouseButtons.Left) = False Then
            Exit Sub
        End If

        ' Both tests are always evaluated with And; an empty box never starts a drag.
        If dragBox <> Rectangle.Empty And Not dragBox.Contains(e.X, e.Y) Then
            '起こす行動は[Enum DragDropEffects Move]（移動）
            DataGridView1.DoDragDrop("", DragDropEffects.Move)
            ' DoDragDrop returns only after the drag ends, so the key is cleared after any drop
            ' has been handled and DragOver cannot match a stale key on a later drag.
            srcSakuKey = Nothing

        End If
    End Sub

    ''' <summary>
    ''' Allows a move only onto a row of the same crop, in a day column (3 to ColumnCount − 2) other
    ''' than the source column. Past and later columns and other crops show the no-drop cursor.
    ''' </summary>
    Private Sub DataGridView1_DragOver(sender As Object, e As DragEventArgs) Handles DataGridView1.DragOver
        Dim agP As Point = DataGridView1.PointToClient(New Point(e.X, e.Y))
        Dim destRowIdx As Integer = DataGridView1.HitTest(agP.X, agP.Y).RowIndex
        Dim destColIdx As Integer = DataGridView1.HitTest(agP.X, agP.Y).ColumnIndex

        ' Each row's header tag holds its crop key, so any row of the source crop's block
        ' qualifies.
        If destRowIdx >= 0 AndAlso DataGridView1.Rows(destRowIdx).HeaderCell.Tag = srcSakuKey Then
            ' For example, with day count 5 the valid targets are columns 3 to 7.
            If destColIdx <> srcColIdx AndAlso destColIdx >= 3 AndAlso destColIdx <= DataGridView1.ColumnCount - 2 Then
                e.Effect = DragDropEffects.Move  'この書き込みがないとアイコンが禁止行動を示すため
            Else
                e.Effect = DragDropEffects.None
            End If
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Moves the dragged entry: adds it on the target column's date with the same text and
    ''' category, deletes the source record, then reloads. DragOver has already limited drops to day
    ''' columns of the same crop.
    ''' </summary>
    Private Sub DataGridView1_DragDrop(sender As Object, e As DragEventArgs) Handles DataGridView1.DragDrop
        Dim agP As Point = DataGridView1.PointToClient(New Point(e.X, e.Y))
        Dim destRowIdx As Integer = DataGridView1.HitTest(agP.X, agP.Y).RowIndex
        Dim destColIdx As Integer = DataGridView1.HitTest(agP.X, agP.Y).ColumnIndex

        ' The new date is topDate + (target column − 3); for example, column 6 means topDate + 3.
        Call Md日誌データReadWrite.DiaryAddSub(srcSakuKey, topDate.AddDays(destColIdx - 3), srcText, srcClassId)
        ' The original is deleted by its own date, key and zero-based record number.
        Call Md日誌データReadWrite.DiaryDeleteSub(srcDate, srcSakuKey, srcDataRowIdx)

        Call DataReadAndEditSub()
    End Sub

    ''' <summary>
    ''' When the drag is cancelled, for example with Esc, sets QueryContinueDragFlag, clears the
    ''' drag box so no new drag starts until the next press, and clears the grid selection.
    ''' </summary>
    Private Sub DataGridView1_QueryContinueDrag(sender As Object, e As QueryContinueDragEventArgs) Handles DataGridView1.QueryContinueDrag

        ' The action is matched by its enum name in lower case.
        If e.Action.ToString.ToLower = "cancel" Then
            QueryContinueDragFlag = True
            dragBox = Rectangle.Empty
            DataGridView1.ClearSelection()
        End If

    End Sub
End Class
