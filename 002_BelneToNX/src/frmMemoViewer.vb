' A read-only memo viewer window. The caller sets BunruiKeyLink, SakuKeyLink and RtfLink, then
' shows the form. Load restores the saved size and position, builds the title from the keys, and
' copies the memo text. Shown clears the selection and sets the shared MemoWinVisible flag. The
' close button sets MemoWinVisible and MemoWinPowerCloseFlag before closing, and FormClosing saves
' the window geometry.
Imports BelneTo.NX.frmMDIForm
Public Class frmMemoViewer

    ''' <summary>
    ''' An unset key is Nothing, and in VB Nothing = "" is True, so a key that was never set counts
    ''' as empty in Load.
    ''' </summary>
    Private BunruiKey As String
    Private SakuKey As String                                                                             '作物KEY＝""の時カテゴリ名のみ表示
    Private RTBSave As RichTextBox

    '==========================================================ビューアーとしては同一（画面毎）

    Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean                'フォーカスを得ない　MDI配下の子ウィンドウ
        Get
            ' Returning True lets the window appear without taking activation from the window that
            ' is currently active.
            Return True
        End Get
    End Property

    ''' <summary>
    ''' These write-only setters are read only in Load, so they must be set before the form is first
    ''' shown.
    ''' </summary>
    Public WriteOnly Property BunruiKeyLink As String                                                     'カテゴリKEY
        Set(value As String)
            BunruiKey = value
        End Set
    End Property

    Public WriteOnly Property SakuKeyLink As String                                                       '作物KEY
        Set(value As String)
            SakuKey = value
        End Set
    End Property

    Public WriteOnly Property RtfLink() As RichTextBox
        Set(ByVal value As RichTextBox)
            RTBSave = value
        End Set
    End Property

    Private Sub frmMemoViewer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        WindowPosSizeSub("get")    '最後の位置とサイズ
        ' With BunruiKey empty, the title is just "Memoビューア". With only BunruiKey set to "A", it
        ' becomes "Memoビューア - " plus SakuNameGetFunc("A"). With both keys set, both names follow,
        ' joined by "／".
        If BunruiKey = "" Then
            Me.Text = "Memoビューア"
        ElseIf SakuKey = "" Then
            Me.Text = "Memoビューア" & " - " & SakuNameGetFunc(BunruiKey)
        Else
            Me.Text = "Memoビューア" & " - " & SakuNameGetFunc(BunruiKey) & "／" & SakuNameGetFunc(SakuKey)
        End If
        Me.BackColor = BaseLightColor
        RichTextBox1.ReadOnly = True                                                                      ''リードオンリー
        RichTextBox1.BackColor = BaseLightColor                                                           '背景色設定
        RichTextBox1.LanguageOption = RichTextBoxLanguageOptions.AutoFont                                 '文字パターン設定
        RichTextBox1.ImeMode = ImeMode.Hiragana                                                           'ひらがなモード
        ' RtfLink must be set before the form loads. The memo is copied as text: Mono's RichTextBox
        ' writes Japanese wrongly as RTF.
        RichTextBox1.Text = RTBSave.Text                                                                  'テキストセット
    End Sub

    Private Sub frmMemoViewer_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' This removes any selection and puts the caret at the top, so the memo does not open
        ' highlighted or scrolled.
        RichTextBox1.SelectionLength = 0                                                                  '選択解除 
        RichTextBox1.SelectionStart = 0                                                                   '選択先頭 
        MemoWinVisible = True
    End Sub

    Private Sub frmMemoViewer_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        WindowPosSizeSub("save")    '最後の位置とサイズ
    End Sub

    ''' <summary>
    ''' The shared flags are set before Close, so they already hold their new values while the
    ''' closing events run.
    ''' </summary>
    Private Sub CloseBtn_Click(sender As Object, e As EventArgs) Handles CloseBtn.Click               '常に閉じる指示のみ 
        MemoWinPowerCloseFlag = True                                                                    '実際に閉じれる?
        MemoWinVisible = False
        Me.Close()
    End Sub

    Private Sub RichTextBox1_MouseClick(sender As Object, e As MouseEventArgs) Handles RichTextBox1.MouseClick
        ' Clicking the text hands focus back to the MDI parent, in line with the viewer not taking
        ' activation.
        frmMDIForm.Focus()                                                                                ' MDI FORMをフォーカス
    End Sub

    Private Sub RichTextBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles RichTextBox1.MouseUp
        ' The button value is tested with a bit mask, so the right button is detected even when
        ' combined with other buttons.
        If (e.Button And MouseButtons.Right) = MouseButtons.Right Then                                    'マウスアップが右ボタン
            ContextMenuStrip1.Show(sender, New Point(e.X, e.Y))                                           'ポップアップメニュー表示
        End If
    End Sub

    Private Sub ContextMenuStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ContextMenuStrip1.ItemClicked                   'メニュー選択戻り
        Select Case e.ClickedItem.Name
            Case "csMemoCopy"
                ' With no selection, the whole text is copied, and then the selection is cleared.
                ' SelectAll starts at 0, so the caret is left at the top.
                If RichTextBox1.SelectionLength = 0 Then                                                  '何も選択されていない時
                    RichTextBox1.SelectAll()
                    RichTextBox1.Copy()                                                                   '全てコピー
                    RichTextBox1.SelectionLength = 0                                                      '選択解除 
                Else                                                                                      '選択されていた時
                    RichTextBox1.Copy()                                                                   'クリップボード
                End If
            Case "csMemoAllSelect"
                RichTextBox1.SelectAll()                                                                  '全選択
        End Select
    End Sub

    ''' <summary>
    ''' Only "get" and "save" do anything. In "get", the current size and position are passed as
    ''' defaults, so the designer values remain until something has been saved.
    ''' </summary>
    Private Sub WindowPosSizeSub(getsave As String)         'ウィンドウ位置サイズ
        Select Case getsave
            Case "get"    '最後の位置とサイズ
                Me.Width = GetRegInfo("Memo", "WindowWidth", Me.Width)
                Me.Height = GetRegInfo("Memo", "WindowHeight", Me.Height)
                Me.Top = GetRegInfo("Memo", "WindowTop", Me.Top)
                Me.Left = GetRegInfo("Memo", "WindowLeft", Me.Left)
            Case "save"    '最後の位置とサイズ
                ' WindowState 0 is Normal. Minimized or maximized bounds are not saved, so the
                ' last normal geometry is kept.
                If Me.WindowState = 0 Then
                    SaveRegInfo("Memo", "WindowWidth", Me.Width)
                    SaveRegInfo("Memo", "WindowHeight", Me.Height)
                    SaveRegInfo("Memo", "WindowTop", Me.Top)
                    SaveRegInfo("Memo", "WindowLeft", Me.Left)
                End If
        End Select
    End Sub

End Class
