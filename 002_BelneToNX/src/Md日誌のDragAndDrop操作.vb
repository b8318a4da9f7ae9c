' Drag-and-drop of crop entries between diary grids. doDragStartSub, on mouse press, records the
' source grid, row and date and builds a drag rectangle and a tab-separated payload. doDragMoveSub
' starts DoDragDrop once the pointer leaves that rectangle. doDragOverSub chooses the effect.
' doDrop1 adds the entry on the target date, and DragDataDeleteSub removes the source row when the
' drag is a move. All steps share the module-level drag fields, so for one drag they depend on
' running in that order.
Option Explicit On

Module Md日誌のDragAndDrop操作

    Friend dragDGView As DataGridView                   ' ドラッグ元のデータグリッドビュー
    Friend dragBox As Rectangle                         ' ドラッグする項目の矩形範囲
    Friend dragDGVIndex As Integer                      ' ドラッグ元のデータグリッドビュー・インデックス
    Friend dragRowIndex As Integer                      ' ドラッグ元の行インデックス
    Friend dragDate As Date                             ' ドラッグ元の日付
    Friend dragText As String                           ' ドラッグ元の作物名称データ
    '------------------------------------------------------------------------------------------
    ' ドラッグする項目の矩形範囲を設定し、引っ張る文字列を入手する
    '------------------------------------------------------------------------------------------
    Friend Sub doDragStartSub(ByVal DGView As DataGridView, ByVal e As System.Windows.Forms.MouseEventArgs)

        '------------------------------------------------------------------------------------------
        '   前処理（初期化）
        '------------------------------------------------------------------------------------------
        Dim gIdx As Integer = CInt(IIf(DGView.Name.Substring(0, 7) = "DGView1", 0, 1))

        ' エラー回避変数設定
        dragDGView = DGView                     ' ドラッグ元のデータグリッドビュー
        ' The last two characters of the grid name are read as the date index; a name ending in
        ' "07" gives 7.
        dragDGVIndex = CInt(Right(DGView.Name, 2))  ' ドラッグ元のデータグリッドビュー・インデックス
        ' HitTest gives -1 when the press is not on a row, which leaves the drag fields cleared.
        dragRowIndex = DGView.HitTest(e.X, e.Y).RowIndex            ' ドラッグ元の行インデックス
        ' The fields are cleared first, so a press that finds no matching record leaves an empty
        ' rectangle, and doDragMoveSub never starts a drag.
        dragBox = Rectangle.Empty               ' ドラッグする項目の矩形範囲
        dragText = ""                           ' ドラッグ元の作物名称データ
        dragDate = Date.MinValue                ' ドラッグ元の日付

        ' ドラッグする項目の矩形範囲を設定
        If dragRowIndex <> -1 AndAlso dragDGView.Item(0, dragRowIndex).Value <> "" Then
            Dim ary1() As String = DiaryReadEngineFunc(CDate(yyyymmdd(gIdx, dragDGVIndex)), "作物", {CurNodeKey})
            If ary1 Is Nothing Then Return

            For n1 As Integer = 0 To ary1.GetUpperBound(0)
                Dim ary2() As String = Split(ary1(n1), vbTab)
                If CInt(ary2(1)) = dragRowIndex Then        ' rowIndexの一致する行
                    Dim DragSize As Size = SystemInformation.DragSize
                    ' ドラッグする項目の矩形範囲を生成
                    dragBox = New Rectangle(New Point(CInt(e.X - DragSize.Width / 2), CInt(e.Y - DragSize.Height / 2)), DragSize)
                    ' ドラッグ中の文字列を生成
                    dragText = "*" & vbTab & ary2(2) & vbTab & ary2(3)       ' マーク + 作物 + 区分ラジオボタン
                    dragDate = CDate(yyyymmdd(gIdx, dragDGVIndex))
                    Exit For
                End If
            Next
        End If

    End Sub


    '------------------------------------------------------------------------------------------
    ' ドラッグ開始
    '------------------------------------------------------------------------------------------
    Friend Sub doDragMoveSub(ByVal DGView As DataGridView, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' マウス ボタンが何をおしていているか調べる
        If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
            ' An empty rectangle means the press found no entry, so no drag starts.
            If dragBox <> Rectangle.Empty And Not dragBox.Contains(e.X, e.Y) Then
                ' DoDragDrop blocks until the drag ends.
                DGView.DoDragDrop(dragText, DragDropEffects.All)
            End If
        End If
    End Sub

    '------------------------------------------------------------------------------------------
    '   引っ張り中
    '------------------------------------------------------------------------------------------
    Friend Sub doDragOverSub(ByRef e As System.Windows.Forms.DragEventArgs _
                             , ByRef sender As DataGridView)

        ' Empty text means the press found no entry, so nothing may be dropped.
        If dragText = "" Then                                               'ブランク行へのドロップ
            e.Effect = DragDropEffects.None
            Return
        End If
        If dragText.Substring(0, 2) <> "*" & vbTab Then                            'ブランク行又は年月日行へのドロップ
            e.Effect = DragDropEffects.None
            Return
        End If
        ' Ctrl が押されている場合は Copy
        e.Effect = CType(IIf(CObj(dragDGView) Is sender, DragDropEffects.None, DragDropEffectSet(e)), DragDropEffects)
    End Sub

    '------------------------------------------
    ' キー状態毎のエフェクト設定
    '------------------------------------------
    Private Function DragDropEffectSet(ByRef e As System.Windows.Forms.DragEventArgs) As Integer
        ' In drag events, KeyState bit 8 is the Ctrl key.
        Return CInt(IIf((e.KeyState And 8) = 8, DragDropEffects.Copy, DragDropEffects.Move))
    End Function


    '------------------------------------------------------------------------------------------
    ' ドロップエフェクトにしたがって項目を移動する
    '------------------------------------------------------------------------------------------
    Friend Function doDrop1(ByRef DGView As DataGridView, ByVal dateIdx As Integer) As Boolean
        Dim retBln As Boolean = False

        Dim ary() As String = Split(dragText, vbTab)
        ' The marker check rejects drag text that did not come from doDragStartSub.
        If ary(0) = "*" Then                               'ブランク行又は年月日行へのドロップは除く
            retBln = True

            Dim gIdx As Integer = CInt(IIf(dragDGView.Name.Substring(0, 7) = "DGView1", 0, 1))
            Dim gIdx2 As Integer = CInt(IIf(DGView.Name.Substring(0, 7) = "DGView1", 0, 1))

            ' Undo preparation receives both the source and target dates before the add changes
            ' the diary.
            PreUndoDataSaveSub(CType _
                    (UndoRedoKbn.CropPaste, Integer), _
                    CDate(yyyymmdd(gIdx, dragDGVIndex)), _
                    CDate(yyyymmdd(gIdx2, dateIdx)))

            ' The dropped entry is added as a new row on the target date with its crop text and
            ' sort index. The source row is not touched here.
            Call DiaryAddSub(CurNodeKey, CDate(yyyymmdd(gIdx2, dateIdx)), ary(1), CInt(ary(2)))   ' クラスキー追加
        End If
        ' ドラッグデータを初期化
        dragBox = Rectangle.Empty
        dragText = ""
        Return retBln
    End Function

    ' 日報の行を削除する
    Friend Sub DragDataDeleteSub(ByRef dropDGView As DataGridView, ByVal dateIdx As Integer)

        Dim gIdx As Integer = CInt(IIf(dragDGView.Name.Substring(0, 7) = "DGView1", 0, 1))
        Dim gIdx2 As Integer = CInt(IIf(dropDGView.Name.Substring(0, 7) = "DGView1", 0, 1))
        'Control.ModifierKeys 修飾キーの状態（Alt、CTRL、またはSHIFTキー）を取得
        If (Control.ModifierKeys And Keys.Control) <> Keys.Control Then
            ' The row index recorded at drag start identifies the row to delete on the source
            ' date.
            Call DiaryDeleteSub(CDate(yyyymmdd(gIdx, dragDGVIndex)), CurNodeKey, dragRowIndex)
            '2022/05/14
            Call UndoDataSaveSub(CInt(UndoRedoKbn.CropPaste), CDate(yyyymmdd(gIdx, dragDGVIndex)), CDate(yyyymmdd(gIdx2, dateIdx)))
        Else
            Call UndoDataSaveSub(CInt(UndoRedoKbn.RowMove), CDate(yyyymmdd(gIdx2, dateIdx)), Date.MinValue)
        End If
    End Sub

End Module
