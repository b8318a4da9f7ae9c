' Builds and maintains a class-colour submenu of six colour items, then reset, a separator and
' cancel, all held in module fields. Each colour item is labelled from the shared classIdColor and
' classIdText arrays and carries a solid swatch image. The create routine must run before the
' open, close and dispose routines, which dereference those fields. Every colour label starts with
' a two-character prefix, two spaces by default. Opening the dropdown swaps that prefix for a
' check mark on the current class, and closing restores the spaces; both cut the first two
' characters off the existing text.
Option Strict On
Option Explicit On
Module Mdクラスカラー
    '2017.07.20追加
    Public WithEvents csClass00 As ToolStripMenuItem
    Public WithEvents csClass01 As ToolStripMenuItem
    Public WithEvents csClass02 As ToolStripMenuItem
    Public WithEvents csClass03 As ToolStripMenuItem
    Public WithEvents csClass04 As ToolStripMenuItem
    Public WithEvents csClass05 As ToolStripMenuItem
    Public WithEvents csClass06 As ToolStripMenuItem
    ''' <summary>
    ''' Declared without WithEvents, so no Handles clause can bind to the separator.
    ''' </summary>
    Public csClass07 As ToolStripSeparator
    Public WithEvents csClass08 As ToolStripMenuItem

    Public Sub ClassContextMenuCreateSub(ByRef cMenu As ToolStripMenuItem)
        'クラスカラーのメニューを作る
        '2017.07.20追加
        '関連：Sub ClassContextMenuDisposeSub()
        csClass00 = New ToolStripMenuItem
        csClass01 = New ToolStripMenuItem
        csClass02 = New ToolStripMenuItem
        csClass03 = New ToolStripMenuItem
        csClass04 = New ToolStripMenuItem
        csClass05 = New ToolStripMenuItem
        csClass06 = New ToolStripMenuItem
        csClass07 = New ToolStripSeparator
        csClass08 = New ToolStripMenuItem

        csClass00.Name = "csClass00"
        csClass00.AutoSize = False
        csClass00.Size = New Size(172, 17)
        ' The label is the colour name plus the class text in full-width brackets when one is set;
        ' for example, Red with text 重要 gives "  Red（重要）". IIf returns Object, hence CStr under
        ' Option Strict.
        csClass00.Text = ColorNameSetFunction(classIdColor(0)) & CStr(IIf(classIdText(0) = "", "", "（" & classIdText(0) & "）"))
        csClass00.Font = New Font("メイリオ", 9)
        ' Each item gets its own 16x15 swatch. ImageScaling None below keeps it at that pixel size
        ' instead of scaling it to the menu's image size.
        csClass00.Image = JpegCreateFunction(16, 15, classIdColor(0))
        csClass00.ImageScaling = ToolStripItemImageScaling.None

        csClass01.Name = "csClass01"
        csClass01.AutoSize = False
        csClass01.Size = New Size(172, 17)
        csClass01.Text = ColorNameSetFunction(classIdColor(1)) & CStr(IIf(classIdText(1) = "", "", "（" & classIdText(1) & "）"))
        csClass01.Font = New Font("メイリオ", 9)
        csClass01.Image = JpegCreateFunction(16, 15, classIdColor(1))
        csClass01.ImageScaling = ToolStripItemImageScaling.None

        csClass02.Name = "csClass02"
        csClass02.AutoSize = False
        csClass02.Size = New Size(172, 17)
        csClass02.Text = ColorNameSetFunction(classIdColor(2)) & CStr(IIf(classIdText(2) = "", "", "（" & classIdText(2) & "）"))
        csClass02.Font = New Font("メイリオ", 9)
        csClass02.Image = JpegCreateFunction(16, 15, classIdColor(2))
        csClass02.ImageScaling = ToolStripItemImageScaling.None

        csClass03.Name = "csClass03"
        csClass03.AutoSize = False
        csClass03.Size = New Size(172, 17)
        csClass03.Text = ColorNameSetFunction(classIdColor(3)) & CStr(IIf(classIdText(3) = "", "", "（" & classIdText(3) & "）"))
        csClass03.Font = New Font("メイリオ", 9)
        csClass03.Image = JpegCreateFunction(16, 15, classIdColor(3))
        csClass03.ImageScaling = ToolStripItemImageScaling.None

        csClass04.Name = "csClass04"
        csClass04.AutoSize = False
        csClass04.Size = New Size(172, 17)
        csClass04.Text = ColorNameSetFunction(classIdColor(4)) & CStr(IIf(classIdText(4) = "", "", "（" & classIdText(4) & "）"))
        csClass04.Font = New Font("メイリオ", 9)
        csClass04.Image = JpegCreateFunction(16, 15, classIdColor(4))
        csClass04.ImageScaling = ToolStripItemImageScaling.None

        csClass05.Name = "csClass05"
        csClass05.AutoSize = False
        csClass05.Size = New Size(172, 17)
        csClass05.Text = ColorNameSetFunction(classIdColor(5)) & CStr(IIf(classIdText(5) = "", "", "（" & classIdText(5) & "）"))
        csClass05.Font = New Font("メイリオ", 9)
        csClass05.Image = JpegCreateFunction(16, 15, classIdColor(5))
        csClass05.ImageScaling = ToolStripItemImageScaling.None

        csClass06.Name = "csClass06"
        csClass06.AutoSize = False
        csClass06.Size = New Size(172, 20)
        ' The reset and cancel labels also start with two spaces, but the open and close routines
        ' only relabel the six colour items.
        csClass06.Text = "  リセット"
        csClass06.Font = New Font("メイリオ", 9)
        csClass06.Image = My.Resources.消しゴム_16


        csClass08.Name = "csClass07"
        csClass08.AutoSize = False
        csClass08.Size = New Size(172, 20)
        csClass08.Text = "  キャンセル"
        csClass08.Font = New Font("メイリオ", 9)

        ' Items are appended in the array's order, so the menu shows six colours, reset, separator
        ' and cancel; cMenu gains these nine items each time this runs.
        cMenu.DropDownItems.AddRange(New ToolStripItem() {csClass00, csClass01, csClass02, csClass03, csClass04, csClass05, csClass06, csClass07, csClass08})
    End Sub

    Private Function ColorNameSetFunction(ByVal colorData As Color) As String
        'クラスカラー --> 色名か16進数コード
        If colorData.IsKnownColor = True Then
            ' IsKnownColor holds only for colours built from a known colour or its name. An
            ' ARGB-built value takes the hex branch even when it matches one; for example,
            ' FromArgb(255, 128, 0) gives "  #FF8000". Alpha is not shown.
            ColorNameSetFunction = "  " & colorData.ToKnownColor.ToString
        Else
            ColorNameSetFunction = "  " & "#" & colorData.R.ToString("X2") & colorData.G.ToString("X2") & colorData.B.ToString("X2")
        End If
    End Function


    ''' <summary>
    ''' Releases the nine items made by the create routine. Before that routine has run the fields
    ''' are Nothing and the first call throws; afterwards the fields still refer to the disposed
    ''' items.
    ''' </summary>
    Public Sub ClassContextMenuDisposeSub()
        csClass00.Dispose()
        csClass01.Dispose()
        csClass02.Dispose()
        csClass03.Dispose()
        csClass04.Dispose()
        csClass05.Dispose()
        csClass06.Dispose()
        csClass07.Dispose()
        csClass08.Dispose()
    End Sub
    Public Sub ClassDropDownOpeningSub(ByVal Idx As Integer)
        'クラスカラーのメニューマーク処理
        Dim IdxNo As Integer = Idx
        ' Idx is one-based: 1 marks csClass00 and so on up to 6 for csClass05, and any other value
        ' leaves every label unmarked. Substring(2) drops the current prefix, so "  Red" becomes
        ' "ﾚ Red".
        Select Case IdxNo
            Case 1
                csClass00.Text = "ﾚ " & csClass00.Text.Substring(2)
            Case 2
                csClass01.Text = "ﾚ " & csClass01.Text.Substring(2)
            Case 3
                csClass02.Text = "ﾚ " & csClass02.Text.Substring(2)
            Case 4
                csClass03.Text = "ﾚ " & csClass03.Text.Substring(2)
            Case 5
                csClass04.Text = "ﾚ " & csClass04.Text.Substring(2)
            Case 6
                csClass05.Text = "ﾚ " & csClass05.Text.Substring(2)
        End Select
    End Sub
    Public Sub ClassDropDownClosedSub()
        'クラスカラーのメニュークリア
        csClass00.Text = "  " & csClass00.Text.Substring(2)
        csClass01.Text = "  " & csClass01.Text.Substring(2)
        csClass02.Text = "  " & csClass02.Text.Substring(2)
        csClass03.Text = "  " & csClass03.Text.Substring(2)
        csClass04.Text = "  " & csClass04.Text.Substring(2)
        csClass05.Text = "  " & csClass05.Text.Substring(2)
    End Sub
    Public Function JpegCreateFunction(ByVal width As Integer, ByVal height As Integer, ByVal tColor As System.Drawing.Color) As System.Drawing.Bitmap
        '指定された色のbitmapを作る
        Dim bmp As New System.Drawing.Bitmap(width, height)
        Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bmp), br As New SolidBrush(tColor)
            g.FillRectangle(br, New Rectangle(0, 0, width, height))
        End Using
        ' The Using block disposes only the Graphics and the brush; the bitmap passes to the
        ' caller, here becoming a menu item's Image.
        JpegCreateFunction = bmp
    End Function
End Module
