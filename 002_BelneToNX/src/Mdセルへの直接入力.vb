' Handles direct typing into diary grid cells through a floating TextBox on the MDI form.
' InputAreaReadySub builds the hidden box, TextBoxSetSub places it over a cell, and
' TabCrlfDeleteSub flattens the typed text. CellEndEditSub then turns the old and new text into an
' update, add or delete, wrapped in undo snapshots.
Option Strict Off
Option Explicit On
Module Mdセルへの直接入力
    Public oldCellText As String
    Public QueryContinueDragFlag As Boolean = False    'ドラッグ中を表すフラグ
    ''' <summary>
    ''' TBox is ByRef, so the caller's variable receives the new hidden box; its height scales with
    ''' perDPIY, e.g. 1.5 gives 105.
    ''' </summary>
    Public Sub InputAreaReadySub(ByRef TBox As System.Windows.Forms.TextBox)
        TBox = New System.Windows.Forms.TextBox
        TBox.Parent = frmMDIForm
        TBox.Multiline = True
        TBox.AcceptsReturn = False
        TBox.AcceptsTab = True
        TBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TBox.ImeMode = Windows.Forms.ImeMode.Hiragana
        TBox.BackColor = Color.LightYellow
        TBox.Height = 70 * perDPIY
        TBox.Font = New System.Drawing.Font(fontName1, fontSize1, FontStyle.Regular)
        TBox.Visible = False
    End Sub

    Public Function TabCrlfDeleteSub(ByVal TBox As System.Windows.Forms.TextBox) As String
        Dim sTemp As String
        sTemp = Trim(TBox.Text)
        ' Trim strips only outer spaces; this then removes every tab and line break of any style,
        ' so " a" & vbCrLf & "b" & vbTab becomes "ab".
        Dim re As New System.Text.RegularExpressions.Regex("\t|\r\n|\r|\n")

        sTemp = re.Replace(sTemp, "")

        TabCrlfDeleteSub = sTemp

    End Function
    Public Sub CellEndEditSub(ByVal Hizuke As Date, ByVal RowIdx As Integer, ByVal oldText As String, ByVal newText As String)
        ' Both texts empty does nothing; otherwise the undo state is saved before and after the
        ' change.
        If newText <> "" Then
            ' The format and CDate round-trip drops the time, keying the diary by day.
            PreUndoDataSaveSub(TTabs.iTDIARY, CDate(Hizuke.ToString("yyyy/MM/dd")), Nothing)
            If oldText <> "" Then
                DiaryUpdateSub(CDate(Hizuke.ToString("yyyy/MM/dd")), RowIdx, 3, newText)
            Else     'セルが空欄から入力へ（追加）
                DiaryAddSub(CurNodeKey, CDate(Hizuke.ToString("yyyy/MM/dd")), newText, 0)
            End If
            'データに変更があった場合のみ、Undo場データを保存する
            UndoDataSaveSub(TTabs.iTDIARY, CDate(Hizuke.ToString("yyyy/MM/dd")), Nothing)

        Else
            If oldText <> "" Then
                PreUndoDataSaveSub(TTabs.iTDIARY, CDate(Hizuke.ToString("yyyy/MM/dd")), Nothing)
                DiaryDeleteSub(Hizuke, CurNodeKey, RowIdx)
                'データに変更があった場合のみ、Undo場データを保存する
                UndoDataSaveSub(TTabs.iTDIARY, CDate(Hizuke.ToString("yyyy/MM/dd")), Nothing)
            End If
        End If
    End Sub


    Public Sub TextBoxSetSub(ByRef DGView As System.Windows.Forms.DataGridView, ByVal Col As Integer, ByVal Row As Integer, ByRef tBox As System.Windows.Forms.TextBox)
        Dim rect As System.Drawing.Rectangle
        Dim pe As System.Drawing.Point

        rect = DGView.GetCellDisplayRectangle(Col, Row, True)
        pe = DGView.PointToScreen(New System.Drawing.Point(rect.X, rect.Y))
        ' The cell's screen corner is mapped into the MDI form's client space, because the box's
        ' parent is that form.
        tBox.Location = New System.Drawing.Point(frmMDIForm.PointToClient(pe).X - 1, frmMDIForm.PointToClient(pe).Y - 1)

        ' Width follows the current cell rather than Col and Row, e.g. 100 becomes 120.
        tBox.Width = DGView.CurrentCell.Size.Width * 1.2

    End Sub

End Module
