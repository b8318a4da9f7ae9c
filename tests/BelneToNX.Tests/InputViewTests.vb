Imports System.Threading
Imports BelneTo.NX

''' <summary>
''' The input view (frmDataInput): an entry typed, moved by drag, pasted and undone, each through
''' the module calls the view's handlers make, checked in the diary files and in the day grids.
''' </summary>
Public Class InputViewTests
    Public Sub New()
        TestEnv.Init()
    End Sub

    ' Rows "key⇥number⇥text⇥class" of a diary file (UTF-8, every byte XOR &HFF); the date field is left out.
    Private Shared Function Diary(d As Date) As String()
        Dim file As String = IO.Path.Combine(MyGardenPath, d.ToString("yyyyMM"), d.ToString("yyyyMMdd") & ".dat")
        If Not IO.File.Exists(file) Then Return New String() {}
        Dim b As Byte() = IO.File.ReadAllBytes(file)
        For i As Integer = 0 To b.Length - 1
            b(i) = b(i) Xor CByte(&HFF)
        Next
        Return Text.Encoding.UTF8.GetString(b).Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries).
            Select(Function(s) String.Join(vbTab, s.Split(CChar(vbTab)).Take(4))).ToArray()
    End Function

    <Fact>
    Public Sub EntryTypedMovedPastedAndUndone()
        ' The clipboard needs a single-threaded apartment, as on the program's UI thread.
        Dim failure As Exception = Nothing
        Dim t As New Thread(Sub()
                                Try
                                    Run()
                                Catch ex As Exception
                                    failure = ex
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        t.Join()
        If failure IsNot Nothing Then Throw New Exception(failure.ToString)
    End Sub

    Private Sub Run()
        Dim f As frmDataInput = BelneTo.NX.My.MyProject.Forms.frmDataInput
        CurNodeKey = "00002"                                ' なす (crop XML seeded by the start-up)
        CurDate = New Date(2031, 6, 15)
        f.CalenTitleEditSub()
        Dim d1 As New Date(2031, 6, 3), d2 As New Date(2031, 6, 10)
        Dim i1 As Integer = (d1 - CDate(yyyymmdd(1, 0))).Days, i2 As Integer = (d2 - CDate(yyyymmdd(1, 0))).Days
        Assert.Equal("DGView2_" & i1.ToString("00"), f.DGView2(i1).Name)
        Dim undo0 As Integer = UndoCtr

        ' Typed (Enter in the input box): two new entries on the add row, then a change of the second.
        CellEndEditSub(d1, 0, "", "種まき")
        CellEndEditSub(d1, 1, "", "水やり")
        CellEndEditSub(d1, 1, "水やり", "追肥")
        Assert.Equal({"00002" & vbTab & "0" & vbTab & "種まき" & vbTab & "0", "00002" & vbTab & "1" & vbTab & "追肥" & vbTab & "0"}, Diary(d1))
        f.CalendarEditSub()
        Assert.Equal("追肥", f.DGView2(i1)(0, 1).Value)
        Assert.Equal(3, f.DGView2(i1).RowCount)         ' two entries and the add row
        Assert.True(f.UndoBtn.Enabled)

        ' Moved: row 0 of d1 dropped on d2 (what doDragStartSub leaves for a press on that row).
        dragDGView = f.DGView2(i1) : dragDGVIndex = i1 : dragRowIndex = 0 : dragDate = d1
        dragText = "*" & vbTab & "種まき" & vbTab & "0"
        Assert.True(doDrop1(f.DGView2(i2), i2))
        DragDataDeleteSub(f.DGView2(i2), i2)
        Assert.Equal({"00002" & vbTab & "0" & vbTab & "追肥" & vbTab & "0"}, Diary(d1))
        Assert.Equal({"00002" & vbTab & "0" & vbTab & "種まき" & vbTab & "0"}, Diary(d2))

        ' Pasted: copy of d2's row 0, pasted on d1's add row (-1), saved for undo as the menu does.
        csCopySub(d2, 0)
        PreUndoDataSaveSub(TTabs.iTDIARY, d1, Nothing)
        csPasteSub(d1, -1)
        UndoDataSaveSub(TTabs.iTDIARY, d1, Nothing)
        Assert.Equal({"00002" & vbTab & "0" & vbTab & "追肥" & vbTab & "0", "00002" & vbTab & "1" & vbTab & "種まき" & vbTab & "0"}, Diary(d1))
        Assert.Equal(undo0 + 5, UndoCtr)

        ' Undone: the paste, then the move; the grids are redrawn by the undo itself.
        doUndoSub()
        Assert.Equal({"00002" & vbTab & "0" & vbTab & "追肥" & vbTab & "0"}, Diary(d1))
        doUndoSub()
        Assert.Equal({"00002" & vbTab & "0" & vbTab & "種まき" & vbTab & "0", "00002" & vbTab & "1" & vbTab & "追肥" & vbTab & "0"}, Diary(d1))
        Assert.Empty(Diary(d2))
        Assert.Equal("種まき", f.DGView2(i1)(0, 0).Value)
        Assert.Equal(1, f.DGView2(i2).RowCount)
        Assert.True(f.RedoBtn.Enabled)

        ' Redone: the move again.
        doRedoSub()
        Assert.Equal({"00002" & vbTab & "0" & vbTab & "種まき" & vbTab & "0"}, Diary(d2))

        ' A new edit after an undo ends the history, so the undone paste can't be redone over it.
        doUndoSub()
        CellEndEditSub(d1, 2, "", "収穫")
        Assert.False(f.RedoBtn.Enabled)
    End Sub
End Class
