' Shows a grid of diary entries for the plots of the selected category tab, and shows photos,
' memo, links and plot info for whatever the user clicks. The grid has one block of rows per plot
' and one column per diary date, read from dated .dat files on or after a start date. DataReadSub
' fills SakuDataTbl and SakuMaxKensu, DataGridViewReadySub sizes the grid from them, and
' DataEditSub writes the cells and their Tags; they must run in that order, which
' DataReadAndEditSub keeps. Each cell's Tag string carries its date, plot key, position in the
' block and an id, and CellPainting and CellClick decode it by fixed offsets. SelDate and
' SelSakuKey hold the selection shared by painting, clicking and the photo panel, while LoadSw
' keeps handlers idle until Shown has done the first load.
Imports System.IO
Imports TALNOREL_ClassLibrary
''' <summary>
''' Cell Tags written by DataEditSub follow a fixed layout: characters 0-9 are the date as
''' yyyy/MM/dd, 10-14 the plot key, 15-16 the position in the block (00 date row, 01 first, 02
''' middle, 03 last, 04 only entry row) and 17-18 a two-digit id. All offsets read in this class
''' assume a five-character plot key.
''' </summary>
Public Class frmSummaryView
    ''' <summary>
    ''' 画面描画完了フラグ
    ''' </summary>
    ''' <remarks></remarks>
    Dim LoadSw As Boolean

    ''' <summary>
    ''' 最新行年月日
    ''' </summary>
    ''' <remarks></remarks>
    Dim topDate As Date

    ''' <summary>
    ''' 最大列数
    ''' </summary>
    ''' <remarks></remarks>
    Dim ColSuMax As Integer

    ''' <summary>
    ''' この計画表示に必要な情報テーブル
    ''' </summary>
    ''' <remarks></remarks>
    Dim SakuDataTbl(,,) As String
    ''' <summary>
    ''' 菜園別予定数
    ''' </summary>
    ''' <remarks></remarks>
    Dim SakuMaxKensu() As Integer

    ''' <summary>
    ''' 再描画で先頭に表示するrowIndex
    ''' 再描画するたびに最初に設定する
    ''' 再描画の過程で意図しない先頭キーセルの変更が生じ、その値が失われるため
    ''' </summary>
    ''' <remarks></remarks>
    Dim FirstRowIdx As Integer


    ''' <summary>
    ''' Date of the selected diary column, or Nothing when none is selected; together with
    ''' SelSakuKey it is compared with Tag parts to draw the red frame, and it is passed to
    ''' PhotoDrawSub.
    ''' </summary>
    Dim SelDate As Date = Nothing
    ''' <summary>
    ''' Key of the selected plot, or empty; a row-header click sets it with SelDate cleared, which
    ''' selects the plot without any column.
    ''' </summary>
    Dim SelSakuKey As String = ""

    ''' <summary>
    ''' Prepares controls but reads no diary data; LoadSw is False here, so any handler raised while
    ''' the combo boxes and tabs are set up returns without reloading.
    ''' </summary>
    Private Sub frmSummaryView_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadSw = False

        Me.ControlBox = False
        Me.WindowState = FormWindowState.Maximized
        ' 背景色設定
        Me.BackColor = BaseMiddleColor2
        Me.SplitContainer2.BackColor = BaseMiddleColor2
        Me.SplitContainer3.BackColor = BaseMiddleColor2
        Me.RichTextBox1.BackColor = BaseMiddleColor2
        Me.RichTextBox1.ReadOnly = True

        ' 先頭行番号
        FirstRowIdx = -1

        Me.DataGridView1.Visible = False
        Me.DataGridView1.BackgroundColor = BaseMiddleColor2

        ' 編集中ラベル
        Me.Label1.Visible = False
        ' メモ拡大ボタン
        MemoLargeBtn.Visible = False

        ' おおまかな操作停止
        frmMDIForm.ToolStrip1.Enabled = False

        frmMDIForm.ssLabel2.Text = ""
        frmMDIForm.ssLabel3.Text = ""
        frmMDIForm.ssLabel4.Text = ""
        ' Only diary files dated on or after topDate are read, so the grid starts at the current
        ' day until a navigation button or the date dialog moves it.
        topDate = Today

        ' 菜園写真枚数初期化
        PhotoControlArrayDefineSub(Me.Panel3)

        ' 列数選択
        Me.ComboBox2.Items.Clear()
        ' These are the column counts per plot; DataReadSub parses ComboBox2.Text with CInt, so
        ' the text must stay numeric.
        Me.ComboBox2.Items.AddRange({"10", "15", "20", "25", "30"})
        ' Uses the same section and key that ComboBox2_SelectedIndexChanged saves to, with 10
        ' passed as the default.
        Me.ComboBox2.Text = GetRegInfo("SummaryView", "ColCount", "10")

        ' 列幅選択
        Me.ComboBox3.Text = GetRegInfo("SummaryView", "ColWidth", "中")

        ' 分類を反映してタブ設定
        GetBunruiSub()
        ' The first tab page already exists and is renamed; each further category name adds a
        ' page, so tab index i matches arBunNames(i).
        If arBunNames IsNot Nothing Then
            For cix As Integer = 0 To arBunNames.Count - 1
                If cix = 0 Then
                    Me.TabControl1.TabPages.Item(0).Text = arBunNames(cix)
                Else
                    Me.TabControl1.TabPages.Add(arBunNames(cix))
                End If
            Next
        Else
            ' With no categories there is still one page, labelled as unregistered.
            Me.TabControl1.TabPages.Item(0).Text = "分類未登録"
        End If
    End Sub

    ''' <summary>
    ''' The first data load happens here, after Load, once the form has been laid out at its
    ''' maximized size.
    ''' </summary>
    Private Sub frmSummaryView_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' スプリッター位置設定
        Me.SplitContainer2.SplitterDistance = Me.SplitContainer2.Width - CInt(GetRegInfo("Startup", "Splitter2Panel2Width", 100))
        Me.SplitContainer3.SplitterDistance = CInt(GetRegInfo("Startup", "Splitter3Panel1Width", Me.SplitContainer3.SplitterDistance))
        Grp1Grp2ResizeSub(Me.SplitContainer3, Me.GroupBox1, Me.GroupBox2)

        ' 表示スプリット可変ボタン設定
        SpContainer3visibleInitSub(Me, Me.SplitContainer2, Me.SplitContainer3, Me.VisibleBtn)

        ' 選択タブ状況
        Me.TabControl1.SelectedIndex = CInt(GetRegInfo("Startup", "TabPage", "0"))

        ' Setting SelectedIndex just above may raise SelectedIndexChanged, but LoadSw is still
        ' False there, so the plot list of the restored tab is loaded explicitly here.
        GetSakumotuSub(Me.TabControl1.SelectedIndex)

        ' The grid was hidden in Load; it is shown before the load because DataGridViewReadySub
        ' places the editing label on the grid itself.
        Me.DataGridView1.Visible = True

        ' データの読み込みと編集
        DataReadAndEditSub()

        ' メモ表示しているときはデータを読み込む
        If MemoInputOpenFlag Then
            MemoViewerSub(Me, RichTextBox1, "", "")
        End If

        ' From here on the resize, splitter, tab, combo, painting and mouse handlers act.
        LoadSw = True
    End Sub

    Private Sub frmSummaryView_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize

        ' Redraws the photos of the current selection whenever the form size changes after
        ' loading.
        If LoadSw Then
            ' 菜園写真
            PhotoDrawSub(SelDate, SelSakuKey, Panel3, Me.GroupBox4, ToolTip1)
        End If
    End Sub

    Public Sub Panel4_Paint(sender As Object, e As PaintEventArgs) Handles Panel4.Paint
        Dim gra As New Gradation
        gra.ControlGradation(Panel4, e.Graphics, BaseMiddleColor, BaseLightColor, SystemColors.Control, 3)
    End Sub

    Private Sub SplitContainer2_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles SplitContainer2.SplitterMoved
        If LoadSw Then
            ' Keeps the splitter at least 8 scaled pixels right of the stored
            ' Splitter1Panel1Width; e.g. with a stored 100 and perDPIX 1, dragging it to 60 puts
            ' it back at 108. Setting SplitterDistance can raise this event again, but the test
            ' then fails and the loop stops.
            If CInt(GetRegInfo("Startup", "Splitter1Panel1Width", 100)) > Me.SplitContainer2.SplitterDistance Then
                Me.SplitContainer2.SplitterDistance = CInt(GetRegInfo("Startup", "Splitter1Panel1Width", 100)) + 8 * perDPIX
            End If

            ' Stores the right panel's width, which the Shown handler turns back into a distance.
            SaveRegInfo("Startup", "Splitter2Panel2Width", Me.SplitContainer2.Width - Me.SplitContainer2.SplitterDistance)

            PhotoDrawSub(SelDate, SelSakuKey, Panel3, Me.GroupBox4, ToolTip1)
        End If
    End Sub

    Private Sub SplitContainer3_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles SplitContainer3.SplitterMoved
        If LoadSw Then
            ' Stored as a plain distance, so the left panel keeps its width on the next start.
            SaveRegInfo("Startup", "Splitter3Panel1Width", Me.SplitContainer3.SplitterDistance)
            Grp1Grp2ResizeSub(Me.SplitContainer3, Me.GroupBox1, Me.GroupBox2)
        End If
    End Sub

    ''' <summary>
    ''' Draws every cell itself and sets e.Handled so the grid's own painting is skipped. A row
    ''' whose header cell has text is a plot's date row; every other row is an entry row of the
    ''' block above it. Nothing is drawn custom before LoadSw is set.
    ''' </summary>
    Private Sub DataGridView1_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles DataGridView1.CellPainting
        If LoadSw = False Then Exit Sub

        ' New pens are made on every paint call and disposed at the end of the handler.
        Dim wBasePen As New Pen(Color.White)
        Dim wWhitePen As New Pen(BaseMiddleColor2)
        Dim wRedPen As New Pen(Color.Red, 1)


        ' RowIndex -1 is the column header row.
        If e.RowIndex = -1 Then
            ' 列ヘッダー
            Call vGradientBrushSub(e, BaseLightColor, BaseMiddleColor)
            ' The last column gets no right separator.
            If e.ColumnIndex < Me.DataGridView1.ColumnCount - 1 Then
                Call RightLineDrawSub(e, wBasePen)
            End If
            Call PaintPartSub(e, Not DataGridViewPaintParts.ContentBackground)
            e.Handled = True

        ElseIf e.ColumnIndex = -1 Then
            ' 行ヘッダ
            Call hGradientBrushSub(e, BaseLightColor, BaseMiddleColor)

            ' A header with text starts a plot block, so a top line separates it from the block
            ' above.
            If Me.DataGridView1.Rows(e.RowIndex).HeaderCell.Value <> "" Then
                Call TopLineDrawSub(e, wBasePen)
            End If
            Call PaintPartSub(e, Not (DataGridViewPaintParts.Background Or DataGridViewPaintParts.Border Or DataGridViewPaintParts.ContentBackground))
            e.Handled = True
        Else
            ' Date-row cells; a date cell with no text, left when the plot has fewer columns than
            ' the grid, goes to the Else branch and is painted plain white.
            If Me.DataGridView1.Rows(e.RowIndex).HeaderCell.Value <> "" Then       ' ２行目以降
                If Trim(Me.DataGridView1(e.ColumnIndex, e.RowIndex).Value) <> "" Then
                    Call vGradientBrushSub(e, BaseLightColor, BaseMiddleColor)
                    Call RightLineDrawSub(e, wBasePen)
                    Call PaintPartSub(e, Not DataGridViewPaintParts.ContentBackground)

                    ' The first ten Tag characters are the date; assigning them to a Date converts
                    ' the yyyy/MM/dd text.
                    Dim markDate As Date = Me.DataGridView1(e.ColumnIndex, e.RowIndex).Tag.ToString.Substring(0, 10)
                    ' 天気マーク
                    Dim wthr As New Weather(weatherFile, splWeatherImageFolder)

                    ' A new Weather object is built and read for every painted date cell; a mark
                    ' index above 0 means its image is drawn at 22 × 22 pixels, 90 pixels into the
                    ' cell.
                    wthr.weatherDataRead(markDate.ToString("yyyy/MM/dd"))
                    Dim wNo As Integer = wthr.WeatherMarkIdxPro
                    If wNo > 0 Then
                        Using wMarkBmp As New Bitmap(wthr.WeatherMarkPro, 22, 22)
                            e.Graphics.DrawImage(wMarkBmp, e.CellBounds.X + 90, e.CellBounds.Y + 1)
                        End Using
                    End If
                    wthr = Nothing

                    ' The date cell's balloon text is rebuilt on each paint: a solar-term line and
                    ' a holiday line, each with ○, then the entry list of the row below. A column
                    ' with a date cell always has at least one entry row, so RowIndex + 1 exists.
                    ' Because the text is set only here, a date cell shows no balloon until it has
                    ' been painted.
                    Dim sSekki As String = SekkiZasetuGetFunc(markDate)
                    Dim sYasumi As String = kinenFileReadEnginefunction(markDate)
                    Dim sItemAll As String = ""
                    If sSekki <> "" Then
                        sItemAll = "○" & sSekki
                    End If
                    If sYasumi <> "" Then
                        sItemAll = IIf(sItemAll = "", "", sItemAll & vbCrLf) & "○" & sYasumi
                    End If
                    If sItemAll <> "" Then
                        sItemAll = sItemAll & vbCrLf
                    End If
                    sItemAll = sItemAll & Me.DataGridView1(e.ColumnIndex, e.RowIndex + 1).ToolTipText
                    Me.DataGridView1(e.ColumnIndex, e.RowIndex).ToolTipText = sItemAll

                    ' 詳細な場
                    If markDate = SelDate AndAlso Me.DataGridView1(e.ColumnIndex, e.RowIndex).Tag.ToString.Substring(10, 5) = SelSakuKey Then
                        ' Top, left and right red lines here, with the side and bottom lines drawn
                        ' on the entry rows below, frame the selected column of the selected plot.
                        Call TopLineDrawSub(e, wRedPen)
                        Call LeftLineDrawSub(e, wRedPen)
                        Call RightLineDrawSub(e, wRedPen)
                    End If


                    ' 節気雑節記念日祝日
                    Dim wFont As New Font("メイリオ", 9)
                    ' The text starts at 115 pixels when a weather mark fills 90 to 112, otherwise
                    ' at 90.
                    TextRenderer.DrawText(e.Graphics,
                    sSekki & IIf(sSekki <> "", "  ", "") & sYasumi,
                    wFont,
                    New Rectangle(e.CellBounds.X + IIf(wNo > 0, 115, 90),
                        e.CellBounds.Y + 3, e.CellBounds.Width, e.CellBounds.Height),
                    Color.Black, TextFormatFlags.Default)
                    wFont.Dispose()

                    e.Handled = True
                Else
                    ' Empty date cell: white fill with white grid lines, so no column shows beyond
                    ' the plot's last date.
                    Dim wFillBrush As New SolidBrush(Color.White)
                    Call RectangleFillDrawSub(e, wFillBrush)
                    wFillBrush.Dispose()
                    Call TopLineDrawSub(e, wWhitePen)
                    Call RightLineDrawSub(e, wWhitePen)
                    ' Only the grid's last row closes its bottom edge.
                    If e.RowIndex = Me.DataGridView1.Rows.Count - 1 Then
                        Call BottomLineDrawSub(e, wWhitePen)
                    End If
                    Call PaintPartSub(e, Not DataGridViewPaintParts.ContentBackground)
                    e.Handled = True
                End If
            Else
                ' Entry-row cells: Tag characters 15-16 give the position in the block and 17-18
                ' the id. A cell outside any diary column has an empty Tag, so it keeps an empty
                ' position and id 0.
                Dim classId As String = ""
                If Me.DataGridView1(e.ColumnIndex, e.RowIndex).Tag <> "" Then
                    classId = Me.DataGridView1(e.ColumnIndex, e.RowIndex).Tag.ToString.Substring(15, 2)
                End If
                Dim kensakuId As Integer = 0
                If Me.DataGridView1(e.ColumnIndex, e.RowIndex).Tag <> "" Then
                    kensakuId = CInt(Me.DataGridView1(e.ColumnIndex, e.RowIndex).Tag.ToString.Substring(17, 2))
                End If


                ' なにもない場所
                Dim btName As Brush
                ' A nonzero id picks classIdColor(id - 1), so id 3 uses the third colour. Without
                ' an id, a cell inside a diary column gets InputBackColor and a cell outside stays
                ' white.
                If kensakuId > 0 Then
                    btName = New SolidBrush(classIdColor(kensakuId - 1))
                Else
                    btName = If(classId <> "", New SolidBrush(InputBackColor), New SolidBrush(Color.White))
                End If
                Call RectangleFillDrawSub(e, btName)
                btName.Dispose()

                If e.RowIndex = Me.DataGridView1.Rows.Count - 1 Then
                    Call BottomLineDrawSub(e, wWhitePen)
                End If
                Call RightLineDrawSub(e, wWhitePen)

                ' 分布表示
                If Me.DataGridView1(e.ColumnIndex, e.RowIndex).Tag <> "" AndAlso
                        CDate(Me.DataGridView1(e.ColumnIndex, e.RowIndex).Tag.ToString.Substring(0, 10)) = SelDate AndAlso
                        Me.DataGridView1(e.ColumnIndex, e.RowIndex).Tag.ToString.Substring(10, 5) = SelSakuKey Then
                    ' The position code decides the frame. 01 (first) and 02 (middle) get side
                    ' lines only, while 03 (last) and 04 (only row) also close the bottom. E.g. a
                    ' plot with SakuMaxKensu 3 has 01, 02 and 03 under its date row.
                    Select Case classId
                        Case "01"
                            Call LeftLineDrawSub(e, wRedPen)
                            Call RightLineDrawSub(e, wRedPen)
                        Case "02"
                            Call LeftLineDrawSub(e, wRedPen)
                            Call RightLineDrawSub(e, wRedPen)
                        Case "03"
                            Call LeftLineDrawSub(e, wRedPen)
                            Call RightLineDrawSub(e, wRedPen)
                            e.Graphics.DrawLine(wRedPen, e.CellBounds.X, e.CellBounds.Bottom - 1, e.CellBounds.Right - 1, e.CellBounds.Bottom - 1)
                        Case "04"
                            Call LeftLineDrawSub(e, wRedPen)
                            Call RightLineDrawSub(e, wRedPen)
                            e.Graphics.DrawLine(wRedPen, e.CellBounds.X, e.CellBounds.Bottom - 1, e.CellBounds.Right - 1, e.CellBounds.Bottom - 1)
                    End Select
                End If
                Call PaintPartSub(e, Not DataGridViewPaintParts.ContentBackground)
                e.Handled = True
            End If
        End If
        ' These pens are disposed on every path, including the early exits of each branch that
        ' reach here.
        wBasePen.Dispose()
        wWhitePen.Dispose()
        wRedPen.Dispose()
    End Sub

    ''' <summary>
    ''' One DataGridView serves all tabs; a tab change rebuilds it for the new category's plots.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        If LoadSw Then
            'データグリッドビューの再設定
            FirstRowIdx = -1
            ' The selection and scroll row belong to the old tab's plots, so both are cleared
            ' before the new plot list is loaded.
            SelDate = Nothing
            SelSakuKey = ""
            SaveRegInfo("Startup", "TabPage", Me.TabControl1.SelectedIndex)
            frmMDIForm.ssLabel2.Text = ""
            GetSakumotuSub(Me.TabControl1.SelectedIndex)
            DataReadAndEditSub()
        End If
    End Sub

    ' *************************************　行き来メソッド*************************************

    Private Sub BackBtn4_Click(sender As Object, e As EventArgs) Handles BackBtn4.Click
        goNextBackSub(-4)
    End Sub

    Private Sub BackBtn3_Click(sender As Object, e As EventArgs) Handles BackBtn3.Click
        goNextBackSub(-3)
    End Sub

    Private Sub BackBtn2_Click(sender As Object, e As EventArgs) Handles BackBtn2.Click
        goNextBackSub(-2)
    End Sub

    Private Sub BackBtn1_Click(sender As Object, e As EventArgs) Handles BackBtn1.Click
        goNextBackSub(-1)
    End Sub

    Private Sub HomeBtn_Click(sender As Object, e As EventArgs) Handles HomeBtn.Click
        goNextBackSub(0)
    End Sub

    Private Sub NextBtn1_Click(sender As Object, e As EventArgs) Handles NextBtn1.Click
        goNextBackSub(1)
    End Sub

    Private Sub NextBtn2_Click(sender As Object, e As EventArgs) Handles NextBtn2.Click
        goNextBackSub(2)
    End Sub

    Private Sub NextBtn3_Click(sender As Object, e As EventArgs) Handles NextBtn3.Click
        goNextBackSub(3)
    End Sub

    Private Sub NextBtn4_Click(sender As Object, e As EventArgs) Handles NextBtn4.Click
        goNextBackSub(4)
    End Sub

    ''' <summary>
    ''' Moves topDate by the button's step: ±1 day, ±1 month, ±6 months or ±12 months for steps 1 to
    ''' 4, or back to today for 0. AddMonths keeps the day where it can and otherwise takes the
    ''' month's last day; e.g. the 31st plus one month into a 30-day month gives the 30th, and
    ''' stepping back does not restore the 31st.
    ''' </summary>
    Sub goNextBackSub(para As Integer)
        ' Keeps the current top row so DataEditSub can scroll back to it after the rebuild.
        FirstRowIdx = DataGridView1.FirstDisplayedScrollingRowIndex

        Select Case para
            Case -4
                topDate = topDate.AddMonths(-12)
            Case -3
                topDate = topDate.AddMonths(-6)
            Case -2
                topDate = topDate.AddMonths(-1)
            Case -1
                topDate = topDate.AddDays(-1)
            Case 0
                topDate = Today
            Case 1
                topDate = topDate.AddDays(1)
            Case 2
                topDate = topDate.AddMonths(1)
            Case 3
                topDate = topDate.AddMonths(6)
            Case 4
                topDate = topDate.AddMonths(12)
        End Select

        'データグリッドビューの再設定
        DataReadAndEditSub()
    End Sub

    ''' <summary>
    ''' Opens the date picker next to the button, starting from the current topDate.
    ''' </summary>
    Private Sub DateSelBtn_Click(sender As Object, e As EventArgs) Handles DateSelBtn.Click
        FirstRowIdx = DataGridView1.FirstDisplayedScrollingRowIndex

        Dim frmDateSelect As New frmDateSelect
        frmDateSelect.PointLink = DateSelBtn.PointToScreen(New Point(0, 0))
        frmDateSelect.DateLink = topDate
        frmDateSelect.ShowDialog()
        ' A DateLink equal to Nothing, the minimum Date, after the dialog leaves topDate and the
        ' grid as they were.
        If frmDateSelect.DateLink <> Nothing Then
            topDate = frmDateSelect.DateLink
            'データグリッドビューの再設定
            DataReadAndEditSub()
        End If
        frmDateSelect.Dispose()
    End Sub

    ''' <summary>
    ''' Saves the new per-plot column count and reads the files again, since DataReadSub caps
    ''' columns by this count.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        If LoadSw Then
            FirstRowIdx = DataGridView1.FirstDisplayedScrollingRowIndex

            SaveRegInfo("SummaryView", "ColCount", Me.ComboBox2.Text)
            DataReadAndEditSub()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds fully, since DGViewCreateSub sets column widths only during a rebuild.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        If LoadSw Then
            FirstRowIdx = DataGridView1.FirstDisplayedScrollingRowIndex

            SaveRegInfo("SummaryView", "ColWidth", Me.ComboBox3.Text)
            DataReadAndEditSub()
        End If
    End Sub

    ''' <summary>
    ''' One of two CellMouseEnter handlers: it shows a hand over date-row headers and over any cell
    ''' with a Tag, meaning the cells that CellClick acts on.
    ''' </summary>
    Private Sub DataGridView1_CellMouseEnter_RowHeaderCell(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellMouseEnter
        If LoadSw Then

            ' 行ヘッダ
            If e.RowIndex = -1 Then Exit Sub

            If e.ColumnIndex = -1 Then
                If Me.DataGridView1.Rows(e.RowIndex).HeaderCell.Value <> "" Then
                    Me.DataGridView1.Cursor = Cursors.Hand
                    Me.DataGridView1.Rows(e.RowIndex).HeaderCell.Style.ForeColor = Color.Blue
                End If
            Else
                If Me.DataGridView1(e.ColumnIndex, e.RowIndex).Tag <> "" Then
                    Me.DataGridView1.Cursor = Cursors.Hand
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets the cursor and the header text colour for any row left; the column header row is
    ''' ignored.
    ''' </summary>
    Private Sub DataGridView1_CellMouseLeave_RowHeaderCell(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellMouseLeave
        If LoadSw Then
            If e.RowIndex = -1 Then Exit Sub

            Me.DataGridView1.Cursor = Cursors.Default
            Me.DataGridView1.Rows(e.RowIndex).HeaderCell.Style.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Clicking a cell selects or deselects a plot column; clicking a row header selects a whole
    ''' plot. Either way the side panels are refilled for SelSakuKey.
    ''' </summary>
    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If e.RowIndex = -1 Then Exit Sub

        ' ColumnIndex -1 is the row header.
        If e.ColumnIndex >= 0 Then ' 行ヘッダではなくその他の場所の時
            FirstRowIdx = DataGridView1.FirstDisplayedScrollingRowIndex

            Dim dt As Date = Nothing
            ' An empty Tag leaves dt as Nothing. Clicking the selected column again, or any cell
            ' with an empty Tag, clears the selection; any other Tagged cell selects its date and
            ' plot key.
            If Me.DataGridView1(e.ColumnIndex, e.RowIndex).Tag <> "" Then
                dt = CDate(Me.DataGridView1(e.ColumnIndex, e.RowIndex).Tag.ToString.Substring(0, 10))
            End If

            ' 同じ場を再クリックして場を解除
            If Mid(Me.DataGridView1(e.ColumnIndex, e.RowIndex).Tag.ToString, 11, 5) = SelSakuKey AndAlso dt = SelDate Then
                ' 選択解除
                SelDate = Nothing
                SelSakuKey = ""
            ElseIf Me.DataGridView1(e.ColumnIndex, e.RowIndex).Tag = "" Then   ' 空のセルをクリックして選択解除
                ' 選択解除
                SelDate = Nothing
                SelSakuKey = ""
            Else
                SelDate = Mid(Me.DataGridView1(e.ColumnIndex, e.RowIndex).Tag.ToString, 1, 10)
                SelSakuKey = Mid(Me.DataGridView1(e.ColumnIndex, e.RowIndex).Tag.ToString, 11, 5)
            End If

            ' Rebuilds the grid from what is already in SakuDataTbl without reading files again,
            ' and wait 1 skips the editing label. FirstRowIdx, set above, brings the scroll row
            ' back.
            Call DataGridViewReadySub(1)
            Call DataEditSub()

            ' Photos, memo, URL links, file links and plot info are all filled for SelSakuKey;
            ' after a deselection they are called with an empty key.
            PhotoDrawSub(SelDate, SelSakuKey, Panel3, Me.GroupBox4, ToolTip1)

            ' メモの表示
            Call frmDataInput.MemoDataReadSub(SelSakuKey, SakuNameGetFunc(SelSakuKey), RichTextBox1, GroupBox3)

            ' メモ表示あり？
            MemoLargeBtn.Visible = IIf(RichTextBox1.Text = "", False, True)
            ' URL
            frmDataInput.UrlDataReadSub(SelSakuKey, Panel1, Me.GroupBox1)
            ' Handlers for the link controls just created in Panel1.
            UrlAddHandleSub()
            ' ファイルリンク
            frmDataInput.fLinkDataReadSub(SelSakuKey, Panel2, Me.GroupBox2)
            fLinkAddHandleSub()
            ' 菜園情報
            Call frmDataInput.GargenInfoEditSub(SelSakuKey, Me.GroupBox5, InfoLabel, Today)
        Else ' (２)行ヘッダのとき菜園名の色が変わる
            ' Only a date row's header carries a plot key in its Tag, so clicking another row
            ' header selects an empty key. SelDate is cleared and Invalidate repaints without
            ' rebuilding the grid.
            If Me.DataGridView1.Rows(e.RowIndex).HeaderCell.Tag <> SelSakuKey Then
                SelDate = Nothing
                SelSakuKey = Me.DataGridView1.Rows(e.RowIndex).HeaderCell.Tag
                DataGridView1.Invalidate()
            End If
            ' 菜園写真
            PhotoDrawSub(SelDate, SelSakuKey, Panel3, Me.GroupBox4, ToolTip1)

            ' 菜園のメモの表示
            Call frmDataInput.MemoDataReadSub(SelSakuKey, SakuNameGetFunc(SelSakuKey), RichTextBox1, GroupBox3)

            ' メモ表示あり？
            MemoLargeBtn.Visible = IIf(RichTextBox1.Text = "", False, True)
            ' URL
            frmDataInput.UrlDataReadSub(SelSakuKey, Panel1, Me.GroupBox1)
            UrlAddHandleSub()
            ' ファイルリンク
            frmDataInput.fLinkDataReadSub(SelSakuKey, Panel2, Me.GroupBox2)
            fLinkAddHandleSub()
            Call frmDataInput.GargenInfoEditSub(SelSakuKey, Me.GroupBox5, InfoLabel, Today)
        End If
    End Sub

    ''' <summary>
    ''' The order is required: DataGridViewReadySub needs SakuMaxKensu and ColSuMax from
    ''' DataReadSub, and DataEditSub fills the rows and columns that DataGridViewReadySub created.
    ''' </summary>
    Private Sub DataReadAndEditSub()
        Call DataReadSub()
        Call DataGridViewReadySub(0)
        Call DataEditSub()
        Me.DataGridView1.Focus()
    End Sub

    ''' <summary>
    ''' 指定された先頭年月日以降の日誌ファイルを年月日単位でReadEngineで読込んでメモリー上に展開する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DataReadSub()
        Dim dd As Date
        Dim idx As Integer

        ' Disabled for the whole load; DataEditSub enables them again at its end.
        frmMDIForm.MenuStrip1.Enabled = False
        frmMDIForm.ToolStrip1.Enabled = False
        Me.Panel4.Enabled = False

        ' SakuDataTbl is indexed (plot, column, slot): plots 0 to SakuCtr, one column per diary
        ' date up to the ComboBox2 count, and slots growing below as higher slot numbers appear.
        ' Slot 0 holds the record that opened the column.
        ReDim SakuDataTbl(SakuCtr, CInt(Me.ComboBox2.Text) - 1, 0)

        ' Number of columns used so far by each plot.
        Dim SakuColTbl(SakuCtr) As Integer

        Me.ColSuMax = 0


        Dim yyyyMMstr As String = topDate.ToString("yyyyMM")

        Dim folders() As String = IO.Directory.GetDirectories(MyGardenPath)
        ' Folders and files are sorted so that dates ascend, and columns fill from topDate
        ' forward.
        Array.Sort(folders)
        For Each folder As String In folders
            Dim foldername As String = IO.Path.GetFileName(folder)

            ' Only six-digit numeric folder names are read. As equal-length digit strings they
            ' compare like months, so a folder for the month before topDate's compares lower and
            ' is skipped.
            If IsNumeric(foldername) AndAlso foldername.Length = 6 AndAlso foldername >= yyyyMMstr Then

                Dim files() As String = IO.Directory.GetFiles(folder, "*.dat", IO.SearchOption.TopDirectoryOnly)
                Array.Sort(files)

                For Each filename As String In files
                    Dim filedd As String = Path.GetFileNameWithoutExtension(filename)

                    ' The same text comparison skips files of topDate's month dated before
                    ' topDate.
                    If filedd >= topDate.ToString("yyyyMMdd") Then

                        ' Assumes each file name starts with eight digits in yyyyMMdd order.
                        dd = filedd.Substring(0, 4) & "/" & filedd.Substring(4, 2) & "/" & filedd.Substring(6, 2)

                        ' Each returned line is tab-separated with the plot key first and a slot
                        ' number second. The stored string prefixes the date, so once DataEditSub
                        ' splits it, item 1 is the key, item 2 the slot, item 3 the shown text,
                        ' item 4 the id and item 5 a date compared with the column date.
                        Dim arData() As String = DiaryReadEngineFunc(dd, "分類", SakuKeys)

                        If arData IsNot Nothing Then
                            For i As Integer = 0 To arData.GetUpperBound(0)

                                '日誌の菜園と分類ラベル
                                Dim items() As String = arData(i).Split(vbTab)
                                Dim nTukey As String = items(0)
                                Dim nBunseki As Integer = CInt(items(1))

                                idx = Array.IndexOf(SakuKeys, nTukey)
                                ' Records whose key is not in SakuKeys are skipped. Once a plot
                                ' has as many columns as ComboBox2 allows, its records of later
                                ' dates are skipped too.
                                If idx >= 0 AndAlso (SakuColTbl(idx) < CInt(Me.ComboBox2.Text) OrElse (nBunseki <> 0 AndAlso SakuDataTbl(idx, SakuColTbl(idx) - 1, 0).StartsWith(dd & vbTab))) Then
                                    ' ReDim Preserve can only grow the last dimension; it grows
                                    ' exactly to nBunseki and keeps what is already stored.
                                    If SakuDataTbl.GetUpperBound(2) < nBunseki Then
                                        ReDim Preserve SakuDataTbl(SakuCtr, CInt(Me.ComboBox2.Text) - 1, nBunseki)
                                    End If

                                    ' Slot 0 opens a new column for the plot; other slots go into
                                    ' the plot's last column. E.g. with 3 columns, a slot-0 record
                                    ' makes 4 and lands at (idx, 3, 0); a slot-2 record of the
                                    ' same date then lands at (idx, 3, 2).
                                    If nBunseki = 0 Then
                                        SakuColTbl(idx) += 1
                                    End If

                                    SakuDataTbl(idx, SakuColTbl(idx) - 1, nBunseki) = dd & vbTab & arData(i)
                                    ' ColSuMax ends as the most columns any one plot has;
                                    ' DGViewCreateSub makes that many grid columns.
                                    If SakuColTbl(idx) > ColSuMax Then
                                        ColSuMax = SakuColTbl(idx)
                                    End If
                                End If
                            Next i
                        End If
                    End If
                Next filename
            End If
        Next folder

        ReDim SakuMaxKensu(SakuCtr)

        Array.Clear(SakuMaxKensu, 0, SakuMaxKensu.Length)
        ' SakuMaxKensu ends up as one more than the highest filled slot in any one column of the
        ' plot. That is the number of entry rows the plot gets under its date row.
        For sakuidx As Integer = 0 To SakuCtr
            ' E.g. a plot whose columns have slots 0-1 and 0-3 filled gets 4, and a plot with no
            ' records gets 0.
            For iw1 As Integer = 0 To SakuDataTbl.GetUpperBound(1)
                Dim maxKensu As Integer = 0
                For iw2 As Integer = 0 To SakuDataTbl.GetUpperBound(2)
                    If SakuDataTbl(sakuidx, iw1, iw2) <> "" Then
                        maxKensu = iw2 + 1
                    End If
                Next iw2
                If SakuMaxKensu(sakuidx) < maxKensu Then
                    SakuMaxKensu(sakuidx) = maxKensu
                End If
            Next iw1
        Next sakuidx
    End Sub

    ''' <summary>
    ''' wait 0 shows the editing label and wait cursor for a load that reads files; wait 1, from
    ''' CellClick, rebuilds without them. DataEditSub hides the label and resets the cursor either
    ''' way.
    ''' </summary>
    Private Sub DataGridViewReadySub(ByVal wait As Integer)

        If wait = 0 Then
            ' 編集中ラベル
            Me.Label1.Parent = DataGridView1
            Me.Label1.BringToFront()
            Me.Label1.Left = CInt((Me.DataGridView1.Width - Me.Label1.Width) / 2)
            Me.Label1.Top = CInt((Me.DataGridView1.Height - Me.Label1.Height) / 2)


            Me.Label1.BackColor = BaseLightColor
            Me.Label1.Visible = True
            ' Lets the label paint before the long rebuild starts.
            Application.DoEvents()

            Cursor.Current = Cursors.WaitCursor

        End If

        '5)  データグリッドビュー等の設定

        Me.DataGridView1.Parent = Me.TabControl1.TabPages(Me.TabControl1.SelectedIndex)
        ' Moves the shared grid onto the selected tab page and resets its columns for the new
        ' data.
        DGViewCreateSub(Me.DataGridView1)


        '43   その他必要な設定
        Dim kakusakukensu As Integer = 0
        ' Each plot takes one date row plus SakuMaxKensu entry rows; e.g. counts 2, 0 and 3 give 3
        ' + 1 + 4 = 8 rows, with date rows at 0, 3 and 4.
        For sakuidx As Integer = 0 To SakuMaxKensu.GetUpperBound(0)
            kakusakukensu += SakuMaxKensu(sakuidx) + 1
        Next sakuidx

        Dim idx As Integer

        Me.DataGridView1.RowCount = kakusakukensu
        ' Headers are cleared first, because CellPainting and CellClick treat any header with text
        ' as a date row.
        For i As Integer = 0 To Me.DataGridView1.RowCount - 1
            Me.DataGridView1.Rows(i).HeaderCell.Value = ""
            Me.DataGridView1.Rows(i).HeaderCell.Tag = ""
        Next

        idx = 0
        ' Only each block's first row gets the plot name and key; idx jumps by the block height to
        ' the next plot.
        For saku = 0 To SakuNames.GetUpperBound(0)
            Me.DataGridView1.Rows(idx).HeaderCell.Value = SakuNames(saku)
            Me.DataGridView1.Rows(idx).HeaderCell.Tag = SakuKeys(saku)
            idx += SakuMaxKensu(saku) + 1
        Next
        Me.DataGridView1.ClearSelection()
    End Sub

    Private Sub DGViewCreateSub(DGView As DataGridView)

        Dim cellWidth As Integer
        DGView.EnableHeadersVisualStyles = False
        DGView.ColumnHeadersVisible = True
        DGView.RowHeadersVisible = True
        DGView.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.None
        DGView.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DGView.ColumnHeadersDefaultCellStyle.Font = New Font("メイリオ", 9, FontStyle.Regular)
        DGView.ColumnHeadersDefaultCellStyle.ForeColor = Color.Black
        DGView.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
        DGView.ColumnHeadersDefaultCellStyle.WrapMode = DataGridViewTriState.False
        DGView.ColumnHeadersDefaultCellStyle.Padding = New Padding(0, 3, 0, 0)
        DGView.RowHeadersBorderStyle = DataGridViewHeaderBorderStyle.None
        DGView.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DGView.RowHeadersWidth = 150 * perDPIX
        DGView.RowHeadersDefaultCellStyle.Font = New Font("メイリオ", 9, FontStyle.Regular)
        DGView.RowHeadersDefaultCellStyle.ForeColor = Color.Black
        DGView.RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
        DGView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        DGView.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        DGView.BorderStyle = BorderStyle.None
        DGView.CellBorderStyle = DataGridViewCellBorderStyle.None
        DGView.ScrollBars = ScrollBars.Both
        DGView.ShowCellToolTips = False
        DGView.Margin = New Padding(1, 0, 0, 2)
        DGView.Dock = DockStyle.Fill

        ' 行の追加禁止
        DGView.AllowUserToAddRows = False
        ' 列幅の変更禁止
        DGView.AllowUserToResizeColumns = False
        ' 行高の変更禁止
        DGView.AllowUserToResizeRows = False
        ' 行のドラグドロップ禁止
        DGView.AllowDrop = False
        ' セル選択
        DGView.SelectionMode = DataGridViewSelectionMode.CellSelect
        ' 複数選択不可
        DGView.MultiSelect = False
        ' 入力不可
        DGView.ReadOnly = True
        ' データグリッドビュー上でフォントにWingdingsを使えるようにする
        DGView.RowsDefaultCellStyle.Font = New Font(fontName1, fontSize1)

        DGView.BackgroundColor = Color.White

        ' At least one column, even when no plot has data.
        DataGridView1.ColumnCount = IIf(ColSuMax = 0, 1, ColSuMax)

        For iz3 As Integer = 0 To DataGridView1.ColumnCount - 1
            DataGridView1.Columns(iz3).DefaultCellStyle.BackColor = Color.White
            DataGridView1.Columns(iz3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
            DataGridView1.Columns(iz3).DefaultCellStyle.WrapMode = DataGridViewTriState.False
            DataGridView1.Columns(iz3).DefaultCellStyle.Padding = New Padding(2, 0, 0, 0)
            DataGridView1.Columns(iz3).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        cellWidth = 0
        ' The base width per column scales with perDPIX: 100, 170 or 250; any other text leaves 0.
        Select Case Me.ComboBox3.Text
            Case "小"
                cellWidth = 100 * perDPIX
            Case "中"
                cellWidth = 170 * perDPIX
            Case "大"
                cellWidth = 250 * perDPIX
        End Select
        ' When all columns at the chosen width would end before the grid's right edge, they
        ' stretch to fill it; otherwise they keep the fixed width and scroll sideways. E.g. with
        ' perDPIX 1, 中 and 5 columns: 150 + 5 × 170 = 1000, so a grid whose Right is 1200 fills.
        If Me.DataGridView1.RowHeadersWidth + cellWidth * ColSuMax < Me.DataGridView1.Right Then
            Me.DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            For cix As Integer = 0 To Me.DataGridView1.ColumnCount - 1
                Me.DataGridView1.Columns(cix).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Next
        Else
            Me.DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            For cix As Integer = 0 To Me.DataGridView1.ColumnCount - 1
                Me.DataGridView1.Columns(cix).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                Me.DataGridView1.Columns(cix).Width = cellWidth
            Next
        End If

        DGView.ClearSelection()
    End Sub

    ''' <summary>
    ''' Writes the grid from SakuDataTbl: for each plot block, a date-row cell per diary column and
    ''' one cell per slot below it, with Tags, colours and balloon text. It then restores the scroll
    ''' row and enables the controls DataReadSub disabled.
    ''' </summary>
    Private Sub DataEditSub()
        Dim nowstr As String = Now.ToString

        ' The date button shows the current start date.
        Me.DateSelBtn.Text = topDate.ToString("yyyy/M/d")

        '4日付を入れる
        For k As Integer = 0 To Me.DataGridView1.ColumnCount - 1
            ' Column headers just count 1, 2, 3 and so on; the date of each column is written in
            ' each plot's date row.
            Me.DataGridView1.Columns(k).HeaderText = CStr(k + 1)
            Me.DataGridView1.Columns(k).HeaderCell.Style.ForeColor = Color.Black
        Next

        '5一旦データグリッドビューのセルをブランクにする
        For l As Integer = 0 To Me.DataGridView1.ColumnCount - 1
            ' Every cell is reset, so cells beyond a plot's last column end with empty Tags, which
            ' painting and clicking read as outside any column.
            For m As Integer = 0 To Me.DataGridView1.RowCount - 1
                Me.DataGridView1(l, m).Value = ""
                Me.DataGridView1(l, m).Tag = ""
                Me.DataGridView1(l, m).Style.BackColor = Color.White
                Me.DataGridView1(l, m).ToolTipText = ""
            Next
        Next

        Dim rcolcount As Integer = 0
        ' rcolcount is the first row, the date row, of the current plot's block.
        For sakuidx As Integer = 0 To SakuDataTbl.GetUpperBound(0)

            Dim ncolregist As Integer = -1
            For iz2 As Integer = 0 To SakuDataTbl.GetUpperBound(1)
                ' DataReadSub fills columns left to right without gaps, so ncolregist follows iz2
                ' for each column that has a slot-0 record.
                If SakuDataTbl(sakuidx, iz2, 0) <> "" Then
                    Dim items() As String = SakuDataTbl(sakuidx, iz2, 0).Split(vbTab)
                    Dim curdate As Date = CDate(items(0))
                    ncolregist += 1
                    'データグリッドビューの一番上の行に日付、曜日、分類を記載する
                    Dim week() As String = {"日", "月", "火", "水", "木", "金", "土"}
                    'データグリッドビューの一番上に日付を記載する
                    Dim wNo As Integer = CInt(curdate.DayOfWeek)
                    ' The date row shows the date as yy/M/d with the weekday in brackets.
                    Me.DataGridView1(ncolregist, rcolcount).Value = curdate.ToString("yy/M/d") & " (" & week(wNo) & ")"
                    ' Red when YasumiFunc returns 1, blue on Saturday (DayOfWeek 6), black
                    ' otherwise.
                    Me.DataGridView1(ncolregist, rcolcount).Style.ForeColor = IIf(YasumiFunc(curdate) = 1, Color.Red, IIf(wNo = 6, Color.Blue, Color.Black))
                    Me.DataGridView1(ncolregist, rcolcount).Style.Font = New Font(Me.DataGridView1.RowsDefaultCellStyle.Font, FontStyle.Regular)
                    ' The date row's Tag has position 00 and no id.
                    Me.DataGridView1(ncolregist, rcolcount).Tag = curdate.ToString("yyyy/MM/dd") & SakuKeys(sakuidx) & "00"

                    ' ToolTipの設定
                    Dim tooltipstr As String = ""

                    ' One entry row per slot, up to the plot's SakuMaxKensu, even where this
                    ' column has fewer slots.
                    For j = 0 To SakuMaxKensu(sakuidx) - 1
                        Dim sakuID As String = "00"
                        If SakuDataTbl(sakuidx, iz2, j) <> "" Then
                            Dim subItems() As String = SakuDataTbl(sakuidx, iz2, j).Split(vbTab)

                            ' The shown text is item 3 of the stored record, marked with ○.
                            Me.DataGridView1(ncolregist, rcolcount + j + 1).Value = "○" & subItems(3)
                            If tooltipstr <> "" Then
                                tooltipstr = tooltipstr & vbCrLf
                            End If
                            tooltipstr = tooltipstr & Me.DataGridView1(ncolregist, rcolcount + j + 1).Value
                            ' Entries of a date after today are red and regular. Otherwise they
                            ' are black when item 5 is on or after the column date, and red and
                            ' bold when item 5 is earlier.
                            If curdate > Today Then
                                Me.DataGridView1(ncolregist, rcolcount + j + 1).Style.ForeColor = Color.Red
                                Me.DataGridView1(ncolregist, rcolcount + j + 1).Style.Font = New Font(Me.DataGridView1.RowsDefaultCellStyle.Font, FontStyle.Regular)
                            ElseIf CDate(subItems(5)) >= curdate Then
                                Me.DataGridView1(ncolregist, rcolcount + j + 1).Style.ForeColor = Color.Black
                                Me.DataGridView1(ncolregist, rcolcount + j + 1).Style.Font = New Font(Me.DataGridView1.RowsDefaultCellStyle.Font, Me.DataGridView1.RowsDefaultCellStyle.Font.Style Or FontStyle.Regular)
                            Else
                                Me.DataGridView1(ncolregist, rcolcount + j + 1).Style.ForeColor = Color.Red
                                Me.DataGridView1(ncolregist, rcolcount + j + 1).Style.Font = New Font(Me.DataGridView1.RowsDefaultCellStyle.Font, Me.DataGridView1.RowsDefaultCellStyle.Font.Style Or FontStyle.Bold)
                            End If

                            ' The record's item 4, formatted as two digits, becomes the id at Tag
                            ' characters 17-18 and chooses the fill colour in CellPainting.
                            sakuID = CInt(subItems(4)).ToString("00")
                        Else
                            ' A slot with no record still gets its Tag below, so it is painted and
                            ' clickable as part of the column.
                            Me.DataGridView1(ncolregist, rcolcount + j + 1).Value = " "
                        End If
                        If SakuDataTbl(sakuidx, iz2, 0) <> "" Then
                            ' Position code: 04 when the plot has one entry row; otherwise 01 for
                            ' the first, 03 for the last and 02 between. CellPainting uses it to
                            ' close the red frame at the bottom.
                            If SakuMaxKensu(sakuidx) = 1 Then
                                Me.DataGridView1(ncolregist, rcolcount + j + 1).Tag = curdate.ToString("yyyy/MM/dd") & SakuKeys(sakuidx) & "0" & 4 & sakuID
                            Else
                                If j = 0 Then
                                    Me.DataGridView1(ncolregist, rcolcount + j + 1).Tag = curdate.ToString("yyyy/MM/dd") & SakuKeys(sakuidx) & "0" & 1 & sakuID
                                ElseIf j = SakuMaxKensu(sakuidx) - 1 Then
                                    Me.DataGridView1(ncolregist, rcolcount + j + 1).Tag = curdate.ToString("yyyy/MM/dd") & SakuKeys(sakuidx) & "0" & 3 & sakuID
                                Else
                                    Me.DataGridView1(ncolregist, rcolcount + j + 1).Tag = curdate.ToString("yyyy/MM/dd") & SakuKeys(sakuidx) & "0" & 2 & sakuID
                                End If
                            End If
                        End If
                    Next
                    ' Every entry cell of the column carries the whole list; the date cell above
                    ' copies it into its own balloon when painted.
                    For k As Integer = 0 To SakuMaxKensu(sakuidx) - 1
                        Me.DataGridView1(ncolregist, rcolcount + k + 1).ToolTipText = tooltipstr
                    Next
                End If
            Next
            ' Moves to the next plot's date row.
            rcolcount += SakuMaxKensu(sakuidx) + 1

        Next

        ' Scrolls back to the row kept before the rebuild, capped at the last row when the new
        ' grid is shorter. A value of -1, after a tab change or the first load, leaves the grid at
        ' its top.
        If FirstRowIdx >= 0 AndAlso Me.DataGridView1.RowCount > 0 Then
            Me.DataGridView1.FirstDisplayedScrollingRowIndex = Math.Min(FirstRowIdx, Me.DataGridView1.RowCount - 1)
        End If

        ' The label and wait cursor set by DataGridViewReadySub(0) end here, and the controls
        ' disabled by DataReadSub are enabled again.
        Label1.Visible = False

        Cursor.Current = Cursors.Default

        Me.Panel4.Enabled = True
        frmMDIForm.ToolStrip1.Enabled = True
        frmMDIForm.MenuStrip1.Enabled = True
        Me.DataGridView1.ClearSelection()
    End Sub

    ''' <summary>
    ''' The second CellMouseEnter handler shows ToolTip1 as a balloon below the cell's centre for 10
    ''' seconds, in place of the grid's own tips, which are turned off. Only cells with balloon text
    ''' pass the check, and every one of them has a dated Tag for the title.
    ''' </summary>
    Private Sub DataGridView1_CellMouseEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellMouseEnter
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse Me.DataGridView1(e.ColumnIndex, e.RowIndex).ToolTipText = "" Then Exit Sub
        Dim rct As Rectangle = DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
        Dim cellpoint As New Point(rct.Location.X + rct.Width / 2, rct.Location.Y + rct.Height)
        ToolTip1.IsBalloon = True
        ToolTip1.ToolTipIcon = ToolTipIcon.Info
        ToolTip1.ToolTipTitle = CDate(Me.DataGridView1(e.ColumnIndex, e.RowIndex).Tag.ToString.Substring(0, 10)).ToString("yyyy/M/d")
        ' The added line of 80 spaces makes the balloon at least as wide as that line.
        ToolTip1.Show(Me.DataGridView1(e.ColumnIndex, e.RowIndex).ToolTipText & vbCrLf & Space(80), DataGridView1, cellpoint, 10000)
    End Sub

    Private Sub DataGridView1_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellMouseLeave
        ' Hides the balloon for every cell left, whether or not one was shown.
        ToolTip1.Hide(Me.DataGridView1)
    End Sub

    ''' <summary>
    ''' Shows or hides the third split container with the toggle button.
    ''' </summary>
    Private Sub VisibleBtn_Click(sender As Object, e As EventArgs) Handles VisibleBtn.Click
        ' ３番目のスプリットコンテナの表示、非表示
        SpContainer3visibleSub(Me, Me.SplitContainer2, Me.SplitContainer3, Me.VisibleBtn)
    End Sub

    ''' <summary>
    ''' Opens the larger memo view of the memo shown in RichTextBox1.
    ''' </summary>
    Private Sub MemoLargeBtn_Click(sender As Object, e As EventArgs) Handles MemoLargeBtn.Click

        MemoViewerSub(Me, RichTextBox1, "", "")

    End Sub


End Class
