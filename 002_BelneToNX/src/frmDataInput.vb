Imports System.IO
Imports TALNOREL_ClassLibrary

''' <summary>
''' 農作業の入力（ビュー０）：作物ツリー、１～２か月分の日付グリッド（DGView1_00…／DGView2_00…）、
''' 日付への直接入力、ドラッグ＆ドロップ（Ctrlで複写）、右クリックメニュー、アンドゥ／リドゥ。
''' 処理の本体は各モジュール（Mdセルへの直接入力、Md日誌のDragAndDrop操作、Md日誌のContextMenu操作、
''' Mdクラスカラー、MdUndoRedo、Md日誌データReadWrite）にあり、このフォームは画面とそれらをつなぐ。
''' ツリー・メモ・リンク・菜園情報の表示サブは他のビューも既定のインスタンスで呼ぶため、
''' 引数とグローバル変数だけで動く（ビュー０が閉じていてもよい）。
''' </summary>
Public Class frmDataInput
    ''' <summary>
    ''' False until the end of frmDataInput_Shown. The resize, splitter, tree and panel-resize
    ''' handlers check it, so restoring the splitters and making the first node selection at startup
    ''' neither write back to the registry nor run CalendarLayoutSub or tNodeSelectSub a second
    ''' time.
    ''' </summary>
    Dim LoadSw As Boolean
    Friend DGView1(41) As DataGridView      ' 前月（２か月表示の左又は上）の日付グリッド
    Friend DGView2(41) As DataGridView      ' 当月（Togetu）の日付グリッド
    Dim CalTitle(1) As Label                ' カレンダーの年月
    Dim YobiLabel(1, 6) As Label            ' 曜日の見出し
    ''' <summary>
    ''' InputCellSetSub reloads photos only when the clicked grid's date differs from this value,
    ''' and PhotoAddSub sets it to Nothing to force a reload for the same day.
    ''' </summary>
    Dim SelDate As Date                     ' 写真を表示している日付
    Dim MemoBullet As Integer               ' メモの箇条書きの種類（setBulletNumberingSub の 0～7）
    Dim PicIdx As Integer                   ' 右クリックした写真の番号
    Private WithEvents TBox As TextBox      ' 直接入力用（frmMDIForm の上に浮かべる）

    ''' <summary>
    ''' Grids are built in the constructor, not in Load, so DGView1 and DGView2 are filled as soon
    ''' as an instance exists; the two colours set here are read by CalenTitleEditSub and
    ''' CalendarEditSub for Sunday/holiday and Saturday.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        YobiColor0 = Color.Red
        YobiColor6 = Color.Blue
        DGViewCreateSub()
    End Sub

    '-----------------------------------------------------------------------
    ' 日付グリッドの生成：１列、行 n は番号 n の記録、最後の行は追加用の空行
    '-----------------------------------------------------------------------
    Private Sub DGViewCreateSub()
        ' g = 0 fills CalPanel1 and DGView1, g = 1 fills CalPanel2 and DGView2; each panel gets a
        ' title label, seven weekday labels and 42 grids, six weeks of seven days, enough for any
        ' month whatever weekday it starts on.
        For g As Integer = 0 To 1
            Dim pnl As Panel = If(g = 0, CalPanel1, CalPanel2)
            Dim dgvs() As DataGridView = If(g = 0, DGView1, DGView2)
            CalTitle(g) = New Label With {.TextAlign = ContentAlignment.MiddleCenter, .BackColor = Color.Transparent, .Font = New Font("メイリオ", 10, FontStyle.Bold)}
            pnl.Controls.Add(CalTitle(g))
            For j As Integer = 0 To 6
                YobiLabel(g, j) = New Label With {.TextAlign = ContentAlignment.MiddleCenter, .BackColor = Color.Transparent}
                pnl.Controls.Add(YobiLabel(g, j))
            Next
            For i As Integer = 0 To 41
                Dim dgv As New DataGridView
                ' GridDateFunc, InputCellSetSub, DGView_MouseUp and DGView_DragDrop take the group
                ' from the first seven characters and the day index from position 8 on, so this
                ' pattern must not change: DGView2_13 is group 1, cell 13, the second week's
                ' seventh column.
                dgv.Name = "DGView" & (g + 1) & "_" & i.ToString("00")
                dgv.ColumnCount = 1
                dgv.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
                dgv.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                dgv.RowHeadersVisible = False
                ' Users cannot add rows or edit cells: CalendarEditSub builds the rows itself,
                ' with a blank last row standing for a new record, and all typing goes through the
                ' TBox overlay opened by InputStartSub.
                dgv.AllowUserToAddRows = False
                dgv.AllowUserToDeleteRows = False
                dgv.AllowUserToResizeRows = False
                dgv.AllowUserToResizeColumns = False
                dgv.ReadOnly = True
                dgv.MultiSelect = False
                dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                dgv.ScrollBars = ScrollBars.Vertical
                dgv.BorderStyle = BorderStyle.None
                dgv.CellBorderStyle = DataGridViewCellBorderStyle.None
                dgv.EnableHeadersVisualStyles = False
                dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
                dgv.ColumnHeadersDefaultCellStyle.WrapMode = DataGridViewTriState.False
                dgv.DefaultCellStyle.Font = New Font(fontName1, fontSize1)
                dgv.DefaultCellStyle.SelectionBackColor = SelRowBgColor
                dgv.DefaultCellStyle.SelectionForeColor = Color.Black
                dgv.AllowDrop = True
                AddHandler dgv.MouseDown, AddressOf DGView_MouseDown
                AddHandler dgv.MouseMove, AddressOf DGView_MouseMove
                AddHandler dgv.MouseUp, AddressOf DGView_MouseUp
                AddHandler dgv.MouseDoubleClick, AddressOf DGView_MouseDoubleClick
                AddHandler dgv.KeyDown, AddressOf DGView_KeyDown
                AddHandler dgv.DragOver, AddressOf DGView_DragOver
                AddHandler dgv.DragDrop, AddressOf DGView_DragDrop
                AddHandler dgv.Paint, AddressOf DGView_Paint
                AddHandler dgv.Leave, AddressOf DGView_Leave
                pnl.Controls.Add(dgv)
                dgvs(i) = dgv
            Next
        Next
    End Sub

    Private Sub frmDataInput_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadSw = False
        ControlBox = False
        WindowState = FormWindowState.Maximized
        BackColor = BaseMiddleColor2
        SplitContainer1.BackColor = BaseMiddleColor2
        SplitContainer3.BackColor = BaseMiddleColor2
        CalPanel1.BackColor = BaseMiddleColor
        CalPanel2.BackColor = BaseMiddleColor
        RichTextBox1.BackColor = If(MemoBGChangeFlag, BaseMiddleColor2, SystemColors.Window)
        RichTextBox1.Font = New Font(MemoFontName, MemoFontSize)
        ' Added in the same order as PnRtf, so an item's index equals the MemoBullet value and its
        ' PnRtf entry; ContextMenuStrip4_Opening relies on exactly these eight items at indexes 0
        ' to 7.
        For Each s As String In {"なし", "・", "1)", "(1)", "1.", "a)", "(a)", "a."}
            csBullet.DropDownItems.Add(s)
        Next
        Label4.Text = ""

        ' The status fields start empty; InputCellSetSub fills ssLabel3 and frmDataInput_Shown
        ' fills ssLabel4.
        frmMDIForm.ssLabel2.Text = ""
        frmMDIForm.ssLabel3.Text = ""
        frmMDIForm.ssLabel4.Text = ""

        ' 未設定（0）は環境設定の既定と同じく２か月表示
        If CalenSu = 0 Then CalenSu = 2

        ClassContextMenuCreateSub(csClass)
        InputAreaReadySub(TBox)
        ' Replaces the placeholder controls of Md農作業入力 with the real ones in the order that module
        ' expects: 0 the previous-month panel, 1 the current-month panel, 2 the input text box.
        DgvNoushigotoArray = New Control() {CalPanel1, CalPanel2, TBox}
        PhotoControlArrayDefineSub(Panel4)
        For Each pb As PictureBox In PicBox1
            AddHandler pb.MouseUp, AddressOf PicBox1_MouseUp
        Next
        ' Once loading has finished, any size change of the calendar area re-runs
        ' CalendarLayoutSub through CalPanel_Resize.
        AddHandler SplitContainer2.Panel1.Resize, AddressOf CalPanel_Resize

        ' UndoCtr and UndoMaxCtr live outside the form, so the buttons reflect history left from
        ' earlier edits: Undo while the counter is above zero, Redo while it is below the maximum.
        UndoBtn.Enabled = (UndoCtr > 0)
        RedoBtn.Enabled = (UndoCtr < UndoMaxCtr)
    End Sub

    Private Sub frmDataInput_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' LoadSw is still False here, so the SplitterMoved events raised by these assignments do
        ' not save the values straight back.
        SplitContainer1.SplitterDistance = GetRegInfo("Startup", "Splitter1Panel1Width", SplitContainer1.SplitterDistance)
        ' The second splitter is stored as the width of its right panel rather than as a distance,
        ' so the right column keeps its width; with a container 1000 wide and a stored 170, the
        ' distance becomes 830.
        SplitContainer2.SplitterDistance = SplitContainer2.Width - CInt(GetRegInfo("Startup", "Splitter2Panel2Width", 170))
        SplitContainer3.SplitterDistance = GetRegInfo("Startup", "Splitter3Panel1Width", SplitContainer3.SplitterDistance)
        Grp1Grp2ResizeSub(SplitContainer3, GroupBox1, GroupBox2)
        SpContainer3visibleInitSub(Me, SplitContainer1, SplitContainer3, VisibleBtn)
        Label4.Width = TreeView1.Width
        Panel5.Left = (Panel1.Width - Panel5.Width) / 2

        ' Order matters: the tree must exist before a node is selected, CalenTitleEditSub fills
        ' yyyymmdd before any grid date is read, tNodeSelectSub sets CurNodeKey before
        ' CalendarEditSub loads records, and CalendarEditSub fills Sekki and kinen before
        ' InputCellSetSub puts them in the status bar.
        TreeViewInitDispSub(TreeView1, True)
        CalenTitleEditSub()
        CalendarLayoutSub()
        ' 前回の作物（無くなっていればルート）を選ぶ
        TreeView1.SelectedNode = If(NodeSearch(TreeView1, CurNodeKey), TreeView1.Nodes(0))
        ' Because LoadSw is False, the AfterSelect raised by the assignment above does nothing, so
        ' the selection is handled once here; the two-operand If falls back to the root when
        ' NodeSearch returns Nothing.
        tNodeSelectSub(TreeView1.SelectedNode)
        CalendarEditSub()
        ' Row -1 selects no record; CurDate's grid becomes the input cell, so its border, the
        ' status bar and the photo panel show that day.
        InputCellSetSub(CurDateGridFunc(), -1)
        TreeView1.Focus()

        frmMDIForm.ssLabel4.Text = "[PageUp]前月へ [PageDown]翌月へ [Home]今月へ [ダブルクリック][Enter]入力 [Esc]取消 [Del]削除 [Ctrl]+ドラッグ 複写"
        LoadSw = True
    End Sub

    Private Sub frmDataInput_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If LoadSw Then
            ' Panel5 is recentred in Panel1, and both splitter values are saved as they stand
            ' after the resize.
            Panel5.Left = (Panel1.Width - Panel5.Width) / 2
            SaveRegInfo("Startup", "Splitter1Panel1Width", SplitContainer1.SplitterDistance)
            SaveRegInfo("Startup", "Splitter2Panel2Width", SplitContainer2.Width - SplitContainer2.SplitterDistance)
        End If
    End Sub

    Private Sub frmDataInput_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Pending direct input is committed and the memo saved while the controls still exist;
        ' both calls return at once when nothing is pending.
        InputEndSub(True)
        MemoDataSaveSub()
    End Sub

    Private Sub frmDataInput_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' 入力用テキストボックスの親は frmMDIForm なので、ここで破棄する
        TBox.Dispose()
        ClassContextMenuDisposeSub()
        ' Clearing InputDGView keeps the next InputCellSetSub, run by a later instance, from
        ' invalidating a grid that went away with this form.
        InputDGView = Nothing
    End Sub

    Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint
        Dim gt As New Gradation()
        gt.ControlGradation(Panel1, e.Graphics, BaseMiddleColor, BaseLightColor, SystemColors.Control, 3)
    End Sub

    Private Sub SplitContainer1_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles SplitContainer1.SplitterMoved
        If LoadSw Then
            SaveRegInfo("Startup", "Splitter1Panel1Width", SplitContainer1.SplitterDistance)
            ' Label4 follows the tree's width.
            Label4.Width = TreeView1.Width
        End If
    End Sub

    Private Sub SplitContainer2_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles SplitContainer2.SplitterMoved
        If LoadSw Then SaveRegInfo("Startup", "Splitter2Panel2Width", SplitContainer2.Width - SplitContainer2.SplitterDistance)
    End Sub

    Private Sub SplitContainer3_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles SplitContainer3.SplitterMoved
        If LoadSw Then
            SaveRegInfo("Startup", "Splitter3Panel1Width", SplitContainer3.SplitterDistance)
            Grp1Grp2ResizeSub(SplitContainer3, GroupBox1, GroupBox2)
        End If
    End Sub

    Private Sub VisibleBtn_Click(sender As Object, e As EventArgs) Handles VisibleBtn.Click
        SpContainer3visibleSub(Me, SplitContainer1, SplitContainer3, VisibleBtn)
    End Sub

    Private Sub CalPanel_Resize(sender As Object, e As EventArgs)
        If LoadSw Then CalendarLayoutSub()
    End Sub

#Region "カレンダー"
    '-----------------------------------------------------------------------
    ' カレンダーの配置：２か月分は横長なら左右、縦長なら上下に並べる
    '-----------------------------------------------------------------------
    Private Sub CalendarLayoutSub()
        ' CalenSu = 1 gives the whole area to the current month, CalPanel2; otherwise the months
        ' sit side by side when the area is at least as wide as tall, else stacked, with a 4-pixel
        ' gap. For w = 1000 the left panel is 498 wide and the right one starts at 502, also 498
        ' wide.
        Dim w As Integer = SplitContainer2.Panel1.ClientSize.Width
        Dim h As Integer = SplitContainer2.Panel1.ClientSize.Height
        CalPanel1.Visible = (CalenSu <> 1)
        If CalenSu = 1 Then
            CalPanel2.SetBounds(0, 0, w, h)
        ElseIf w >= h Then
            CalPanel1.SetBounds(0, 0, w \ 2 - 2, h)
            CalPanel2.SetBounds(w \ 2 + 2, 0, w - w \ 2 - 2, h)
        Else
            CalPanel1.SetBounds(0, 0, w, h \ 2 - 2)
            CalPanel2.SetBounds(0, h \ 2 + 2, w, h - h \ 2 - 2)
        End If
        Dim th As Integer = CInt(24 * perDPIY), yh As Integer = CInt(18 * perDPIY)
        For g As Integer = 0 To 1
            Dim pnl As Panel = If(g = 0, CalPanel1, CalPanel2)
            Dim dgvs() As DataGridView = If(g = 0, DGView1, DGView2)
            ' Column width and week height stay Single and every edge is computed from the cell
            ' number, so rounding does not accumulate across the seven columns.
            Dim cw As Single = pnl.ClientSize.Width / 7.0F
            Dim ch As Single = (pnl.ClientSize.Height - th - yh) / 6.0F
            pnl.SuspendLayout()
            CalTitle(g).SetBounds(0, 0, pnl.ClientSize.Width, th)
            For i As Integer = 0 To 41
                ' 横 i Mod 7（曜日）、縦 i \ 7（週）。1ピクセルの隙間を罫線にする
                Dim x As Integer = CInt((i Mod 7) * cw), y As Integer = th + yh + CInt((i \ 7) * ch)
                ' Only the first seven cells place the weekday labels, reusing the column edges so
                ' the labels line up with the grids.
                If i < 7 Then YobiLabel(g, i).SetBounds(x, th, CInt((i + 1) * cw) - x, yh)
                dgvs(i).ColumnHeadersHeight = CInt(20 * perDPIY)
                dgvs(i).RowTemplate.Height = CInt(21 * perDPIY)
                ' Each grid reaches the next column's and week's edge less one pixel, leaving the
                ' panel colour as a grid line. With cw = 100, cell 9 is column 2, week 1: x = 200
                ' and width 300 - 200 - 1 = 99. Math.Max keeps sizes at zero when the panel is too
                ' small.
                dgvs(i).SetBounds(x, y, Math.Max(CInt((i Mod 7 + 1) * cw) - x - 1, 0), Math.Max(th + yh + CInt((i \ 7 + 1) * ch) - y - 1, 0))
            Next
            pnl.ResumeLayout()
        Next
    End Sub

    '-----------------------------------------------------------------------
    ' カレンダーの見出し：CurDate の月を当月（Togetu）とし、年月・曜日・各セルの日付（yyyymmdd）を設定
    '-----------------------------------------------------------------------
    Public Sub CalenTitleEditSub()
        ' CalendarEditSub rebuilds the first of each month from this yyyy/MM text.
        Togetu = CurDate.ToString("yyyy/MM")
        ' 週の始めは weekFlag が True なら月曜日
        Yobi = If(weekFlag, {"月", "火", "水", "木", "金", "土", "日"}, {"日", "月", "火", "水", "木", "金", "土"})
        For g As Integer = 0 To 1
            ' g - 1 makes g = 0 the month before CurDate and g = 1 CurDate's own month, matching
            ' DGView1 and DGView2.
            Dim Tuitachi As Date = New Date(CurDate.Year, CurDate.Month, 1).AddMonths(g - 1)
            ' Steps back from the 1st to the start of its week. DayOfWeek counts Sunday as 0; with
            ' weekFlag the week starts on Monday, so 1 is subtracted and 7 added to stay
            ' non-negative. A 1st on Wednesday (3) gives (3 - 1 + 7) Mod 7 = 2 days back; a 1st on
            ' Sunday gives 6.
            Dim TopDate As Date = Tuitachi.AddDays(-((Tuitachi.DayOfWeek - If(weekFlag, 1, 0) + 7) Mod 7))
            CalTitle(g).Text = Tuitachi.ToString("yyyy年M月")
            For j As Integer = 0 To 6
                YobiLabel(g, j).Text = Yobi(j)
                ' Colours follow the label text, so Sunday and Saturday keep their colour
                ' whichever day starts the week.
                YobiLabel(g, j).ForeColor = If(Yobi(j) = "日", YobiColor0, If(Yobi(j) = "土", YobiColor6, Color.Black))
            Next
            For i As Integer = 0 To 41
                ' Each cell keeps its date as yyyy/MM/dd text; CDate turns it back into a Date
                ' wherever a grid's date is needed.
                yyyymmdd(g, i) = TopDate.AddDays(i).ToString("yyyy/MM/dd")
            Next
        Next
    End Sub

    '-----------------------------------------------------------------------
    ' カレンダーの内容：記念日・二十四節気・休日の見出しと、選択中の作物（CurNodeKey）の記録
    '-----------------------------------------------------------------------
    Public Sub CalendarEditSub()
        For g As Integer = 0 To 1
            kinenFileReadSub(g, 41)
            Dim dgvs() As DataGridView = If(g = 0, DGView1, DGView2)
            ' Tuki is the month this group displays; TukiFlag below separates its own days from
            ' the neighbouring months' spill-over days, which get grey header text, the
            ' IgnoreColor header and, without records, the ZengetuColor background.
            Dim Tuki As String = CDate(Togetu & "/01").AddMonths(g - 1).ToString("yyyy/MM")
            For i As Integer = 0 To 41
                Dim Hizuke As Date = CDate(yyyymmdd(g, i))
                Dim TukiFlag As Boolean = (Hizuke.ToString("yyyy/MM") = Tuki)
                Dim dgv As DataGridView = dgvs(i)
                Sekki(g, i) = SekkiZasetuGetFunc(Hizuke)
                With dgv.Columns(0)
                    ' The header shows the day number, then Sekki and kinen, with ・ between them
                    ' only when both are non-empty; the same text becomes the tooltip.
                    .HeaderText = Hizuke.Day & " " & Sekki(g, i) & If(Sekki(g, i) <> "" AndAlso kinen(g, i) <> "", "・", "") & kinen(g, i)
                    .HeaderCell.ToolTipText = .HeaderText
                    ' 日曜日と休日は赤、土曜日は青、前後の月は灰色
                    .HeaderCell.Style.ForeColor = If(Not TukiFlag, Color.Gray, If(Hizuke.DayOfWeek = DayOfWeek.Sunday OrElse YasumiFunc(Hizuke) = 1, YobiColor0, If(Hizuke.DayOfWeek = DayOfWeek.Saturday, YobiColor6, Color.Black)))
                    .HeaderCell.Style.BackColor = If(TukiFlag, BaseLightColor, IgnoreColor)
                End With

                ' With no crop selected nothing is read, so every day shows only the blank row.
                Dim ary() As String = If(CurNodeKey = "", Nothing, DiaryReadEngineFunc(Hizuke, "作物", {CurNodeKey}))
                Dim Kensu As Integer = If(ary Is Nothing, 0, ary.Length)
                ' Any day with at least one record gets InputBackColor, which also colours the
                ' empty area below its rows.
                dgv.BackgroundColor = If(Kensu > 0, InputBackColor, If(TukiFlag, TogetuColor, ZengetuColor))
                dgv.Rows.Clear()
                ' One row per record plus the blank row at index Kensu; double-clicking that row
                ' or the space below it starts a new record.
                dgv.RowCount = Kensu + 1
                For n As Integer = 0 To Kensu - 1
                    ' 記録：key ⇥ 番号 ⇥ 作業 ⇥ クラス ⇥ 日付。行番号 = 記録の番号
                    Dim f() As String = Split(ary(n), vbTab)
                    ' Field 1 is the record number used directly as the row index, field 2 the
                    ' text shown, field 3 the class id kept in Tag and used for the row colour;
                    ' one day's record numbers must therefore run from 0 to Kensu - 1.
                    dgv(0, CInt(f(1))).Value = f(2)
                    dgv(0, CInt(f(1))).Tag = CInt(f(3))
                    dgv.Rows(CInt(f(1))).DefaultCellStyle.BackColor = classIDColorSet(CInt(f(3)))
                Next
                ' The blank row carries class 0 and the grid's background colour, so it only shows
                ' when selected.
                dgv(0, Kensu).Value = ""
                dgv(0, Kensu).Tag = 0
                dgv.Rows(Kensu).DefaultCellStyle.BackColor = dgv.BackgroundColor
                dgv.ClearSelection()
            Next
        Next
    End Sub

    ' 当月のカレンダーで CurDate のグリッド
    Private Function CurDateGridFunc() As DataGridView
        ' The index is the number of days from the current-month grid's first cell to CurDate: if
        ' that cell is three days before the 1st, CurDate on the 5th gives 7. As long as
        ' CalenTitleEditSub ran after CurDate last changed, the index lies in 0 to 41.
        Return DGView2((CurDate.Date - CDate(yyyymmdd(1, 0))).Days)
    End Function

    ' グリッドの日付（名前の DGView1/2 と末尾２桁から yyyymmdd を引く）
    Private Function GridDateFunc(ByVal dgv As DataGridView) As Date
        ' A name starting DGView1 maps to group 0, any other to group 1; the two digits after the
        ' underscore index yyyymmdd.
        Return CDate(yyyymmdd(If(dgv.Name.Substring(0, 7) = "DGView1", 0, 1), CInt(dgv.Name.Substring(8))))
    End Function

    Private Sub MonthMoveSub(ByVal Tukisu As Integer)
        ' 0 jumps to today's month and other values move by that many months; titles, records and
        ' input cell are rebuilt in that order because each step reads what the previous one set.
        CurDate = If(Tukisu = 0, Today, CurDate.AddMonths(Tukisu))
        CalenTitleEditSub()
        CalendarEditSub()
        InputCellSetSub(CurDateGridFunc(), -1)
    End Sub

    Private Sub MonthBtn_Click(sender As Object, e As EventArgs) Handles BackBtn.Click, TodayBtn.Click, NextBtn.Click
        ' The clicked button is identified by reference: back gives -1, next +1, anything else 0.
        MonthMoveSub(If(sender Is BackBtn, -1, If(sender Is NextBtn, 1, 0)))
    End Sub

    Private Sub frmDataInput_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.PageUp : MonthMoveSub(-1)
            Case Keys.PageDown : MonthMoveSub(1)
            Case Keys.Home : MonthMoveSub(0)
            ' Other keys return without setting Handled, so they still reach the focused control.
            Case Else : Return
        End Select
        e.Handled = True
    End Sub
#End Region

#Region "日付グリッドの操作"
    '-----------------------------------------------------------------------
    ' 入力セル（InputDGView, InputRowIdx）の設定：枠の再描画、ステータスバー、その日の写真
    '-----------------------------------------------------------------------
    Private Sub InputCellSetSub(ByVal dgv As DataGridView, ByVal row As Integer)
        ' Both the old and the new grid are invalidated so DGView_Paint removes the border from
        ' one and draws it on the other.
        If InputDGView IsNot Nothing Then InputDGView.Invalidate()
        InputDGView = dgv
        InputRowIdx = row
        dgv.Invalidate()
        Dim g As Integer = If(dgv.Name.Substring(0, 7) = "DGView1", 0, 1), i As Integer = CInt(dgv.Name.Substring(8))
        Dim Hizuke As Date = GridDateFunc(dgv)
        ' The weekday character comes from a fixed Sunday-first string indexed by DayOfWeek, so it
        ' does not depend on weekFlag.
        frmMDIForm.ssLabel3.Text = Hizuke.ToString("yyyy/M/d") & "（" & "日月火水木金土".Substring(Hizuke.DayOfWeek, 1) & "）　" & Sekki(g, i) & "　" & kinen(g, i)
        ' Photos are reloaded only when the day changes, not for each row clicked within the same
        ' day.
        If Hizuke <> SelDate Then
            SelDate = Hizuke
            PhotoDrawSub(SelDate, CurNodeKey, Panel4, GroupBox4, ToolTip1)
        End If
    End Sub

    Private Sub DGView_MouseDown(sender As Object, e As MouseEventArgs)
        Dim dgv As DataGridView = sender
        ' HitTest gives -1 on the header or the empty area below the rows; InputCellSetSub takes
        ' that as no row.
        InputCellSetSub(dgv, dgv.HitTest(e.X, e.Y).RowIndex)
        ' Any button makes the grid the input cell; only the left one starts a drag.
        If (e.Button And MouseButtons.Left) = MouseButtons.Left Then doDragStartSub(dgv, e)
    End Sub

    Private Sub DGView_MouseMove(sender As Object, e As MouseEventArgs)
        doDragMoveSub(sender, e)
    End Sub

    Private Sub DGView_MouseUp(sender As Object, e As MouseEventArgs)
        ' The record menu opens on right-button release only while a crop is selected; the day
        ' index is read from the grid name.
        If (e.Button And MouseButtons.Right) = MouseButtons.Right AndAlso CurNodeKey <> "" Then
            Dim DateIdx As Integer = CInt(sender.Name.Substring(8))
            ContextMenuOpenSub(ContextMenuStrip1, csDelete, csCopy, csCut, csPaste, csClass, DateIdx, sender, e)
        End If
    End Sub

    Private Sub DGView_MouseDoubleClick(sender As Object, e As MouseEventArgs)
        ' A double click below the last row passes -1, which InputStartSub turns into the blank
        ' row, so a record is added.
        If (e.Button And MouseButtons.Left) = MouseButtons.Left Then InputStartSub(sender, sender.HitTest(e.X, e.Y).RowIndex)
    End Sub

    Private Sub DGView_KeyDown(sender As Object, e As KeyEventArgs)
        Dim dgv As DataGridView = sender
        Dim row As Integer = If(dgv.CurrentCell Is Nothing, -1, dgv.CurrentCell.RowIndex)
        Select Case e.KeyCode
            Case Keys.Enter, Keys.F2
                InputStartSub(dgv, row)
                e.Handled = True
            Case Keys.Delete
                If row >= 0 AndAlso CStr(dgv(0, row).Value) <> "" Then
                    ' Delete reuses the menu path by filling csDGView and csRowIdx as the menu
                    ' would, so it gets the same undo snapshots; blank rows and no current cell
                    ' are ignored.
                    csDGView = dgv
                    csRowIdx = row
                    ContextMenuDoSub("csDelete", 0)
                End If
                e.Handled = True
        End Select
    End Sub

    Private Sub DGView_Leave(sender As Object, e As EventArgs)
        ' A grid that loses focus keeps no highlighted row.
        sender.ClearSelection()
    End Sub

    ' 当日の枠（TojituBorderColor）と入力セルの枠（CurBorderColor：当日は実線、当日でなければ破線）
    Private Sub DGView_Paint(sender As Object, e As PaintEventArgs)
        Dim dgv As DataGridView = sender
        Dim TojituFlag As Boolean = (GridDateFunc(dgv) = Today)
        ' Today's grid gets a solid border; the input grid uses CurBorderColor, solid on today and
        ' dashed on other days, and when both apply CurBorderColor is used.
        If dgv Is InputDGView OrElse TojituFlag Then
            Using pn As New Pen(If(dgv Is InputDGView, CurBorderColor, TojituBorderColor), 2)
                If Not TojituFlag Then pn.DashStyle = Drawing2D.DashStyle.Dash
                ' A 2-pixel pen on a rectangle starting at (1, 1) and 2 pixels smaller keeps the
                ' whole stroke inside the grid.
                e.Graphics.DrawRectangle(pn, 1, 1, dgv.Width - 2, dgv.Height - 2)
            End Using
        End If
    End Sub

    Private Sub DGView_DragOver(sender As Object, e As DragEventArgs)
        Dim dgv As DataGridView = sender
        ' エクスプローラからのファイル（写真）は複写、それ以外は記録のドラッグ
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' Files dropped from outside are accepted only while a crop is selected, because
            ' photos are filed under the crop's key.
            e.Effect = If(CurNodeKey = "", DragDropEffects.None, DragDropEffects.Copy)
        Else
            doDragOverSub(e, dgv)
        End If
    End Sub

    Private Sub DGView_DragDrop(sender As Object, e As DragEventArgs)
        Dim dgv As DataGridView = sender
        Dim DateIdx As Integer = CInt(dgv.Name.Substring(8))
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' Only the first of several dropped files is added.
            PhotoAddSub(dgv, CType(e.Data.GetData(DataFormats.FileDrop), String())(0))
        ElseIf doDrop1(dgv, DateIdx) Then
            DragDataDeleteSub(dgv, DateIdx)
            CalendarEditSub()
        End If
    End Sub
#End Region

#Region "直接入力"
    '-----------------------------------------------------------------------
    ' 入力開始：行の上にテキストボックスを重ねる（空き領域と空行は追加、記録の行は変更）
    '-----------------------------------------------------------------------
    Private Sub InputStartSub(ByVal dgv As DataGridView, ByVal row As Integer)
        ' Records belong to a crop, so with the root selected input is refused with a status
        ' message.
        If CurNodeKey = "" Then
            frmMDIForm.ssLabel3.Text = "作物を選んでから入力して下さい"
            Return
        End If
        ' -1 (below the rows, or no current cell) becomes the blank last row, i.e. a new record.
        If row < 0 Then row = dgv.RowCount - 1
        InputCellSetSub(dgv, row)
        dgv.CurrentCell = dgv(0, row)
        ' Kept so InputEndSub can tell whether anything changed; for the blank row it is empty.
        oldCellText = CStr(dgv(0, row).Value)
        TextBoxSetSub(dgv, 0, row, TBox)
        TBox.Text = oldCellText
        TBox.Visible = True
        TBox.BringToFront()
        TBox.Focus()
        ' With all text selected, typing replaces the existing entry instead of appending.
        TBox.SelectAll()
    End Sub

    '-----------------------------------------------------------------------
    ' 入力終了：Commit が True なら確定（追加・変更・空なら削除、アンドゥ用の保存はCellEndEditSub）
    '-----------------------------------------------------------------------
    Friend Sub InputEndSub(ByVal Commit As Boolean)
        ' The Visible check makes repeated calls do nothing, since Enter, Escape, TBox_Leave,
        ' FormClosing and InputCalendarTextBoxSet can all end the same edit.
        If Not TBox.Visible Then Return
        ' Hidden first, so the Leave raised when focus moves away finds the box hidden and returns
        ' at once.
        TBox.Visible = False
        Dim newText As String = TabCrlfDeleteSub(TBox)
        ' Nothing is written on cancel or unchanged text; otherwise CellEndEditSub gets the day,
        ' row, old and new text, and the calendar is re-read to show the result.
        If Commit AndAlso newText <> oldCellText Then
            CellEndEditSub(GridDateFunc(InputDGView), InputRowIdx, oldCellText, newText)
            CalendarEditSub()
        End If
    End Sub

    Private Sub TBox_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles TBox.PreviewKeyDown
        ' Marking Enter and Escape as input keys lets them reach TBox_KeyDown instead of being
        ' taken by the form as dialog keys.
        If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Escape Then e.IsInputKey = True
    End Sub

    Private Sub TBox_KeyDown(sender As Object, e As KeyEventArgs) Handles TBox.KeyDown
        If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Escape Then
            ' Stops the key from also being typed into the box.
            e.SuppressKeyPress = True
            ' Enter commits and Escape cancels; the box is already hidden when focus returns to
            ' the grid, so the Leave raised by Focus cannot turn an Escape into a commit.
            InputEndSub(e.KeyCode = Keys.Enter)
            InputDGView.Focus()
        End If
    End Sub

    Private Sub TBox_Leave(sender As Object, e As EventArgs) Handles TBox.Leave
        ' Clicking elsewhere commits, as Enter does.
        InputEndSub(True)
    End Sub
#End Region

#Region "右クリックメニュー・アンドゥ／リドゥ"
    Private Sub ContextMenuStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ContextMenuStrip1.ItemClicked
        ' Only the four record commands are handled here; the class submenu has its own handler.
        Select Case e.ClickedItem.Name
            Case "csDelete", "csCopy", "csCut", "csPaste"
                ContextMenuStrip1.Close()
                ContextMenuDoSub(e.ClickedItem.Name, 0)
        End Select
    End Sub

    Private Sub csClass_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles csClass.DropDownItemClicked
        ' csClass00～05 はクラス１～６、csClass06 はリセット（０）、それ以外はキャンセル
        Select Case e.ClickedItem.Name
            ' A string range selects csClass00 to csClass06; the two digits plus one, Mod 7, give
            ' the class: csClass00 gives 1, csClass05 gives 6 and csClass06 wraps to 0.
            Case "csClass00" To "csClass06"
                ContextMenuStrip1.Close()
                ContextMenuDoSub("csClass", (CInt(e.ClickedItem.Name.Substring(7)) + 1) Mod 7)
        End Select
    End Sub

    Private Sub csClass_DropDownOpening(sender As Object, e As EventArgs) Handles csClass.DropDownOpening
        ' The submenu gets the class id kept in the right-clicked row's Tag, which CalendarEditSub
        ' set from field 3 of the record.
        ClassDropDownOpeningSub(CInt(csDGView(0, csRowIdx).Tag))
    End Sub

    Private Sub csClass_DropDownClosed(sender As Object, e As EventArgs) Handles csClass.DropDownClosed
        ClassDropDownClosedSub()
    End Sub

    '-----------------------------------------------------------------------
    ' 右クリックメニュー（と[Del]キー）の実行：コピー以外は前後の日誌をアンドゥ用に保存する
    '-----------------------------------------------------------------------
    Private Sub ContextMenuDoSub(ByVal MenuName As String, ByVal ClassId As Integer)
        Dim Hizuke As Date = GridDateFunc(csDGView)
        ' Copy leaves the diary unchanged, so it takes no undo snapshots and does not redraw.
        If MenuName = "csCopy" Then
            csCopySub(Hizuke, csRowIdx)
            Return
        End If
        ' One day's diary is snapshotted before the change and again after it, so undo and redo
        ' act on that single day.
        PreUndoDataSaveSub(TTabs.iTDIARY, Hizuke, Nothing)
        Select Case MenuName
            Case "csDelete" : DiaryDeleteSub(Hizuke, CurNodeKey, csRowIdx)
            Case "csCut" : csCutSub(Hizuke, CurNodeKey, csRowIdx)
            ' 空行への貼り付けは追加（-1）、記録の行へは上書き
            Case "csPaste" : csPasteSub(Hizuke, If(csRowIdx >= 0 AndAlso CStr(csDGView(0, csRowIdx).Value) <> "", csRowIdx, -1))
            ' Writes ClassId as text into field 4 of the record at csRowIdx through
            ' DiaryUpdateSub.
            Case "csClass" : DiaryUpdateSub(Hizuke, csRowIdx, 4, CStr(ClassId))
        End Select
        UndoDataSaveSub(TTabs.iTDIARY, Hizuke, Nothing)
        CalendarEditSub()
    End Sub

    Private Sub UndoBtn_Click(sender As Object, e As EventArgs) Handles UndoBtn.Click
        doUndoSub()
    End Sub

    Private Sub RedoBtn_Click(sender As Object, e As EventArgs) Handles RedoBtn.Click
        doRedoSub()
    End Sub
#End Region

#Region "作物ツリーと付帯情報（他のビューからも呼ばれる）"
    Private Sub TreeView1_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeView1.AfterSelect
        ' Ignored while loading; frmDataInput_Shown calls tNodeSelectSub and CalendarEditSub
        ' itself.
        If LoadSw Then
            tNodeSelectSub(e.Node)
            CalendarEditSub()
        End If
    End Sub

    Private Sub TreeView1_AfterExpand(sender As Object, e As TreeViewEventArgs) Handles TreeView1.AfterExpand
        If LoadSw Then TreeViewAfterExpandSub(TreeView1, e)
    End Sub

    '-----------------------------------------------------------------------
    ' 作物の選択（ビュー０）：CurNodeKey の設定とメモ・URL・ファイルリンク・菜園情報・写真の表示
    '-----------------------------------------------------------------------
    Public Sub tNodeSelectSub(ByVal node As TreeNode)
        ' A Nothing node is ignored.
        If node Is Nothing Then Return
        ' Must run before TreeViewSelectSub changes CurNodeKey, because MemoDataSaveSub writes to
        ' the current key's file; afterwards the old crop's text would land under the new key.
        MemoDataSaveSub()
        TreeViewSelectSub(TreeView1, node, Label4)
        MemoDataReadSub(CurNodeKey, CurNodeText, RichTextBox1, GroupBox3)
        ' The root has no memo file, so its memo is read-only.
        RichTextBox1.ReadOnly = (CurNodeKey = "")
        LinkDispSub()
        GargenInfoEditSub(CurNodeKey, GroupBox5, InfoLabel, Today)
        ' The day already shown (SelDate) has its photos redrawn for the new crop.
        PhotoDrawSub(SelDate, CurNodeKey, Panel4, GroupBox4, ToolTip1)
    End Sub

    '-----------------------------------------------------------------------
    ' 作物ツリー：ルート（Tag "Root"）の下に分類（Tag "分類"+key）、その下に作物（Tag "作物"+key）
    '-----------------------------------------------------------------------
    Public Sub TreeViewInitDispSub(ByVal tv As TreeView, ByVal AllExpand As Boolean)
        tv.Nodes.Clear()
        Dim rootNode As New TreeNode("作物一覧") With {.Tag = "Root"}
        tv.Nodes.Add(rootNode)
        ' Two passes over the same elements: the first adds every element with no 親key under the
        ' root as a category, the second adds the rest under the node NodeSearch finds, so
        ' children find their parent whatever the XML order; a child whose parent is not found
        ' goes under the root.
        For Each Bunrui As Boolean In {True, False}
            For Each ele As Xml.XmlElement In xmlCatRoot.ChildNodes
                If (ele.GetAttribute("親key") = "") = Bunrui Then
                    ' The Tag is a two-character prefix followed by the key; TreeViewSelectSub and
                    ' csMemoViewer_Click cut the key out from position 2.
                    Dim node As New TreeNode(ele.InnerText) With {.Tag = If(Bunrui, "分類", "作物") & ele.GetAttribute("key")}
                    node.ForeColor = CatStatusColorGetFunc(ele.GetAttribute("状態"))
                    Dim Oya As TreeNode = If(Bunrui, rootNode, If(NodeSearch(tv, ele.GetAttribute("親key")), rootNode))
                    Oya.Nodes.Add(node)
                End If
            Next
        Next
        If AllExpand Then tv.ExpandAll()
    End Sub

    ' ノードの選択：CurNodeKey／CurNodeText を設定し（ルートは ""）、次回の起動用に保存する
    Public Sub TreeViewSelectSub(ByVal tv As TreeView, ByVal node As TreeNode, ByVal lbl As Label)
        ' Tags are compared as text; the root clears the selection.
        If node.Tag = "Root" Then
            CurNodeKey = ""
            CurNodeText = ""
        Else
            ' The key is the five characters after the two-character prefix, for categories and
            ' crops alike.
            CurNodeKey = node.Tag.ToString.Substring(2, 5)
            CurNodeText = node.Text
        End If
        ' A crop under a category is shown as category／crop; nodes directly under the root show
        ' their own name and the root shows nothing.
        lbl.Text = If(node.Parent Is Nothing OrElse node.Parent.Tag = "Root", CurNodeText, node.Parent.Text & "／" & CurNodeText)
        ' Saved to the registry on every selection, including the empty key for the root.
        SaveRegInfo("Startup", "CurNodeKey", CurNodeKey)
    End Sub

    ' 展開した分類の作物が見えるようにスクロールする
    Public Sub TreeViewAfterExpandSub(ByVal tv As TreeView, ByVal e As TreeViewEventArgs)
        ' The last child is made visible first and the node itself last, so when the children do
        ' not all fit the expanded node stays on screen.
        If e.Node.Nodes.Count > 0 Then e.Node.LastNode.EnsureVisible()
        e.Node.EnsureVisible()
    End Sub

    ' 作物の状態（属性「状態」）の文字色：指定なしは通常色、何か指定があれば灰色
    Public Function CatStatusColorGetFunc(ByVal status As String) As Color
        Return If(String.IsNullOrEmpty(status), SystemColors.WindowText, Color.Gray)
    End Function

    ' メモ：memoFolder\<作物key>.rtf（RTF、箇条書きの番号も保持）
    Public Sub MemoDataReadSub(ByVal key As String, ByVal name As String, ByVal rtb As RichTextBox, ByVal grp As GroupBox)
        ' Cleared first, so the root or a crop without a file shows an empty memo.
        rtb.Clear()
        grp.Text = If(key = "", "メモ", name & "のメモ")
        Dim fPath As String = memoFolder & "\" & key & ".rtf"
        Dim Rtf As String = If(key <> "" AndAlso File.Exists(fPath), File.ReadAllText(fPath), "")
        If Rtf <> "" Then rtb.Rtf = Rtf
        ' 箇条書き：保存した段落番号（PnRtf）の種類を設定し直す（段落番号を読まない RichTextBox もあるため）
        MemoBullet = Array.FindLastIndex(PnRtf, Function(pn) Rtf.Contains(pn))
        ' PnRtf(0) is empty and every string contains it, so FindLastIndex returns at least 0;
        ' otherwise the highest index whose \pn group appears in the file wins, and that numbering
        ' is applied again.
        setBulletNumberingSub(rtb, MemoBullet, 1)
        ' Loading sets Modified; clearing it keeps MemoDataSaveSub from rewriting an unchanged
        ' memo.
        rtb.Modified = False
    End Sub

    ' お気に入りURL：UrlFolder\<作物key>.txt（１行に１件）
    Public Sub UrlDataReadSub(ByVal key As String, ByVal pnl As Panel, ByVal grp As GroupBox)
        ' UrlCtr, UrlIcon and UrlLabel are replaced by the result; with no key or no file they
        ' become 0 and Nothing.
        UrlCtr = LinkDataReadFunc("url", UrlFolder & "\" & key & ".txt", key, pnl, UrlIcon, UrlLabel)
        grp.Text = "お気に入りURL" & If(UrlCtr > 0, "（" & UrlCtr & "件）", "")
    End Sub

    ' ファイルリンク：fLinkFolder\<作物key>.txt（１行に１件、ファイル又はフォルダのパス）
    Public Sub fLinkDataReadSub(ByVal key As String, ByVal pnl As Panel, ByVal grp As GroupBox)
        fLinkCtr = LinkDataReadFunc("file", fLinkFolder & "\" & key & ".txt", key, pnl, fLinkIcon, fLinkLabel)
        grp.Text = "ファイルリンク" & If(fLinkCtr > 0, "（" & fLinkCtr & "件）", "")
    End Sub

    ' リンクの一覧（UTF-8）を読み、アイコンとリンクラベル（Tag にリンク先）をパネルに並べる。件数を返す
    Private Function LinkDataReadFunc(ByVal type As String, ByVal fPath As String, ByVal key As String, ByVal pnl As Panel,
                                      ByRef Icons() As PictureBox, ByRef Labels() As LinkLabel) As Integer
        ' Disposed from the last one down, since each Dispose removes the control from
        ' pnl.Controls and shifts the later indexes.
        For n As Integer = pnl.Controls.Count - 1 To 0 Step -1
            pnl.Controls(n).Dispose()
        Next
        ' With no links the arrays stay Nothing, so callers must allow for that, as LinkDispSub
        ' does.
        Icons = Nothing
        Labels = Nothing
        If key = "" OrElse Not File.Exists(fPath) Then Return 0
        Dim Ctr As Integer = 0
        For Each Target As String In File.ReadAllLines(fPath, System.Text.Encoding.UTF8)
            ' Blank lines take no slot, so the count covers real targets only.
            If Target = "" Then Continue For
            ReDim Preserve Icons(Ctr), Labels(Ctr)
            ' Rows are 20 pixels apart times perDPIY; with perDPIY 1 the fourth link (Ctr = 3)
            ' starts at y = 62.
            Dim y As Integer = 2 + CInt(Ctr * 20 * perDPIY)
            Icons(Ctr) = New PictureBox With {.Image = GetIconFunc(type, Target), .SizeMode = PictureBoxSizeMode.Zoom,
                                              .Bounds = New Rectangle(2, y, CInt(16 * perDPIX), CInt(16 * perDPIY))}
            ' URLs are shown whole; files and folders by their last path part, trailing separators
            ' trimmed first so a folder path ending in a backslash still shows its name. Tag keeps
            ' the full target for opening and deleting.
            Labels(Ctr) = New LinkLabel With {.Text = If(type = "url", Target, Path.GetFileName(Target.TrimEnd("\"c, "/"c))), .Tag = Target,
                                              .AutoSize = True, .Location = New Point(CInt(22 * perDPIX), y)}
            pnl.Controls.Add(Icons(Ctr))
            pnl.Controls.Add(Labels(Ctr))
            Ctr += 1
        Next
        Return Ctr
    End Function

    '-----------------------------------------------------------------------
    ' 菜園情報：基準日以前の日誌を新しい順に調べ、播種・定植・収穫・撤収の候補テキスト
    '           （KohoHashu…、環境設定）を含む最も新しい記録の日付と経過日数を表示する
    '-----------------------------------------------------------------------
    Public Sub GargenInfoEditSub(ByVal key As String, ByVal grp As GroupBox, ByVal lbl As Label, ByVal baseDate As Date)
        ' The candidate lists and the headings are paired by index 0 to 3, as are the Hit dates.
        Dim Koho()() As String = {KohoHashu, KohoTeishoku, KohoSyukaku, KohoTesyu}
        Dim Midasi() As String = {"播種", "定植", "収穫", "撤収"}
        Dim Hit(3) As Date
        grp.Text = If(key = "", "菜園情報", SakuNameGetFunc(key) & "の菜園情報")
        lbl.Text = ""
        ' No crop, or no MyGardenPath folder, leaves only the title and an empty label.
        If key = "" OrElse Not Directory.Exists(MyGardenPath) Then Return

        ' Month folders have six-character names and day files eight-character names; each list is
        ' sorted and reversed so that, with date-style names, the newest come first.
        Dim Tuki() As String = Directory.GetDirectories(MyGardenPath, "??????")
        Array.Sort(Tuki)
        Array.Reverse(Tuki)
        For Each dPath As String In Tuki
            Dim Files() As String = Directory.GetFiles(dPath, "????????.dat")
            Array.Sort(Files)
            Array.Reverse(Files)
            For Each fPath As String In Files
                Dim Hizuke As Date
                ' Names that are not a yyyyMMdd date, or dates after baseDate, are skipped; the
                ' file only supplies the date, and the records are read through
                ' DiaryReadEngineFunc.
                If Not Date.TryParseExact(Path.GetFileNameWithoutExtension(fPath), "yyyyMMdd", Nothing, Globalization.DateTimeStyles.None, Hizuke) OrElse Hizuke > baseDate Then Continue For
                Dim ary() As String = DiaryReadEngineFunc(Hizuke, "作物", {key})
                If ary Is Nothing Then Continue For
                For Each Kiroku As String In ary
                    For k As Integer = 0 To 3
                        For Each Word As String In Koho(k)
                            ' Hit(k) = Nothing means not yet found; days are visited newest first,
                            ' so the first match is the latest and is never overwritten. Empty
                            ' words are skipped because every text contains the empty string.
                            ' Field 2 is the record text.
                            If Hit(k) = Nothing AndAlso Word <> "" AndAlso Split(Kiroku, vbTab)(2).Contains(Word) Then Hit(k) = Hizuke
                        Next
                    Next
                Next
                ' Stops once all four dates are found; the same test after the file loop leaves
                ' the month loop too.
                If Array.IndexOf(Hit, Date.MinValue) < 0 Then Exit For
            Next
            If Array.IndexOf(Hit, Date.MinValue) < 0 Then Exit For
        Next

        For k As Integer = 0 To 3
            ' Days are counted from the hit to baseDate: a hit 30 days earlier prints 30 before
            ' 日経過, and a heading never matched prints －.
            lbl.Text &= Midasi(k) & "：" & If(Hit(k) = Nothing, "－", Hit(k).ToString("yyyy/M/d") & "（" & (baseDate.Date - Hit(k)).Days & "日経過）") & vbCrLf
        Next
    End Sub
#End Region

#Region "メモ・リンク・写真・お天気"
    ' メモの箇条書きの段落番号（RTF の \pn。添字は setBulletNumberingSub の種類：・、1)、(1)、1.、a)、(a)、a.）
    Private ReadOnly PnRtf() As String = {"", "{\*\pn\pnlvlblt{\pntxtb\'B7}}",
        "{\*\pn\pnlvlbody\pndec{\pntxta)}}", "{\*\pn\pnlvlbody\pndec{\pntxtb(}{\pntxta)}}", "{\*\pn\pnlvlbody\pndec{\pntxta.}}",
        "{\*\pn\pnlvlbody\pnlcltr{\pntxta)}}", "{\*\pn\pnlvlbody\pnlcltr{\pntxtb(}{\pntxta)}}", "{\*\pn\pnlvlbody\pnlcltr{\pntxta.}}"}

    ' メモの保存：変更があれば memoFolder\<作物key>.rtf に、箇条書きを段落番号として書く。
    ' 　本文から書く（ASCII 以外と \{} は \uN?、改行は \par）：Mono の RichTextBox.Rtf は日本語を正しく書かないため
    Friend Sub MemoDataSaveSub()
        If CurNodeKey = "" OrElse Not RichTextBox1.Modified Then Return
        ' The numbering group is written once after \pard, so it applies to every paragraph; only
        ' the plain text follows, so other formatting in the box is not kept.
        Dim Rtf As New System.Text.StringBuilder("{\rtf1\ansi\pard" & PnRtf(MemoBullet) & "\ql ")
        For Each c As Char In RichTextBox1.Text
            Rtf.Append(If(c = vbLf, "\par ", If(AscW(c) > 127 OrElse "\{}".Contains(c), "\u" & (AscW(c) - If(AscW(c) > 32767, 65536, 0)) & "?", c)))
        Next
        Directory.CreateDirectory(memoFolder)
        File.WriteAllText(memoFolder & "\" & CurNodeKey & ".rtf", Rtf.Append("}").ToString)
        RichTextBox1.Modified = False
    End Sub

    Private Sub RichTextBox1_Leave(sender As Object, e As EventArgs) Handles RichTextBox1.Leave
        MemoDataSaveSub()
    End Sub

    Private Sub ContextMenuStrip4_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip4.Opening
        csBullet.Enabled = Not RichTextBox1.ReadOnly
        ' When getBulletNumbering returns 0, item 0 is checked; otherwise the remembered
        ' MemoBullet is.
        Dim Cur As Integer = If(getBulletNumbering(RichTextBox1) = 0, 0, MemoBullet)
        For t As Integer = 0 To 7
            CType(csBullet.DropDownItems(t), ToolStripMenuItem).Checked = (t = Cur)
        Next
    End Sub

    Private Sub csBullet_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles csBullet.DropDownItemClicked
        MemoBullet = csBullet.DropDownItems.IndexOf(e.ClickedItem)
        setBulletNumberingSub(RichTextBox1, MemoBullet, 1)
        ' Marked modified so the new numbering is saved even if the text did not change.
        RichTextBox1.Modified = True
    End Sub

    ' メモビューア：分類の作物は分類キーと作物キー、分類直下は作物キーだけを渡す（リストビューと同じ）
    Private Sub csMemoViewer_Click(sender As Object, e As EventArgs) Handles csMemoViewer.Click
        Dim node As TreeNode = TreeView1.SelectedNode
        ' Root passes empty keys; a crop directly under the root passes its own key only;
        ' otherwise the parent's key (its Tag from position 2) comes first, then the crop's key.
        If CurNodeKey = "" Then
            MemoViewerSub(Me, RichTextBox1, "", "")
        ElseIf node.Parent.Tag = "Root" Then
            MemoViewerSub(Me, RichTextBox1, CurNodeKey, "")
        Else
            MemoViewerSub(Me, RichTextBox1, node.Parent.Tag.ToString.Substring(2), CurNodeKey)
        End If
    End Sub

    ' お気に入りURL・ファイルリンクの表示（クリックで開く、右クリックで削除）
    Private Sub LinkDispSub()
        UrlDataReadSub(CurNodeKey, Panel2, GroupBox1)
        UrlAddHandleSub()
        fLinkDataReadSub(CurNodeKey, Panel3, GroupBox2)
        fLinkAddHandleSub()
        ' UrlLabel or fLinkLabel is Nothing when there are no links, so each is replaced by an
        ' empty array before joining; every label gets ContextMenuStrip3 for deletion.
        For Each lbl As LinkLabel In If(UrlLabel, {}).Concat(If(fLinkLabel, {}))
            lbl.ContextMenuStrip = ContextMenuStrip3
        Next
    End Sub

    ' リンクの追加（Add）又は削除：folder\<作物key>.txt（UTF-8、１行に１件）を書き直して表示する
    Friend Sub LinkWriteSub(ByVal folder As String, ByVal Target As String, ByVal Add As Boolean)
        ' Needs a selected crop and a non-empty target; the key's file is read whole, changed,
        ' rewritten in UTF-8, and both link panels are rebuilt.
        If CurNodeKey = "" OrElse Target = "" Then Return
        Directory.CreateDirectory(folder)
        Dim fPath As String = folder & "\" & CurNodeKey & ".txt"
        Dim Lines As New List(Of String)(If(File.Exists(fPath), File.ReadAllLines(fPath, System.Text.Encoding.UTF8), {}))
        ' Adding appends even when the target is already listed; removing drops only the first
        ' matching line.
        If Add Then Lines.Add(Target) Else Lines.Remove(Target)
        File.WriteAllLines(fPath, Lines, System.Text.Encoding.UTF8)
        LinkDispSub()
    End Sub

    ' ドロップ：URL（ブラウザから）はお気に入りURL、ファイル１つはファイルリンクに加える
    Private Sub Panel2_Panel3_DragOver(sender As Object, e As DragEventArgs) Handles Panel2.DragOver, Panel3.DragOver
        ' Both panels share these handlers, so a drop goes to the list its data type selects, not
        ' to the panel it landed on.
        e.Effect = If(CurNodeKey <> "" AndAlso (e.Data.GetDataPresent("UniformResourceLocator") OrElse e.Data.GetDataPresent(DataFormats.FileDrop)), DragDropEffects.Link, DragDropEffects.None)
    End Sub

    Private Sub Panel2_Panel3_DragDrop(sender As Object, e As DragEventArgs) Handles Panel2.DragDrop, Panel3.DragDrop
        ' The URL format is tested first, so data offering both is stored as a URL, taken from the
        ' Text format; of several files only the first is linked.
        If e.Data.GetDataPresent("UniformResourceLocator") Then
            LinkWriteSub(UrlFolder, CStr(e.Data.GetData(DataFormats.Text)), True)
        ElseIf e.Data.GetDataPresent(DataFormats.FileDrop) Then
            LinkWriteSub(fLinkFolder, CType(e.Data.GetData(DataFormats.FileDrop), String())(0), True)
        End If
    End Sub

    Private Sub ContextMenuStrip3_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip3.Opening
        ' Delete needs the menu to have opened on a link label; Paste needs a selected crop and a
        ' file from ClipboardGetFile.
        csLinkDelete.Enabled = TypeOf ContextMenuStrip3.SourceControl Is LinkLabel
        csLinkPaste.Enabled = (CurNodeKey <> "" AndAlso ClipboardGetFile() <> "")
    End Sub

    Private Sub ContextMenuStrip3_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ContextMenuStrip3.ItemClicked
        ' The source label is taken before the menu closes; on delete its parent decides the list
        ' (Panel2 for URLs, else file links) and its Tag holds the full target to remove.
        Dim src As Control = ContextMenuStrip3.SourceControl
        ContextMenuStrip3.Close()
        If e.ClickedItem Is csLinkPaste Then
            LinkWriteSub(fLinkFolder, ClipboardGetFile(), True)
        Else
            LinkWriteSub(If(src.Parent Is Panel2, UrlFolder, fLinkFolder), src.Tag, False)
        End If
    End Sub

    ' 写真の追加：日付にドロップされた画像ファイルを ImageFolder\yyyyMMdd\<作物key>\ に複写し、その日の写真を表示する
    Friend Sub PhotoAddSub(ByVal dgv As DataGridView, ByVal fPath As String)
        ' Only the four listed extensions are accepted, compared in lower case; anything else only
        ' shows a status message.
        If Array.IndexOf({".jpg", ".bmp", ".gif", ".png"}, LCase(Path.GetExtension(fPath))) < 0 Then
            frmMDIForm.ssLabel3.Text = "写真（jpg、bmp、gif、png）のファイルをドロップして下さい"
            Return
        End If
        ' Photos are filed per day and per crop, the day coming from the grid the file was dropped
        ' on.
        Dim dPath As String = ImageFolder & "\" & GridDateFunc(dgv).ToString("yyyyMMdd") & "\" & CurNodeKey
        Directory.CreateDirectory(dPath)
        ' A file of the same name already there is overwritten.
        File.Copy(fPath, dPath & "\" & Path.GetFileName(fPath), True)
        ' Clearing SelDate makes InputCellSetSub see a new date and redraw the photos, including
        ' the one just copied; the drop target also becomes the input cell.
        SelDate = Nothing
        InputCellSetSub(dgv, -1)
    End Sub

    Private Sub PicBox1_MouseUp(sender As Object, e As MouseEventArgs)
        If (e.Button And MouseButtons.Right) = MouseButtons.Right Then
            ' The photo number is the last three characters of the PictureBox name, so a name
            ' ending in 007 gives 7; it indexes picImage and picPath in the menu handler.
            PicIdx = CInt(Strings.Right(sender.Name, 3))
            ContextMenuStrip2.Show(sender, e.Location)
        End If
    End Sub

    ' 写真のメニュー：コメントは写真の Exif に、トリミングは別名（_trim.jpg）の写真として保存する
    Private Sub ContextMenuStrip2_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ContextMenuStrip2.ItemClicked
        ContextMenuStrip2.Close()
        If e.ClickedItem Is csComment Then
            ' When the comment dialog reports a change, the file's original bytes are written back
            ' with the edited image's Exif data, so the picture itself is not re-encoded.
            Using fm As New frmComment With {.ImageLink = picImage(PicIdx), .FileNameLink = picPath(PicIdx)}
                fm.ShowDialog(frmMDIForm)
                If fm.UpdateFlagLink Then PhotoSaveSub(File.ReadAllBytes(picPath(PicIdx)), fm.ImageLink, picPath(PicIdx))
            End Using
        Else
            ' The trimmed image is encoded to JPEG in memory and saved beside the original as
            ' name_trim.jpg, carrying the untrimmed picture's Exif data; the original file is not
            ' touched.
            Using fm As New frmTrimming With {.imageLink = picImage(PicIdx)}, ms As New MemoryStream
                fm.ShowDialog(frmMDIForm)
                If fm.updateLink Then
                    fm.imageLink.Save(ms, Imaging.ImageFormat.Jpeg)
                    PhotoSaveSub(ms.ToArray, picImage(PicIdx), Path.ChangeExtension(picPath(PicIdx), Nothing) & "_trim.jpg")
                End If
            End Using
        End If
        PhotoDrawSub(SelDate, CurNodeKey, Panel4, GroupBox4, ToolTip1)
    End Sub

    '-----------------------------------------------------------------------
    ' 写真（JPEG）の保存：tagImg の Exif 情報を APP1 に書き直す（GDI+ の保存で Exif が落ちる環境でも残すため）。
    '   TIFF 形式：IFD0 は画像の情報、Exif IFD（タグ 34665 で指す）は撮影情報とコメント。JPEG 以外はそのまま書く
    '-----------------------------------------------------------------------
    Friend Sub PhotoSaveSub(ByVal jpg() As Byte, ByVal tagImg As Image, ByVal fPath As String)
        ' Both tag sets are sorted by id: IFD0 takes ids 256 to 531 except the four listed, the
        ' Exif IFD ids 33434 to 42239 except the three listed, 34665 among them because it is
        ' written separately below.
        Dim Ifd()() As Imaging.PropertyItem = {
            tagImg.PropertyItems.Where(Function(p) p.Id >= 256 AndAlso p.Id < 532 AndAlso Array.IndexOf({273, 279, 513, 514}, p.Id) < 0).OrderBy(Function(p) p.Id).ToArray,
            tagImg.PropertyItems.Where(Function(p) p.Id >= 33434 AndAlso p.Id < 42240 AndAlso Array.IndexOf({34665, 34853, 40965}, p.Id) < 0).OrderBy(Function(p) p.Id).ToArray}
        ' Tiff gets the header and both IFDs, Data the values too long for an entry; Data is
        ' appended after the IFDs at the end.
        Dim Tiff As New MemoryStream, Data As New MemoryStream, bw As New BinaryWriter(Tiff)
        ' Offset of the first out-of-line value: 8 header bytes, IFD0 with a 2-byte count, 12
        ' bytes per entry including the added pointer and a 4-byte link, then the Exif IFD alike.
        ' With 5 and 3 tags: 8 + 6 + 72 + 6 + 36 = 128.
        Dim DataPos As Integer = 8 + 6 + 12 * (Ifd(0).Length + 1) + 6 + 12 * Ifd(1).Length
        bw.Write(&H2A4949) : bw.Write(8)                    ' "II*" と IFD0 の位置
        For k As Integer = 0 To 1
            ' IFD0 counts one extra entry for the Exif pointer; the Exif IFD counts only its own
            ' tags.
            bw.Write(CShort(Ifd(k).Length + 1 - k))
            For Each p As Imaging.PropertyItem In Ifd(k)
                bw.Write(CUShort(p.Id)) : bw.Write(p.Type)
                ' The count is the byte length divided by the unit size of the entry's type,
                ' looked up in the table at Type - 1.
                bw.Write(p.Value.Length \ {1, 1, 2, 4, 8, 1, 1, 2, 4, 8, 4, 8}(p.Type - 1))
                ' Values of up to four bytes sit in the entry, zero-padded to four; longer ones go
                ' to Data and the entry holds their offset.
                If p.Value.Length <= 4 Then
                    bw.Write(p.Value) : bw.Write(New Byte(3 - p.Value.Length) {})
                Else
                    ' Each out-of-line value's offset is DataPos plus what Data already holds, and
                    ' Data is padded to an even length so the next value starts on a word
                    ' boundary.
                    bw.Write(DataPos + CInt(Data.Length)) : Data.Write(p.Value, 0, p.Value.Length) : Data.SetLength(((Data.Length + 1) \ 2) * 2) : Data.Position = Data.Length
                End If
            Next
            ' IFD0 ends with the pointer entry: tag 34665, type 4, count 1, value the Exif IFD's
            ' offset, which is where IFD0 ends; its id is above every IFD0 tag kept, so the
            ' entries stay in id order.
            If k = 0 Then bw.Write(34665US) : bw.Write(4S) : bw.Write(1) : bw.Write(8 + 6 + 12 * (Ifd(0).Length + 1))
            ' A zero link ends each directory.
            bw.Write(0)
        Next
        Data.WriteTo(Tiff)
        Using fs As New FileStream(fPath, FileMode.Create)
            ' Bytes that do not begin with the JPEG start marker are written unchanged, without
            ' Exif.
            If jpg(0) <> &HFF OrElse jpg(1) <> &HD8 Then
                fs.Write(jpg, 0, jpg.Length)
                Return
            End If
            ' SOI の直後に新しい APP1（"Exif\0\0" + TIFF）、元の APP1(Exif) を除くセグメント、SOS 以降
            Dim Len As Integer = Tiff.Length + 8
            ' Len counts the two length bytes, the six identifier bytes and the TIFF block,
            ' written high byte first: a 500-byte block gives 508, written as 1 and 252.
            fs.Write({&HFF, &HD8, &HFF, &HE1, CByte(Len >> 8), CByte(Len And &HFF), &H45, &H78, &H69, &H66, 0, 0}, 0, 12)
            Tiff.WriteTo(fs)
            ' Segments are walked from just after the start marker: byte i + 1 is the marker type,
            ' bytes i + 2 and i + 3 the big-endian length, which counts itself but not the two
            ' marker bytes, hence + 2.
            Dim i As Integer = 2
            Do While jpg(i + 1) <> &HDA
                Dim SegLen As Integer = jpg(i + 2) * 256 + jpg(i + 3) + 2
                ' Every segment is copied except an APP1 whose data begins with Exif, which the
                ' new one replaces.
                If jpg(i + 1) <> &HE1 OrElse System.Text.Encoding.ASCII.GetString(jpg, i + 4, 4) <> "Exif" Then fs.Write(jpg, i, SegLen)
                i += SegLen
            Loop
            ' From the scan segment on, the rest of the file is copied as it is.
            fs.Write(jpg, i, jpg.Length - i)
        End Using
    End Sub

    ' お天気の入力：入力セルの日付の空模様・気温・コメントを frmWeather で登録する
    Private Sub WeatherBtn_Click(sender As Object, e As EventArgs) Handles WeatherBtn.Click
        ' Uses the day of the current input cell, which frmDataInput_Shown sets.
        Dim Hizuke As Date = GridDateFunc(InputDGView)
        ' The day's weather and temperature are read first to prefill frmWeather; after an update
        ' only a status message is shown here.
        Dim wthr As New Weather(weatherFile)
        wthr.weatherDataRead(Hizuke)
        Dim Kion As New KionInfo(KionFile)
        Kion.KionDataRead(Hizuke)
        Using fm As New frmWeather With {.CurDateLink = Hizuke, .WeatherIdxLink = wthr.WeatherMarkIdxPro,
                                         .KionLLink = Kion.KionLStrLink, .KionHLink = Kion.KionHStrLink, .CommentLink = Kion.CommentLink}
            fm.ShowDialog(frmMDIForm)
            If fm.UpdateFlagLink Then frmMDIForm.ssLabel3.Text = Hizuke.ToString("yyyy/M/d") & "のお天気を登録しました"
        End Using
    End Sub
#End Region

End Class

'------------------------------------------------------------------
' 入力画面とアンドゥ処理（MdUndoRedo.PreResDataSaveSub）の区分
'------------------------------------------------------------------
Public Enum TTabs
    iTDIARY = 1             ' 日誌：１日分を保存
End Enum

Public Enum UndoRedoKbn
    RowMove = 1             ' Ctrl＋ドラッグ（複写）：ドロップ先の１日分を保存
    CropPaste = 4           ' ドラッグ（移動）：元と先の２日分を保存
End Enum

Module Md農作業入力
    ' 2013/06/25 農作業入力項目の追加 (No.001)
    ' Excel出力の前にフォーカスを調べる入力画面のコントロール
    ' （0：前月のカレンダー、1：当月のカレンダー、2：直接入力のテキストボックス）。入力画面を開くまでは空のコントロール
    Public DgvNoushigotoArray() As Control = {New Control, New Control, New Control}

    ' 2013/06/25 農作業入力項目の追加 (No.001)
    ' 入力中の文字列を確定してから出力する
    Public Sub InputCalendarTextBoxSet(ByVal cn As Integer)
        ' Commits through the form's default instance; InputEndSub returns at once when no direct
        ' input is in progress.
        frmDataInput.InputEndSub(True)
    End Sub
End Module
