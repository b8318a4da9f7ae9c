' Context-menu support for the diary grids. ContextMenuOpenSub stores the right-clicked grid, row,
' column and date index in module-level fields and enables the menu items. The copy, cut and paste
' routines then move crop entries through the clipboard. Entries copied here carry a "?*%" and tab
' prefix, so paste can tell them apart from text from other applications. Diary reads and writes
' go through DiaryReadEngineFunc, DiaryAddSub, DiaryUpdateSub and DiaryDeleteSub, scoped by
' CurNodeKey.
Option Explicit On
Option Strict On

Module Md日誌のContextMenu操作

    ''' <summary>
    ''' These fields carry the right-click target from ContextMenuOpenSub to the menu item handlers.
    ''' They keep the last opened menu's values until the next open.
    ''' </summary>
    Friend csDGView As DataGridView     '右クリックメニュー実行中のデータグリッドビュー
    Friend csDGViewIdx As Integer       '      〃             のインデックス
    Friend csRowIdx As Integer          '      〃             の行インデックス
    Friend csColIdx As Integer          '      〃             の列インデックス
    Friend csDateIdx As Integer         '      〃             の日付インデックス
    Friend csBackColorSave As Color     'クリップボードからの貼り付け行に表示する色を保存する

    Friend csOpenFlag As Boolean        ' 初めてコンテキスト・メニューを開く時は「True」、１フレーム以内は「False」(イベント処理)


    '
    '   下記の２つの呼出し関数（ContextMenuOpenSub と ContextMenuClick）から呼ばれる
    '

    '******************************
    '*** コンテキスト・メニュー ***
    '******************************
    '---------------------------------------
    ' 右クリックメニューの処理をコール
    '---------------------------------------
    Friend Sub ContextMenuOpenSub(ByRef CMenu As ContextMenuStrip, _
                                  ByRef csDelete As ToolStripMenuItem, _
                                  ByRef csCopy As ToolStripMenuItem, _
                                  ByRef csCut As ToolStripMenuItem, _
                                  ByRef csPaste As ToolStripMenuItem, _
                                  ByRef csClass As ToolStripMenuItem, _
                                  ByRef DateIdx As Integer, _
                                  ByVal sender As DataGridView, _
                                  ByVal e As MouseEventArgs)

        Dim hti As DataGridView.HitTestInfo = sender.HitTest(e.X, e.Y)

        ' Only a cell or empty grid space opens the menu; clicks on headers and other parts do
        ' nothing.
        If hti.Type = DataGridViewHitTestType.Cell Or hti.Type = DataGridViewHitTestType.None Then
            csDGView = sender
            csDateIdx = DateIdx
            If hti.Type = DataGridViewHitTestType.Cell Then
                csRowIdx = hti.RowIndex
                csColIdx = hti.ColumnIndex
                Dim str1 As String = CStr(sender.Item(csColIdx, csRowIdx).Value)      '属性取得
                ' CStr of a Nothing value compares equal to "", so both an empty cell and an unset
                ' cell disable delete, copy, cut and class.
                csDelete.Enabled = CBool(IIf(str1 = "", False, True))
                csCopy.Enabled = csDelete.Enabled
                csCut.Enabled = csDelete.Enabled
                csClass.Enabled = CBool(IIf(str1 = "", False, True))
            Else                                            ' ＊＊＊＊＊ 日報の行が無い日付の右クリックエリア ＊＊＊＊＊
                ' Row and column -1 mark a click on empty space; csPasteSub treats row -1 as an
                ' add rather than an update.
                csRowIdx = -1
                csColIdx = -1
                csDelete.Enabled = False
                csCopy.Enabled = False
                csCut.Enabled = False
                csClass.Enabled = False
            End If
            ' Paste depends only on clipboard content, so it can be enabled even on empty space.
            csPaste.Enabled = ClipboardPresentCheck()
            CMenu.Show(sender, e.X, e.Y)
        End If

    End Sub

    '----------------------------------
    '   コピー
    '----------------------------------
    Friend Sub csCopySub(ByVal Hizuke As Date, ByVal rowIdx As Integer)

        ' Clearing first leaves the clipboard empty if no record matches the row index.
        Clipboard.SetDataObject("", False)                      'クリップボードクリア
        Dim ary1() As String = DiaryReadEngineFunc(Hizuke, "作物", {CurNodeKey})
        If ary1 Is Nothing Then Return

        For n1 As Integer = 0 To ary1.GetUpperBound(0)
            Dim ary2() As String = Split(ary1(n1), vbTab)
            ' Field 1 of each tab-separated record is the row index. Fields 2 and 3 are the crop
            ' text and sort index, which become the payload after the marker.
            If CInt(ary2(1)) = rowIdx Then
                Clipboard.SetDataObject("?*%" & vbTab & ary2(2) & vbTab & ary2(3), False)
                Return
            End If
        Next
    End Sub

    '----------------------------------
    '   切り取り
    '----------------------------------
    Friend Sub csCutSub(ByVal Hizuke As Date, ByVal NodeKey As String, ByVal rowIdx As Integer)
        ' Copying runs first because it reads the row from diary data that the delete then
        ' removes.
        csCopySub(Hizuke, rowIdx)                      'コピー
        Call DiaryDeleteSub(Hizuke, NodeKey, rowIdx)   'データ切り取り
    End Sub

    '----------------------------------
    '   貼り付け（自アプリ、他アプリ両用）
    '----------------------------------
    Friend Sub csPasteSub(ByVal Hizuke As Date, ByVal rowIdx As Integer)
        Dim retStr As String = ClipboardGetText()
        If retStr = "" Then Exit Sub

        ' Four characters cover the three-character marker plus its tab.
        If retStr.Length >= 4 AndAlso retStr.Substring(0, 4) = "?*%" & vbTab Then
            '自アプリ・クリップボード（キー有り）
            Dim str As String() = Split(retStr, vbTab)
            ' Padding to three elements avoids an index error when the payload lacks a sort index.
            ' The new element is Nothing, which equals "" and becomes "0".
            ReDim Preserve str(2)
            If str(2) = "" Then str(2) = "0"

            If rowIdx = -1 Then
                ' Row -1 adds a new entry on the date; otherwise the crop text (column 3) and sort
                ' index (column 4) of the existing row are updated in place.
                Call DiaryAddSub(CurNodeKey, Hizuke, str(1), CInt(str(2)))   ' クラスキー追加
            Else
                Call DiaryUpdateSub(Hizuke, rowIdx, 3, str(1))         ' 作物の更新
                Call DiaryUpdateSub(Hizuke, rowIdx, 4, str(2))         ' sort Idx の更新
            End If
        Else
            '外部アプリの場合
            Dim str As String = retStr.Replace(vbTab, "").Replace(vbCrLf, "").Replace(vbCr, "").Replace(vbLf, "")
            If rowIdx = -1 Then
                Call DiaryAddSub(CurNodeKey, Hizuke, str, 0)   ' クラスキー追加
            Else
                Call DiaryUpdateSub(Hizuke, rowIdx, 3, str)         ' 作物の更新
                Call DiaryUpdateSub(Hizuke, rowIdx, 4, "0")         ' sort Idx の更新
            End If
        End If
    End Sub

End Module
