' Shows, for the node selected in TreeView1, a grid with one block of rows per calendar day and
' one pair of columns per year, covering Nensu consecutive years that end at topNendo, next to the
' node's memo, URL, link, info and photo panels. Entries come from the dated .dat files. Selecting
' a node, changing the year count, stepping years, toggling CheckBox1 and copying an entry all
' call DataReadAndDispSub, which rebuilds the rows and writes each entry cell's date, block
' position and class id into its Tag. CellPainting, CellMouseEnter, CellClick and the context menu
' read that Tag back at fixed character offsets, so its layout is shared by all of them. Handlers
' that check LoadSw do nothing until Shown has finished setting up the form.
Imports TALNOREL_ClassLibrary
Imports System.IO
Imports BelneTo.NX.Mdメモ_URL_リンク
Imports BelneTo.NX.MdRegInfo
Imports BelneTo.NX.Md日誌データReadWrite
Imports BelneTo.NX.Md記念日と休日
Imports BelneTo.NX.Md二十四節気

Public Class frmListView

    ''' <summary>
    ''' Set True only at the end of Shown. Until then the Resize, splitter, NumericUpDown1,
    ''' CheckBox1 and AfterExpand handlers do nothing, so restoring saved values does not write them
    ''' back or rebuild the grid.
    ''' </summary>
    Dim LoadSw As Boolean
    ''' <summary>
    ''' Number of year columns, read from the registry with a default of 3. DataReadAndDispSub's
    ''' work array has only year slots 1 to 5, so the value has to stay within 1 to 5.
    ''' </summary>
    Dim Nensu As Integer
    ''' <summary>
    ''' Latest year shown. The grid covers topNendo - (Nensu - 1) through topNendo, so 2024 with
    ''' Nensu 3 gives 2022, 2023 and 2024 from left to right.
    ''' </summary>
    Dim topNendo As Integer
    ''' <summary>
    ''' Scroll position captured before each rebuild and restored afterwards. A value of -1 or 0
    ''' leaves the grid at the top.
    ''' </summary>
    Dim FirstRowIdx As Integer
    ''' <summary>
    ''' Date whose day block gets a red outline and whose photos are drawn. Nothing, the Date
    ''' default, means no day is selected.
    ''' </summary>
    Dim SelDate As Date
    ''' <summary>
    ''' Date of the last right-clicked tagged cell, used by both context menu actions.
    ''' </summary>
    Dim csSelDate As Date
    ''' <summary>
    ''' Hit test of that right-click, so the copy action can read the clicked cell's text and class
    ''' id after the menu has closed.
    ''' </summary>
    Dim htSave As DataGridView.HitTestInfo

    Private Sub frmListView_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        LoadSw = False
        ControlBox = False

        WindowState = FormWindowState.Maximized
        BackColor = BaseMiddleColor2
        SplitContainer1.BackColor = BaseMiddleColor2
        SplitContainer3.BackColor = BaseMiddleColor2
        RichTextBox1.BackColor = BaseMiddleColor2
        RichTextBox1.ReadOnly = True
        CheckBox1.Visible = False
        ' The grid stays hidden until Shown has built its columns.
        DataGridView1.Visible = False
        FirstRowIdx = -1

        Label4.Text = ""

        frmMDIForm.ssLabel2.Text = ""
        frmMDIForm.ssLabel3.Text = ""
        frmMDIForm.ssLabel4.Text = ""

        ' The grid starts at the year of the shared CurDate. The Home key uses Today's year
        ' instead.
        topNendo = CurDate.Year

        PhotoControlArrayDefineSub(Panel4)

        ' LoadSw is still False here, so these assignments restore the saved filter and year count
        ' without their change handlers saving or reloading.
        CheckBox1.CheckState = GetRegInfo("ListView", "CheckBox1", "0")
        Nensu = GetRegInfo("ListView", "Nensu", "3")
        NumericUpDown1.Value = Nensu

    End Sub

    Private Sub frmListView_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        SplitContainer1.SplitterDistance = GetRegInfo("Startup", "Splitter1Panel1Width", SplitContainer1.SplitterDistance)
        ' The second splitter is stored as the width of its right panel and converted back against
        ' the current width. A container 1000 wide with 100 saved puts the splitter at 900.
        SplitContainer2.SplitterDistance = SplitContainer2.Width - CInt(GetRegInfo("Startup", "Splitter2Panel2Width", 100))
        SplitContainer3.SplitterDistance = GetRegInfo("Startup", "Splitter3Panel1Width", SplitContainer3.SplitterDistance)
        Grp1Grp2ResizeSub(SplitContainer3, GroupBox1, GroupBox2)
        SpContainer3visibleInitSub(Me, SplitContainer1, SplitContainer3, VisibleBtn)

        Label4.Width = TreeView1.Width
        Panel5.Left = (Panel1.Width - Panel5.Width) / 2

        ' Columns must exist before the tree selection below, because selecting a node fills the
        ' grid.
        DGViewCreateSub(DataGridView1)
        DataGridView1.Visible = True

        frmDataInput.TreeViewInitDispSub(TreeView1, False)
        TreeView1.Nodes(0).Expand()
        ' Assigning SelectedNode raises AfterSelect when the selection changes, and that handler
        ' does not check LoadSw, so this loads the first grid. With an empty CurNodeKey the first
        ' root node is used.
        TreeView1.SelectedNode = IIf(CurNodeKey <> "", NodeSearch(TreeView1, CurNodeKey), TreeView1.Nodes(0))

        TreeView1.Focus()
        frmMDIForm.ssLabel4.Text = "[←]前年へ [→]翌年へ [Home]当年へ"

        ' Reopens the memo viewer when MemoWinVisible is set, or when MemoInputOpenFlag is set and
        ' MemoWinPowerCloseFlag is not.
        If MemoWinVisible Or (MemoInputOpenFlag And Not MemoWinPowerCloseFlag) Then
            MemoViewerOpenSub()
        End If

        LoadSw = True

    End Sub

    Private Sub frmListView_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Maximizing in Load raises Resize before the splitters are restored, which is why these
        ' saves wait for LoadSw.
        If LoadSw Then

            If CurNodeKey <> "" Then
                ' Photos are redrawn to the new panel size, but only when a node is selected.
                PhotoDrawSub(SelDate, CurNodeKey, Panel4, GroupBox4, ToolTip1)
            End If

            Panel5.Left = (Panel1.Width - Panel5.Width) / 2

            SaveRegInfo("Startup", "Splitter1Panel1Width", SplitContainer1.SplitterDistance)
            ' Saves the right panel width, matching the way Shown restores it.
            SaveRegInfo("Startup", "Splitter2Panel2Width", SplitContainer2.Width - SplitContainer2.SplitterDistance)

            If frmMemoViewer.Visible Then
                ' Keeps the memo viewer minimized together with this form and returns it to Normal
                ' otherwise.
                frmMemoViewer.WindowState = IIf(WindowState = FormWindowState.Minimized, FormWindowState.Minimized, FormWindowState.Normal)
            End If

        End If
    End Sub

    Private Sub frmListView_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If frmMemoViewer.Visible Then
            frmMemoViewer.Close()
        End If
    End Sub

    Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint
        Dim gt As New Gradation()
        gt.ControlGradation(Panel1, e.Graphics, BaseMiddleColor, BaseLightColor, SystemColors.Control, 3)
    End Sub

    Private Sub SplitContainer1_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles SplitContainer1.SplitterMoved
        If LoadSw Then
            SaveRegInfo("Startup", "Splitter1Panel1Width", SplitContainer1.SplitterDistance)
            Label4.Width = TreeView1.Width
        End If
    End Sub

    Private Sub SplitContainer2_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles SplitContainer2.SplitterMoved
        If LoadSw Then
            SaveRegInfo("Startup", "Splitter2Panel2Width", SplitContainer2.Width - SplitContainer2.SplitterDistance)

            If CurNodeKey <> "" Then
                PhotoDrawSub(SelDate, CurNodeKey, Panel4, GroupBox4, ToolTip1)
            End If

        End If
    End Sub

    Private Sub SplitContainer3_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles SplitContainer3.SplitterMoved
        If LoadSw Then
            SaveRegInfo("Startup", "Splitter3Panel1Width", SplitContainer3.SplitterDistance)
            Grp1Grp2ResizeSub(SplitContainer3, GroupBox1, GroupBox2)
        End If
    End Sub

    ''' <summary>
    ''' Paints every body cell itself. Date cells get a gradient, weekday cells white and entry
    ''' cells their class color, plus separator lines and, for entry cells, a red outline around the
    ''' selected day's block. Headers get their own gradient. Each branch fills the background, lets
    ''' the grid paint everything except background and border, and marks the event handled.
    ''' </summary>
    Private Sub DataGridView1_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles DataGridView1.CellPainting
        Dim pen0 As New Pen(Color.White)
        Dim pen1 As New Pen(BaseMiddleColor2)
        Dim pen2 As New Pen(Color.Red, 1)
        Try

            If e.RowIndex = -1 Then
                vGradientBrushSub(e, BaseMiddleColor, BaseLightColor)

                PaintPartSub(e, Not (DataGridViewPaintParts.Background Or DataGridViewPaintParts.Border))
                e.Handled = True

            Else
                If e.ColumnIndex = 0 Then
                    hGradientBrushSub(e, BaseMiddleColor, BaseLightColor)

                    ' Only the first row of a day block has a date label, so a non-empty column 0
                    ' marks where a new day starts and gets a line on top.
                    If DataGridView1.Item(0, e.RowIndex).Value <> "" Then TopLineDrawSub(e, pen0)

                    PaintPartSub(e, Not (DataGridViewPaintParts.Background Or DataGridViewPaintParts.Border))
                    e.Handled = True
                    Return
                Else
                    ' Odd columns hold weekday names. The listed indexes stop at 9, matching the
                    ' five year pairs the work array allows.
                    If e.ColumnIndex = 1 OrElse e.ColumnIndex = 3 OrElse e.ColumnIndex = 5 OrElse e.ColumnIndex = 7 OrElse e.ColumnIndex = 9 Then
                        ListCellFillSub(e, Color.White)
                        If DataGridView1.Item(0, e.RowIndex).Value <> "" Then TopLineDrawSub(e, pen1)
                        If e.ColumnIndex <> DataGridView1.ColumnCount - 1 Then RightLineDrawSub(e, pen1)
                        ' The bottom line goes only under the grid's last row; between days, the
                        ' next block's top line separates them.
                        If e.RowIndex = DataGridView1.Rows.Count - 1 Then BottomLineDrawSub(e, pen1)
                        PaintPartSub(e, Not (DataGridViewPaintParts.Background Or DataGridViewPaintParts.Border))
                        e.Handled = True
                        Return
                    Else
                        If DataGridView1.Item(e.ColumnIndex, e.RowIndex).Tag IsNot Nothing Then
                            ' Tag layout is yyyy/MM/dd in chars 0-9, a two-char block position in
                            ' 10-11 and a two-char class id in 12-13. Class 0 means no color, and
                            ' class n uses classIdColor(n - 1).
                            Dim classId = CInt(DataGridView1.Item(e.ColumnIndex, e.RowIndex).Tag.ToString.Substring(12, 2))
                            If classId > 0 Then
                                ListCellFillSub(e, classIdColor(classId - 1))
                            Else
                                ListCellFillSub(e, Color.White)
                            End If
                        Else
                            ListCellFillSub(e, Color.White)
                        End If

                        If DataGridView1.Item(0, e.RowIndex).Value <> "" Then TopLineDrawSub(e, pen1)
                        If e.ColumnIndex <> DataGridView1.ColumnCount - 1 Then RightLineDrawSub(e, pen1)
                        If e.RowIndex = DataGridView1.Rows.Count - 1 Then BottomLineDrawSub(e, pen1)

                        If DataGridView1.Item(e.ColumnIndex, e.RowIndex).Tag IsNot Nothing Then
                            Dim pos As String = DataGridView1.Item(e.ColumnIndex, e.RowIndex).Tag.ToString.Substring(10, 2)
                            ' Only rows of the selected date are outlined. Each row's position
                            ' code adds its own edges, so together they form one box. Code 01
                            ' (first row) gets top and sides, 02 (middle rows) sides only, 03
                            ' (last row) sides and bottom, and 04 (a one-row block) all four
                            ' edges.
                            If CDate(DataGridView1.Item(e.ColumnIndex, e.RowIndex).Tag.ToString.Substring(0, 10)) = SelDate Then
                                Select Case pos
                                    Case "01"
                                        e.Graphics.DrawLine(pen2, e.CellBounds.Left, e.CellBounds.Y, e.CellBounds.Right, e.CellBounds.Y)
                                        e.Graphics.DrawLine(pen2, e.CellBounds.Left, e.CellBounds.Y, e.CellBounds.Left, e.CellBounds.Bottom - 1)
                                        e.Graphics.DrawLine(pen2, e.CellBounds.Right - 1, e.CellBounds.Y, e.CellBounds.Right - 1, e.CellBounds.Bottom - 1)
                                    Case "02"
                                        e.Graphics.DrawLine(pen2, e.CellBounds.Left, e.CellBounds.Y, e.CellBounds.Left, e.CellBounds.Bottom - 1)
                                        e.Graphics.DrawLine(pen2, e.CellBounds.Right - 1, e.CellBounds.Y, e.CellBounds.Right - 1, e.CellBounds.Bottom - 1)
                                    Case "03"
                                        e.Graphics.DrawLine(pen2, e.CellBounds.Left, e.CellBounds.Y, e.CellBounds.Left, e.CellBounds.Bottom - 1)
                                        e.Graphics.DrawLine(pen2, e.CellBounds.Right - 1, e.CellBounds.Y, e.CellBounds.Right - 1, e.CellBounds.Bottom - 1)
                                        e.Graphics.DrawLine(pen2, e.CellBounds.Left, e.CellBounds.Bottom - 1, e.CellBounds.Right - 1, e.CellBounds.Bottom - 1)
                                    Case "04"
                                        e.Graphics.DrawLine(pen2, e.CellBounds.Left, e.CellBounds.Y, e.CellBounds.Right, e.CellBounds.Y)
                                        e.Graphics.DrawLine(pen2, e.CellBounds.Left, e.CellBounds.Y, e.CellBounds.Left, e.CellBounds.Bottom - 1)
                                        e.Graphics.DrawLine(pen2, e.CellBounds.Right - 1, e.CellBounds.Y, e.CellBounds.Right - 1, e.CellBounds.Bottom - 1)
                                        e.Graphics.DrawLine(pen2, e.CellBounds.Left, e.CellBounds.Bottom - 1, e.CellBounds.Right - 1, e.CellBounds.Bottom - 1)
                                End Select
                            End If
                        End If
                    End If
                End If

                ' Reached only by entry columns; the other branches do the same steps and return
                ' earlier.
                PaintPartSub(e, Not (DataGridViewPaintParts.Background Or DataGridViewPaintParts.Border))
                e.Handled = True
            End If
        Finally
            ' Pens are created for every painted cell, so they are released here whichever branch
            ' returned.
            pen0.Dispose()
            pen1.Dispose()
            pen2.Dispose()
        End Try
    End Sub

    Private Sub ListCellFillSub(e As DataGridViewCellPaintingEventArgs, fillColor As Color)
        Using br As New SolidBrush(fillColor)
            RectangleFillDrawSub(e, br)
        End Using
    End Sub

#Region " TreeView "

    ''' <summary>
    ''' Gated so that expanding the root in Shown does not run the shared expand handling before
    ''' setup ends.
    ''' </summary>
    Private Sub TreeView1_AfterExpand(sender As Object, e As TreeViewEventArgs) Handles TreeView1.AfterExpand
        If LoadSw Then
            frmDataInput.TreeViewAfterExpandSub(TreeView1, e)
        End If
    End Sub

    ''' <summary>
    ''' Handles both user clicks and the initial selection from Shown. It reloads the grid, clears
    ''' the selected day and refreshes the memo, URL, link and info panels for CurNodeKey.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeView1.AfterSelect
        frmDataInput.TreeViewSelectSub(TreeView1, e.Node, Label4)

        CheckBox1.Visible = True

        ' Keeps the scroll position across node changes, as long as the new grid has enough rows.
        FirstRowIdx = DataGridView1.FirstDisplayedScrollingRowIndex
        DataReadAndDispSub()
        ' Drops the previous node's selected day, so no outline or day photos carry over.
        SelDate = Nothing
        PhotoDrawSub(SelDate, CurNodeKey, Panel4, GroupBox4, ToolTip1)

        frmDataInput.MemoDataReadSub(CurNodeKey, CurNodeText, RichTextBox1, GroupBox3)
        MemoLargeBtn.Visible = IIf(RichTextBox1.Text = "", False, True)

        frmDataInput.UrlDataReadSub(CurNodeKey, Panel2, GroupBox1)
        UrlAddHandleSub()

        frmDataInput.fLinkDataReadSub(CurNodeKey, Panel3, GroupBox2)
        fLinkAddHandleSub()

        frmDataInput.GargenInfoEditSub(CurNodeKey, GroupBox5, InfoLabel, Today)
        ' An open memo viewer is closed and reopened so that it shows the newly selected node.
        If frmMemoViewer.Visible Then
            frmMemoViewer.Close()
            MemoViewerOpenSub()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' The year count decides the column count, so the columns are rebuilt before the rows are
    ''' reloaded.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown1.ValueChanged
        If LoadSw Then
            Nensu = Convert.ToInt32(NumericUpDown1.Value)
            SaveRegInfo("ListView", "Nensu", Nensu)
            DGViewCreateSub(DataGridView1)
            FirstRowIdx = DataGridView1.FirstDisplayedScrollingRowIndex
            DataReadAndDispSub()
        End If
    End Sub

    Private Sub BackBtn_Click(sender As Object, e As EventArgs) Handles BackBtn.Click
        topNendo -= 1
        NextBackSub()
    End Sub

    Private Sub NextBtn_Click(sender As Object, e As EventArgs) Handles NextBtn.Click
        topNendo += 1
        NextBackSub()
    End Sub

    Private Sub frmListView_NextBack_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Left
                topNendo -= 1
                NextBackSub()
                e.Handled = True
            Case Keys.Right
                topNendo += 1
                NextBackSub()
                e.Handled = True
            Case Keys.Home
                topNendo = Today.Year
                NextBackSub()
                e.Handled = True
        End Select
    End Sub

    ''' <summary>
    ''' Moves the shared CurDate into topNendo, keeping month and day. It then rebuilds the columns,
    ''' whose year headers depend on topNendo, and reloads the rows.
    ''' </summary>
    Private Sub NextBackSub()
        Dim sbTime As String
        Dim dayCorrection As Integer = 1
        ' dayCorrection is 0 on the first pass, so a date that exists in topNendo is left
        ' unchanged. For CurDate 2024/02/29 and topNendo 2025, 2025/2/29 fails IsDate, CurDate
        ' steps back to 2024/02/28, and 2025/2/28 is accepted.
        Do
            dayCorrection -= 1
            CurDate = CurDate.AddDays(dayCorrection)   '閏年を飛び越える場合 4月31日の場合の補正
            sbTime = CStr(topNendo) & "/" & CurDate.Month & "/" & CurDate.Day
        Loop Until IsDate(sbTime)
        CurDate = CDate(sbTime)

        DGViewCreateSub(DataGridView1)
        FirstRowIdx = DataGridView1.FirstDisplayedScrollingRowIndex
        DataReadAndDispSub()
    End Sub

    ''' <summary>
    ''' CheckState is saved as an integer. When checked, DataReadAndDispSub leaves out days that
    ''' have no entries in any shown year.
    ''' </summary>
    Private Sub CheckBox1_CheckStateChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckStateChanged
        If LoadSw Then
            SaveRegInfo("ListView", "CheckBox1", CInt(CheckBox1.CheckState))
            FirstRowIdx = DataGridView1.FirstDisplayedScrollingRowIndex
            DataReadAndDispSub()
        End If
    End Sub

    ''' <summary>
    ''' Clicking a tagged cell selects its date, and clicking a cell of the same date again clears
    ''' it. All rows are invalidated because the old and new outlines can be anywhere in the grid,
    ''' and then the photos are redrawn.
    ''' </summary>
    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If e.RowIndex <> -1 AndAlso e.ColumnIndex <> -1 Then
            If DataGridView1.Item(e.ColumnIndex, e.RowIndex).Tag IsNot Nothing Then
                Dim sbDate As Date = CDate(DataGridView1.Item(e.ColumnIndex, e.RowIndex).Tag.ToString.Substring(0, 10))
                SelDate = IIf(sbDate = SelDate, Nothing, sbDate)
                For i = 0 To DataGridView1.RowCount - 1
                    DataGridView1.InvalidateRow(i)
                Next
                PhotoDrawSub(SelDate, CurNodeKey, Panel4, GroupBox4, ToolTip1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the grid's fixed look and builds Nensu * 2 + 1 columns: column 0 for the day label,
    ''' then for each year a narrow weekday column (odd index) and a fill-width entry column (even
    ''' index).
    ''' </summary>
    Private Sub DGViewCreateSub(DGView As DataGridView)
        DGView.EnableHeadersVisualStyles = False
        DGView.ColumnHeadersVisible = True
        DGView.RowHeadersVisible = False

        DGView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCellsExceptHeader
        DGView.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        DGView.BorderStyle = BorderStyle.FixedSingle
        DGView.CellBorderStyle = DataGridViewCellBorderStyle.None
        DGView.ScrollBars = ScrollBars.Vertical
        DGView.ShowCellToolTips = False

        DGView.Margin = New Padding(1, 0, 0, 2)
        DGView.Dock = DockStyle.Fill

        DGView.AllowUserToAddRows = False
        DGView.AllowUserToResizeColumns = False
        DGView.AllowUserToResizeRows = False
        DGView.AllowDrop = False
        DGView.SelectionMode = DataGridViewSelectionMode.CellSelect
        DGView.MultiSelect = False
        DGView.ReadOnly = True

        ' Row height and weekday column width are scaled by the DPI factors.
        DGView.RowTemplate.Height = CInt(21 * perDPIY)

        DGView.RowsDefaultCellStyle.Font = New Font(fontName1, fontSize1)
        DGView.BackgroundColor = Color.White

        DGView.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight

        DataGridView1.ColumnCount = Nensu * 2 + 1
        For i = 1 To DataGridView1.ColumnCount - 2 Step 2
            DGView.Columns(i).Width = CInt(25 * perDPIX)
            DGView.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            DGView.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            DGView.Columns(i + 1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            DGView.Columns(i + 1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
        Next

        For i = 0 To DataGridView1.ColumnCount - 1
            DGView.Columns(i).DefaultCellStyle.BackColor = Color.White
            DGView.Columns(i).DefaultCellStyle.SelectionForeColor = Color.Black
            DGView.Columns(i).DefaultCellStyle.WrapMode = DataGridViewTriState.[False]
            ' Weekday columns get no padding, while the date and entry columns get 2 px on the
            ' left.
            DGView.Columns(i).DefaultCellStyle.Padding = If(i Mod 2 = 1, Padding.Empty, New Padding(2, 0, 0, 0))
            DGView.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        For i = 1 To Nensu
            ' Entry column i * 2 is headed with its year. With topNendo 2024 and Nensu 3, columns
            ' 2, 4 and 6 read 2022年, 2023年 and 2024年.
            DataGridView1.Columns(i * 2).HeaderText = CStr(topNendo - (Nensu - i)) & "年"
        Next

        ' データグリッドの選択をクリアする
        DGView.ClearSelection()
    End Sub

    ''' <summary>
    ''' Works in two passes. First it reads each existing day file of each shown year for CurNodeKey
    ''' into keyYY_MM_DD. Then it lays out one block of rows per calendar day and tags the entry
    ''' cells. The MDI menu and toolbar are disabled while it runs.
    ''' </summary>
    Private Sub DataReadAndDispSub()

        ' Index 0 of the first dimension holds the 366 MM/dd keys and indexes 1 to 5 hold each
        ' year slot's joined entries, so ctr + 1 stays in range only while Nensu is at most 5.
        Dim keyYY_MM_DD(5, 365) As String
        Dim Tuki As String
        Dim rowPos As Integer

        frmMDIForm.MenuStrip1.Enabled = False
        frmMDIForm.ToolStrip1.Enabled = False

        DataGridView1.Rows.Clear()

        If CurNodeKey <> "" Then

            ' 2012 is a leap year, so the 366 days from 1 January give every month/day, including
            ' 02/29 at i = 59. In other years that key fails IsDate and is skipped.
            Dim baseDate As Date = CDate("2012/1/1")
            For i = 0 To 365
                keyYY_MM_DD(0, i) = baseDate.AddDays(i).ToString("MM/dd")         'keyYY_MM_DD(0)に配列化
            Next

            For i = 0 To 365
                For ctr = 0 To Nensu - 1 'DB access for Near 5 years
                    Dim pD As String = (topNendo + ctr - (Nensu - 1)) & "/" & keyYY_MM_DD(0, i)
                    If IsDate(pD) Then
                        ' Only days whose yyyyMM\yyyyMMdd.dat file exists under MyGardenPath are
                        ' read. A missing day leaves the slot Nothing, which the layout pass
                        ' treats as empty.
                        Dim diaryFullPath As String = MyGardenPath & "\" & CDate(pD).ToString("yyyyMM") & "\" & CDate(pD).ToString("yyyyMMdd") & ".dat"
                        If File.Exists(diaryFullPath) Then
                            Dim srcSakumotuString As String()
                            srcSakumotuString = DiaryReadEngineFunc(CDate(pD), "作物", {CurNodeKey})
                            If srcSakumotuString IsNot Nothing Then
                                ' A day's entries are joined with vbCr here and split again in the
                                ' layout pass; each entry is itself tab-separated.
                                keyYY_MM_DD(ctr + 1, i) = String.Join(vbCr, srcSakumotuString)
                            Else
                                keyYY_MM_DD(ctr + 1, i) = ""
                            End If
                        End If
                    End If
                Next
            Next

            ' データの設定
            Dim iPos As Integer = 0
            Tuki = ""
            ' iPos is the first row of the current day's block. Each year writes its entries
            ' downward from there and grows RowCount when needed, so the block ends up as tall as
            ' the year with the most entries.
            For i = 0 To 365
                For ctr = 0 To Nensu - 1 'DB access for Near 5 years
                    Dim pD As String = (topNendo + ctr - (Nensu - 1)) & "/" & keyYY_MM_DD(0, i)
                    If IsDate(pD) Then
                        rowPos = iPos

                        If keyYY_MM_DD(ctr + 1, i) <> "" Then
                            Dim sbSakumotu As String() = keyYY_MM_DD(ctr + 1, i).Split(vbCr)
                            For j = 0 To sbSakumotu.GetUpperBound(0)
                                Dim sbSakuData As String() = sbSakumotu(j).Split(vbTab)
                                If DataGridView1.RowCount <= rowPos Then
                                    DataGridView1.RowCount = rowPos + 1
                                End If
                                ' Field 2 of an entry is the shown text, field 3 its class id, and
                                ' field 4 a date compared with the day.
                                DataGridView1.Item(ctr * 2 + 2, rowPos).Value = sbSakuData(2)
                                ' Entries dated after Today are red and regular weight. Otherwise
                                ' they are black when field 4 is on or after the day, and red bold
                                ' when it is earlier. Regular is the zero style, so Or-ing it
                                ' keeps the default style.
                                If CDate(pD) > Today Then
                                    DataGridView1.Item(ctr * 2 + 2, rowPos).Style.ForeColor = Color.Red
                                    DataGridView1.Item(ctr * 2 + 2, rowPos).Style.SelectionForeColor = Color.Red
                                    DataGridView1.Item(ctr * 2 + 2, rowPos).Style.Font = New Font(DataGridView1.RowsDefaultCellStyle.Font, FontStyle.Regular)
                                Else
                                    If CDate(sbSakuData(4)) >= CDate(pD) Then
                                        DataGridView1.Item(ctr * 2 + 2, rowPos).Style.ForeColor = Color.Black
                                        DataGridView1.Item(ctr * 2 + 2, rowPos).Style.Font = New Font(DataGridView1.RowsDefaultCellStyle.Font, DataGridView1.RowsDefaultCellStyle.Font.Style Or FontStyle.Regular)
                                    Else
                                        DataGridView1.Item(ctr * 2 + 2, rowPos).Style.ForeColor = Color.Red
                                        DataGridView1.Item(ctr * 2 + 2, rowPos).Style.SelectionForeColor = Color.Red
                                        DataGridView1.Item(ctr * 2 + 2, rowPos).Style.Font = New Font(DataGridView1.RowsDefaultCellStyle.Font, DataGridView1.RowsDefaultCellStyle.Font.Style Or FontStyle.Bold)
                                    End If
                                End If
                                ' Holds only the two-digit class id for now; the tagging loop
                                ' below wraps it into the full tag.
                                DataGridView1.Item(ctr * 2 + 2, rowPos).Tag = CInt(sbSakuData(3)).ToString("00")     'classId
                                rowPos += 1
                            Next
                        End If
                    End If
                Next

                ' When CheckBox1 is checked, a day is kept only if some year added rows for it.
                ' When unchecked, every day gets at least one row.
                If Not CBool(CheckBox1.CheckState) OrElse DataGridView1.RowCount > iPos Then
                    If DataGridView1.RowCount <= iPos Then DataGridView1.RowCount = iPos + 1
                    ' Only the block's first row gets a day label, which CellPainting uses to draw
                    ' the day separator.
                    DateEditSub(keyYY_MM_DD(0, i), iPos, Tuki)

                    For ctr = 0 To Nensu - 1
                        Dim pD As String = (topNendo + ctr - (Nensu - 1)) & "/" & keyYY_MM_DD(0, i)
                        If IsDate(pD) Then
                            DataGridView1.Item(ctr * 2 + 1, iPos).Value = CDate(pD).ToString("ddd")
                            ' Sundays are red, Saturdays blue and other days black. A 02/29 row
                            ' keeps an empty weekday cell in non-leap years.
                            DataGridView1.Item(ctr * 2 + 1, iPos).Style.ForeColor = IIf(CDate(pD).DayOfWeek = DayOfWeek.Sunday, Color.Red, IIf(CDate(pD).DayOfWeek = DayOfWeek.Saturday, Color.Blue, Color.Black))
                        End If
                    Next

                    ' Tags every row of the block for each year, not only the rows holding
                    ' entries, so the outline and tooltip cover the whole block. A year whose
                    ' first block row is empty gets no tags.
                    For p = 0 To Nensu - 1 'DB access for Near 5 years
                        For L = iPos To DataGridView1.RowCount - 1
                            Dim pD As String = (topNendo + p - (Nensu - 1)) & "/" & keyYY_MM_DD(0, i)
                            If IsDate(pD) Then
                                If DataGridView1.Item(p * 2 + 2, iPos).Value = "" Then
                                    DataGridView1.Item(p * 2 + 2, L).Tag = Nothing
                                Else
                                    Dim strclassId As String = CStr(IIf(DataGridView1.Item(p * 2 + 2, L).Tag Is Nothing, "00", DataGridView1.Item(p * 2 + 2, L).Tag))            'TagはDisp時に値をセットする idx = 0から
                                    'もしiPos行目に1日分のデータが１行しかなければ
                                    'もしiPos行目から複数行の先頭ならば
                                    'もしiPos行目から複数行の最後ならば・・・つまり下線専用行
                                    'もしiPos行目から複数行の先頭でも最後でもなければ
                                    If iPos = DataGridView1.RowCount - 1 Then
                                        ' RowCount still ends at this block, so a one-row block is
                                        ' 04. Otherwise the first row is 01, the last 03 and the
                                        ' rows between 02. Rows past that year's entries had no
                                        ' class id and get 00, so they stay white. For example, a
                                        ' three-row block for 2024/05/03 with class 07 only on the
                                        ' first row gives 2024/05/030107, 2024/05/030200 and
                                        ' 2024/05/030300.
                                        DataGridView1.Item(p * 2 + 2, L).Tag = CDate(pD).ToString("yyyy/MM/dd") & "04" & strclassId '1行だけ
                                    ElseIf L = iPos Then
                                        DataGridView1.Item(p * 2 + 2, L).Tag = CDate(pD).ToString("yyyy/MM/dd") & "01" & strclassId '複数行の先頭
                                    ElseIf L = DataGridView1.RowCount - 1 Then
                                        DataGridView1.Item(p * 2 + 2, L).Tag = CDate(pD).ToString("yyyy/MM/dd") & "03" & strclassId '複数行の最後（下線専用行）
                                    Else
                                        DataGridView1.Item(p * 2 + 2, L).Tag = CDate(pD).ToString("yyyy/MM/dd") & "02" & strclassId '複数行の先頭 & 最後でもない行
                                    End If
                                End If
                            Else
                                DataGridView1.Item(p * 2 + 2, L).Tag = Nothing
                            End If
                        Next
                    Next
                End If
                ' The next day's block starts after every row added for this one.
                iPos = DataGridView1.RowCount
            Next
            ' Mono does not widen the date column to the dates filled in above by itself, so it is sized here.
            DataGridView1.AutoResizeColumn(0, DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader)

            ' Restoring the old scroll position can throw when the new grid has fewer rows. The
            ' exception is ignored and the grid keeps its current position.
            Try
                If FirstRowIdx > 0 Then
                    DataGridView1.FirstDisplayedScrollingRowIndex = FirstRowIdx
                End If
            Catch ex As Exception

            End Try

        End If

        frmMDIForm.MenuStrip1.Enabled = True
        frmMDIForm.ToolStrip1.Enabled = True

        DataGridView1.ClearSelection()
        DataGridView1.Focus()
    End Sub

    ''' <summary>
    ''' Writes the first row's day label and shows the month only when it differs from Tuki, the
    ''' last month written. Tuki is passed ByRef and carries from day to day, so 01/31 shows "31 "
    ''' and then 02/01 shows "02/01 ". Tuki starts as "", so the first day shown always includes its
    ''' month.
    ''' </summary>
    Private Sub DateEditSub(YYMM As String, rowPos As Integer, ByRef Tuki As String)

        If YYMM.Substring(0, 2) <> Tuki Then
            DataGridView1.Item(0, rowPos).Value = YYMM & " "
            Tuki = YYMM.Substring(0, 2)
        Else
            DataGridView1.Item(0, rowPos).Value = YYMM.Substring(3) & " "
        End If

    End Sub

    ''' <summary>
    ''' For tagged entry cells, shows a tooltip below the cell for 10 seconds. It has one ○ line
    ''' each for the weather, low and high temperature, comment, seasonal terms and anniversaries of
    ''' the cell's date, followed by the cell text.
    ''' </summary>
    Private Sub DataGridView1_CellMouseEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellMouseEnter
        If e.RowIndex <> -1 Then
            ' A Nothing Tag compares equal to "" here, so only cells tagged by DataReadAndDispSub
            ' get a tooltip.
            If Not DataGridView1.Item(e.ColumnIndex, e.RowIndex).Tag = "" Then
                If e.ColumnIndex <> 1 AndAlso e.ColumnIndex <> 3 AndAlso e.ColumnIndex <> 5 AndAlso e.ColumnIndex <> 7 AndAlso e.ColumnIndex <> 9 Then
                    Dim SSN As String = SekkiZasetuGetFunc(CDate(DataGridView1.Item(e.ColumnIndex, e.RowIndex).Tag.ToString.Substring(0, 10)))
                    Dim KNB As String = kinenFileReadEnginefunction(CDate(DataGridView1.Item(e.ColumnIndex, e.RowIndex).Tag.ToString.Substring(0, 10)))

                    Dim wthr As New Weather(weatherFile, splWeatherImageFolder)
                    wthr.weatherDataRead(CDate(DataGridView1.Item(e.ColumnIndex, e.RowIndex).Tag.ToString.Substring(0, 10)))
                    Dim imgIdx As Integer = wthr.WeatherMarkIdxPro
                    Dim Kion As New KionInfo(KionFile)
                    Kion.KionDataRead(CDate(DataGridView1.Item(e.ColumnIndex, e.RowIndex).Tag.ToString.Substring(0, 10)))
                    Dim KionL As String = Kion.KionLStrLink
                    Dim KionH As String = Kion.KionHStrLink
                    Dim Comment As String = Kion.CommentLink

                    Dim msg As String = ""
                    ' A mark index of 0 means no weather; index n reads splWeatherText(n - 1).
                    If imgIdx > 0 Then
                        ' Each part is put on a new line only when msg already holds text.
                        msg = IIf(msg = "", "", msg & vbCrLf) & "○空模様：" & splWeatherText(imgIdx - 1)
                    End If
                    If KionL <> "" Then msg = IIf(msg = "", "", msg & vbCrLf) & "○最低気温：" & KionL & "℃"
                    If KionH <> "" Then msg = IIf(msg = "", "", msg & vbCrLf) & "○最高気温：" & KionH & "℃"
                    If Comment <> "" Then msg = IIf(msg = "", "", msg & vbCrLf) & "○コメント：" & Comment
                    If SSN <> "" Then msg = IIf(msg = "", "", msg & vbCrLf) & "○二十節季＆雑節：" & SSN
                    If KNB <> "" Then msg = IIf(msg = "", "", msg & vbCrLf) & "○記念日：" & KNB

                    If DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value <> "" Then
                        If msg <> "" Then msg = msg & vbCrLf
                        msg = msg & "○" & DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value
                    End If

                    If msg <> "" Then
                        Dim rec As Rectangle = DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
                        Dim pos As Point = New Point(CInt(rec.Location.X + 20 * perDPIX), rec.Location.Y + rec.Height)
                        ToolTip2.IsBalloon = False
                        ToolTip2.ToolTipIcon = ToolTipIcon.Info
                        ' The title is chars 2-9 of the tag, the date without the century, so
                        ' 2024/05/03 gives 24/05/03.
                        ToolTip2.ToolTipTitle = DataGridView1.Item(e.ColumnIndex, e.RowIndex).Tag.ToString.Substring(2, 8)
                        ToolTip2.Show(msg, DataGridView1, pos, 10000)
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub DataGridView1_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellMouseLeave
        ToolTip2.Hide(DataGridView1)
    End Sub

    Private Sub VisibleBtn_Click(sender As Object, e As EventArgs) Handles VisibleBtn.Click
        SpContainer3visibleSub(Me, SplitContainer1, SplitContainer3, VisibleBtn)
    End Sub

    Private Sub MemoLargeBtn_Click(sender As Object, e As EventArgs) Handles MemoLargeBtn.Click
        MemoViewerOpenSub()
    End Sub

    ''' <summary>
    ''' Opens the viewer only when it is not already showing, and hides MemoLargeBtn until the
    ''' viewer's FormClosing handler shows it again. If the parent node's tag is Root, only the node
    ''' key is passed; otherwise the parent tag from char 2 is passed along with the node key.
    ''' </summary>
    Private Sub MemoViewerOpenSub()
        'ビューアを閉じて開いた場合の対策
        If Not frmMemoViewer.Visible Then
            AddHandler frmMemoViewer.FormClosing, AddressOf frmMemoViewer_FormClosing
            MemoLargeBtn.Visible = False
            If CurNodeKey = "" Then
                MemoViewerSub(Me, RichTextBox1, "", "")
            Else
                If NodeSearch(TreeView1, CurNodeKey).Parent.Tag = "Root" Then
                    MemoViewerSub(Me, RichTextBox1, CurNodeKey, "")
                Else
                    MemoViewerSub(Me, RichTextBox1, NodeSearch(TreeView1, CurNodeKey).Parent.Tag.ToString.Substring(2), CurNodeKey)
                End If
            End If
        End If
    End Sub

    Private Sub frmMemoViewer_FormClosing(sender As Object, e As EventArgs)
        MemoLargeBtn.Visible = True
    End Sub

    Private Sub DataGridView1_MouseUp(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseUp
        ' A right-click on a tagged cell fills the menu texts for its date and opens the menu. The
        ' hit test and date are kept in fields for ItemClicked.
        If (e.Button And MouseButtons.Right) = System.Windows.Forms.MouseButtons.Right Then
            Dim hi As DataGridView.HitTestInfo = sender.HitTest(e.X, e.Y)
            htSave = hi
            If hi.Type = DataGridViewHitTestType.Cell AndAlso DataGridView1.Item(hi.ColumnIndex, hi.RowIndex).Tag IsNot Nothing Then
                csSelDate = CDate(DataGridView1.Item(hi.ColumnIndex, hi.RowIndex).Tag.ToString.Substring(0, 10))
                csInput.Text = csSelDate.ToString.Substring(2, 8) & "の" & SakuNameGetFunc(CurNodeKey) & "の入力画面に切り替える"

                Dim workStr As String = Convert.ToString(DataGridView1.Item(hi.ColumnIndex, hi.RowIndex).Value)
                ' The copy item's label shows at most 10 chars of the cell text, followed by
                ' "...".
                If workStr.Length > 10 Then
                    workStr = workStr.Substring(0, 10) & "..."
                End If

                ' The copy target shown in the label is the same date one year later.
                csHukusya.Text = """" & workStr & """ を" & CDate(csSelDate.ToString.Substring(2, 8)).AddYears(1).ToString.Substring(2, 8) & "へ複写する"

                ContextMenuStrip1.Show(CType(sender, Control), New Point(e.X, e.Y))
            End If
        End If
    End Sub

    ''' <summary>
    ''' csInput sets the shared CurDate to the right-clicked date and opens view 0. csHukusya asks
    ''' for confirmation, adds the cell's text with its class id one year after that date, and
    ''' reloads while keeping the scroll position.
    ''' </summary>
    Private Sub ContextMenuStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ContextMenuStrip1.ItemClicked
        Select Case e.ClickedItem.Name
            Case "csInput"
                CurDate = csSelDate
                frmMDIForm.ViewOpenSub(0)
            Case "csHukusya"
                ContextMenuStrip1.Close()
                If MsgBox("複写していいですか？", vbYesNo + vbQuestion + MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX") = MsgBoxResult.Yes Then
                    Dim workStr As String = Convert.ToString(DataGridView1.Item(htSave.ColumnIndex, htSave.RowIndex).Value)
                    Dim classId As String = DataGridView1.Item(htSave.ColumnIndex, htSave.RowIndex).Tag.ToString.Substring(12, 2)
                    DiaryAddSub(CurNodeKey, csSelDate.AddYears(1), workStr, CInt(classId))
                    FirstRowIdx = DataGridView1.FirstDisplayedScrollingRowIndex
                    DataReadAndDispSub()
                End If
            Case "csCancel"
                Return
        End Select
    End Sub

End Class
