Imports System.Reflection
Imports BelneTo.NX

''' <summary>
''' The list, schedule and summary views with diary entries made through the program's own diary
''' calls, the schedule view's drag of an entry, and the list view's Excel output.
''' </summary>
Public Class ViewJobTests
    Public Sub New()
        TestEnv.Init()
    End Sub

    ' The values of column col (all columns when -1) of a grid.
    Private Shared Function Values(g As DataGridView, Optional col As Integer = -1) As Object()
        Return g.Rows.Cast(Of DataGridViewRow).SelectMany(Function(r) r.Cells.Cast(Of DataGridViewCell).Where(Function(c) col < 0 OrElse c.ColumnIndex = col)).Select(Function(c) c.Value).ToArray()
    End Function

    <Fact>
    Public Sub ListViewShowsAnEntryOfTheSelectedCrop()
        DiaryAddSub("00003", Today, "リスト確認", 0)
        CurNodeKey = "00003" : CurDate = Today
        Mdi.Show()
        Mdi.ViewOpenSub(2)
        Assert.Contains("リスト確認", Values(BelneTo.NX.My.MyProject.Forms.frmListView.DataGridView1))
    End Sub

    <Fact>
    Public Sub ScheduleViewMovesAnEntryByDrag()
        DiaryAddSub("00002", Today.AddDays(1), "ドラッグ確認", 0)
        Mdi.Show()
        Mdi.ViewOpenSub(3)
        ' Columns: three past bins, then one per day from today, so today + 1 is column 4.
        Dim g As DataGridView = BelneTo.NX.My.MyProject.Forms.frmScheduleView.DataGridView1
        Dim row As Integer = Array.IndexOf(Values(g, 4), "○ドラッグ確認")
        Dim src As Rectangle = g.GetCellDisplayRectangle(4, row, False), dst As Rectangle = g.GetCellDisplayRectangle(5, row, False)
        ' Pressed on the entry, dropped on the next day of the same crop: added there, deleted here.
        Raise(g, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, src.X + 5, src.Y + 5, 0))
        Dim p As Point = g.PointToScreen(New Point(dst.X + 5, dst.Y + 5))
        Raise(g, "OnDragDrop", New DragEventArgs(New DataObject(""), 0, p.X, p.Y, DragDropEffects.Move, DragDropEffects.Move))
        Assert.Null(DiaryReadEngineFunc(Today.AddDays(1), "作物", {"00002"}))
        Assert.Contains("00002" & vbTab & "0" & vbTab & "ドラッグ確認", DiaryReadEngineFunc(Today.AddDays(2), "作物", {"00002"})(0))
        Assert.Contains("○ドラッグ確認", Values(g, 5))
    End Sub

    <Fact>
    Public Sub ScheduleViewSelectsAnEntryOfAPastBinAndOfTheLaterColumn()
        ' Planned today for days after next month's start, which the view then shows first.
        Dim past As Date = Today.AddMonths(1).AddDays(-3), later As Date = Today.AddDays(40)
        DiaryAddSub("00002", past, "経過確認", 0)
        DiaryAddSub("00002", later, "以降確認", 0)
        Mdi.Show()
        Mdi.ViewOpenSub(3)
        Dim f As frmScheduleView = BelneTo.NX.My.MyProject.Forms.frmScheduleView
        f.goNextBackSub(30)
        Dim g As DataGridView = f.DataGridView1
        Dim selDate As FieldInfo = GetType(frmScheduleView).GetField("SelDate", BindingFlags.Instance Or BindingFlags.NonPublic)
        ' The bin of one to seven days back and the later column show "●MM/dd text" and "■MM/dd text".
        For Each c In {(2, "経過確認", past), (g.ColumnCount - 1, "以降確認", later)}
            Dim row As Integer = Array.FindIndex(Values(g, c.Item1), Function(v) CStr(v).EndsWith(c.Item2))
            Raise(g, "OnCellClick", New DataGridViewCellEventArgs(c.Item1, row))
            Assert.Equal(c.Item3, selDate.GetValue(f))
        Next
    End Sub

    <Fact>
    Public Sub SummaryViewShowsAnEntryUnderItsCrop()
        DiaryAddSub("00003", Today.AddDays(3), "サマリー確認", 0)
        Mdi.Show()
        Mdi.ViewOpenSub(6)
        Dim g As DataGridView = BelneTo.NX.My.MyProject.Forms.frmSummaryView.DataGridView1
        ' The crop's row holds the dates, the rows below it the entries.
        Dim i As Integer = Array.IndexOf(Values(g), "○サマリー確認")
        Assert.True(i >= 0)
        Assert.Equal("きゅうり", g.Rows(i \ g.ColumnCount - 1).HeaderCell.Value)
    End Sub

    <Fact>
    Public Sub SummaryViewShowsEveryEntryOfItsLastColumn()
        ' Two entries a day on as many days as the view has columns (10), two years on.
        Dim first As Date = Today.AddYears(2)
        For i As Integer = 0 To 9
            DiaryAddSub("00002", first.AddDays(i), "一件目" & i, 0)
            DiaryAddSub("00002", first.AddDays(i), "二件目" & i, 0)
        Next
        Mdi.Show()
        Mdi.ViewOpenSub(6)
        Dim f As frmSummaryView = BelneTo.NX.My.MyProject.Forms.frmSummaryView
        f.goNextBackSub(4)
        f.goNextBackSub(4)
        Assert.Contains("○一件目9", Values(f.DataGridView1))
        Assert.Contains("○二件目9", Values(f.DataGridView1))
    End Sub

    <Fact>
    Public Sub ExcelOutputOfTheListViewHoldsAnEntry()
        Dim file As String = IO.Path.GetTempPath() & "徒然MyGarden.xls"
        IO.File.Delete(file)
        DiaryAddSub("00003", Today, "エクセル確認", 0)
        CurNodeKey = "00003" : CurDate = Today
        Mdi.Show()
        Mdi.ViewOpenSub(2)
        Raise(Mdi.ToolStrip1, "OnItemClicked", New ToolStripItemClickedEventArgs(Mdi.tsExcel))
        Dim text As String = IO.File.ReadAllText(file)
        Assert.StartsWith("【　リストビュー　】", text.TrimStart(ChrW(&HFEFF)))
        Assert.Contains("エクセル確認", text)
    End Sub
End Class
