Imports TALNOREL_ClassLibrary

Public Class frmComment
    ''' <summary>
    ''' Image being commented; it must be set through ImageLink before the form loads, and
    ''' FormClosing writes the edited comment into this same object.
    ''' </summary>
    Private ImageSave As Image
    Private FileNameSave As String
    Private UpdateFlag As Boolean

    Public Property ImageLink() As Image
        Get
            ImageLink = ImageSave
        End Get
        Set(ByVal Value As Image)
            ImageSave = Value
        End Set
    End Property

    ''' <summary>
    ''' Must be set before loading, because the title is built from this file name.
    ''' </summary>
    Public WriteOnly Property FileNameLink() As String
        Set(ByVal Value As String)
            FileNameSave = Value
        End Set
    End Property

    ''' <summary>
    ''' Reports whether the comment was changed and not discarded, which is also the condition under
    ''' which FormClosing writes it.
    ''' </summary>
    Public ReadOnly Property UpdateFlagLink() As Boolean
        Get
            UpdateFlagLink = UpdateFlag
        End Get
    End Property

    Private Sub frmComment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'イメージの貼り付け
        Dim psf As New PhotoSizeFit
        ' The picture is sized within 97% of the panel's width and height, leaving a small margin.
        psf.PhotoSizeFit(ImageSave, PictureBox1, Panel1.Width * 0.97, Panel1.Height * 0.97)
        ' Centres the picture in the panel: for example, a panel 400 wide holding a picture 300
        ' wide gives x = (400 - 300) / 2 = 50.
        PictureBox1.Location = New System.Drawing.Point((Panel1.Width - PictureBox1.Width) / 2, (Panel1.Height - PictureBox1.Height) / 2)
        PictureBox1.Image = ImageSave

        ' The title shows only the file name with its first four characters dropped.
        Me.Text = "菜園写真／コメント入力（" & System.IO.Path.GetFileName(FileNameSave).Substring(4) & "）"

        RichTextBox1.LanguageOption = RichTextBoxLanguageOptions.AutoFont  '入力言語の設定

        Dim ei As New ExifInfo()
        ei.GetExifInfo(ImageSave, "")

        ' Filling the box raises TextChanged, which sets UpdateFlag and enables SaveBtn, so the
        ' two resets below must come after this line.
        RichTextBox1.Text = ei.UserComment

        ei = Nothing

        RichTextBox1.ContextMenuStrip = ContextMenuStrip1
        SaveBtn.Enabled = False
        UpdateFlag = False
    End Sub

    Public Sub frmComment_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim gra As New Gradation
        gra.ControlGradation(Me, e.Graphics, BaseMiddleColor, SystemColors.Control, SystemColors.Control, 3)
    End Sub

    '起動時の制御（すべてのコントロールの作成後に発生）
    Private Sub frmComment_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        RichTextBox1.Focus()
    End Sub

    Private Sub frmComment_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        'フォームに表示されているデータのExifへの挿入

        If UpdateFlag Then
            Dim ei As New ExifInfo()
            ' 37510 is the EXIF UserComment tag. The write goes into ImageSave rather than to a
            ' file.
            ei.UpdateExifInfo1(ImageSave, 37510, RichTextBox1.Text)  '37510=EXIFコメント
            Exit Sub
        End If

    End Sub

    Private Sub RichTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RichTextBox1.TextChanged
        ' Any edit marks the comment for writing when the form closes, so closing by the title bar
        ' also saves.
        UpdateFlag = True
        SaveBtn.Enabled = True
    End Sub

    Private Sub SaveBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveBtn.Click
        ' Trimming can raise TextChanged again, but UpdateFlag is already set, so the Close below
        ' reaches FormClosing and writes the trimmed text.
        RichTextBox1.Text = RichTextBox1.Text.Trim

        Me.Close()
    End Sub

    '閉じるボタンをクリック
    Private Sub CloseBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseBtn.Click
        ' Clearing UpdateFlag before Close is what makes FormClosing skip the write and discard
        ' the edits; answering No leaves the form open.
        If UpdateFlag = True Then
            If MsgBox("入力したコメントを無視します。宜しいですか？", CType(MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.MsgBoxSetForeground, MsgBoxStyle), "徒然MyGarden.NX") = MsgBoxResult.No Then
                '処理なし
            Else
                UpdateFlag = False  'Nothingセットした時にTextBox1_TextChangedが実行されるため
                Me.Close()
            End If
        Else
            UpdateFlag = False  'Nothingセットした時にTextBox1_TextChangedが実行されるため
            Me.Close()
        End If
    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        ' Copy, Cut and Delete need a selection, and Select All needs some text.
        cmCopy.Enabled = IIf(RichTextBox1.SelectionLength = 0, False, True)
        cmCut.Enabled = IIf(RichTextBox1.SelectionLength = 0, False, True)
        cmAll_Select.Enabled = IIf(RichTextBox1.TextLength = 0, False, True)
        cmDelete.Enabled = IIf(RichTextBox1.SelectionLength = 0, False, True)
        Dim ido As IDataObject = Clipboard.GetDataObject()
        ' Paste is offered only when the clipboard holds plain text.
        cmPaste.Enabled = IIf(ido.GetDataPresent(DataFormats.Text), True, False)
    End Sub

    'クリックされたメニューごとの処理
    Private Sub ContextMenuStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ContextMenuStrip1.ItemClicked
        With e
            ' Dispatch is by the menu item's Name string, so renaming an item needs the matching
            ' Case changed.
            Select Case .ClickedItem.Name
                Case "cmCopy"
                    RichTextBox1.Copy()
                Case "cmCut"
                    RichTextBox1.Copy()
                    ' Cut is a copy followed by replacing the selection with empty content.
                    RichTextBox1.SelectedRtf = ""
                    SaveBtn.Enabled = True
                Case "cmPaste"
                    Dim ido As IDataObject = Clipboard.GetDataObject()
                    If ido.GetDataPresent(DataFormats.Text) Then
                        ' Inserts only the plain text, replacing any selection.
                        RichTextBox1.SelectedText = ido.GetData(DataFormats.Text)
                        SaveBtn.Enabled = True
                    End If
                Case "cmAll_Select"
                    RichTextBox1.SelectAll()
                Case "cmDelete"
                    RichTextBox1.SelectedRtf = ""
                    SaveBtn.Enabled = True
                Case Else
            End Select
        End With
    End Sub
End Class
