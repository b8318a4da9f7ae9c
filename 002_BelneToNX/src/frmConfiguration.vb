Imports TALNOREL_ClassLibrary
Imports DalmeVo.NX
Imports System.Drawing.Color
Imports System.IO

''' <summary>
''' Settings dialog with six tabs (0 to 5). Each tab has an Init sub that copies the current global
''' settings into its controls and a Tekiyo sub that saves the controls' values. The Enabled state
''' of tekiBtn marks unapplied changes: change handlers set it, applying clears it, and both tab
''' switching and closing check it before going on.
''' </summary>
Friend Class frmConfiguration
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' False until the Shown event. Setting SelectedIndex during Load therefore does not run a
    ''' tab's Init sub, and the tab-revert code clears it briefly so that its own SelectedIndex
    ''' assignment is ignored.
    ''' </summary>
    Dim LoadSw As Boolean = False
    ''' <summary>
    ''' True while an Init sub writes controls, so the change handlers do not enable tekiBtn for
    ''' values the code itself loaded; each Init sub must reset it to False at its end.
    ''' </summary>
    Dim InitFlag As Boolean
    '初期設定中はtrue

    Dim currentTab As Integer = 0

    ''' <summary>
    ''' Starts equal to MyGardenPath and changes only through rootBtn; BaseTekiyoSub compares it
    ''' with MyGardenPath to decide whether the root folder is moving.
    ''' </summary>
    Dim folderPath As String 'データフォルダのパス

    ''' <summary>
    ''' Set through the write-only properties below before the form loads and applied as the form
    ''' position in Load; if they are never set the form goes to 0,0.
    ''' </summary>
    Dim LocationX As Integer
    Dim LocationY As Integer

    ''' <summary>
    ''' Working copy of the record font, changed by fontBtn1 and written only by NissiTekiyoSub. The
    ''' size is an Integer, so a fractional size from the font dialog is rounded when assigned.
    ''' </summary>
    Dim fontName1w As String
    Dim fontSize1w As Integer

    ''' <summary>
    ''' Working copy of the memo font, changed by fontBtn2 and written only by MemoTekiyoSub; the
    ''' size is rounded to an Integer in the same way.
    ''' </summary>
    Dim MemoFontNamew As String 'メモ用フォント名
    Dim MemoFontSizew As Integer 'メモ用フォントサイズ

    ''' <summary>
    ''' Four control arrays, each with six entries (indices 0 to 5), filled in Load. Index i of each
    ''' array pairs with element i of KohoHashu, KohoTeishoku, KohoSyukaku and KohoTesyu
    ''' respectively.
    ''' </summary>
    Dim TextBox2(5) As TextBox
    Dim TextBox3(5) As TextBox
    Dim TextBox6(5) As TextBox
    Dim TextBox7(5) As TextBox

    ''' <summary>
    ''' Class color buttons and class text boxes, paired by index with classIdColor and classIdText;
    ''' a button's BackColor holds the pending color until it is applied.
    ''' </summary>
    Dim classIdButton(5) As Button
    Dim classIdTextBox(5) As TextBox

    ''' <summary>
    ''' Write-only so the caller can position the dialog before showing it; the value is used only
    ''' once, in Load.
    ''' </summary>
    Public WriteOnly Property LocationXLink As Integer
        Set(ByVal value As Integer)
            LocationX = value
        End Set
    End Property
    Public WriteOnly Property LocationYLink As Integer
        Set(ByVal value As Integer)
            LocationY = value
        End Set
    End Property

    ''' <summary>
    ''' The control arrays must be filled before BaseInitSub runs, because BaseInitSub loops over
    ''' classIdButton and classIdTextBox. Setting SelectedIndex to 0 does not start tab
    ''' initialisation through the event, since LoadSw is still False, so BaseInitSub is called
    ''' directly.
    ''' </summary>
    Private Sub frmConfiguration_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolTip1.IsBalloon = True
        ToolTip1.ToolTipIcon = ToolTipIcon.Info
        ToolTip1.ToolTipTitle = "説明"

        ' Label19 starts blank and borderless; it is passed to RootPathChange when data is moved
        ' to a new root folder.
        Label19.BorderStyle = BorderStyle.None
        Label19.Text = ""

        ' Because folderPath starts equal to MyGardenPath, applying the base tab without using
        ' rootBtn skips the folder-change branch.
        folderPath = MyGardenPath

        classIdButton(0) = ClassColorButton_0
        classIdButton(1) = ClassColorButton_1
        classIdButton(2) = ClassColorButton_2
        classIdButton(3) = ClassColorButton_3
        classIdButton(4) = ClassColorButton_4
        classIdButton(5) = ClassColorButton_5

        classIdTextBox(0) = ClassTextBox_0
        classIdTextBox(1) = ClassTextBox_1
        classIdTextBox(2) = ClassTextBox_2
        classIdTextBox(3) = ClassTextBox_3
        classIdTextBox(4) = ClassTextBox_4
        classIdTextBox(5) = ClassTextBox_5

        TextBox2(0) = TextBox2_0
        TextBox2(1) = TextBox2_1
        TextBox2(2) = TextBox2_2
        TextBox2(3) = TextBox2_3
        TextBox2(4) = TextBox2_4
        TextBox2(5) = TextBox2_5

        TextBox3(0) = TextBox3_0
        TextBox3(1) = TextBox3_1
        TextBox3(2) = TextBox3_2
        TextBox3(3) = TextBox3_3
        TextBox3(4) = TextBox3_4
        TextBox3(5) = TextBox3_5

        TextBox6(0) = TextBox6_0
        TextBox6(1) = TextBox6_1
        TextBox6(2) = TextBox6_2
        TextBox6(3) = TextBox6_3
        TextBox6(4) = TextBox6_4
        TextBox6(5) = TextBox6_5

        TextBox7(0) = TextBox7_0
        TextBox7(1) = TextBox7_1
        TextBox7(2) = TextBox7_2
        TextBox7(3) = TextBox7_3
        TextBox7(4) = TextBox7_4
        TextBox7(5) = TextBox7_5


        TabControl1.SelectedIndex = 0
        BaseInitSub()
        ToolTipTextSub()
        ' The dialog opens with nothing pending, whatever BaseInitSub did to the controls.
        tekiBtn.Enabled = False
        Me.Location = New Point(LocationX, LocationY)
    End Sub

    ''' <summary>
    ''' Tab-change handling starts only once the form is on screen, after every Load-time assignment
    ''' has finished.
    ''' </summary>
    Private Sub frmConfiguration_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        LoadSw = True
    End Sub

    ''' <summary>
    ''' An enabled tekiBtn means edits on the current tab are unapplied. Answering No cancels the
    ''' close, and this covers both the window's close box and cancelBtn, which calls Close.
    ''' </summary>
    Private Sub frmConfiguration_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        If tekiBtn.Enabled Then
            If MsgBox("適用されていない設定変更があります。このまま終了してもいいですか？", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX") = vbNo Then
                e.Cancel = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Closing goes through FormClosing, so the check for unapplied changes also applies here.
    ''' </summary>
    Private Sub cancelBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelBtn.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' With unapplied changes the tab control is set back to currentTab. LoadSw is cleared around
    ''' that assignment because the assignment fires this handler again, which would otherwise find
    ''' tekiBtn still enabled and show the message a second time.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If LoadSw Then
            If tekiBtn.Enabled Then
                LoadSw = False
                TabControl1.SelectedIndex = currentTab
                LoadSw = True
                MsgBox("更新されている項目があります。先に適用ボタンをクリックして下さい", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
                Exit Sub
            Else
                ' Without pending changes, the new tab becomes currentTab and its Init sub reloads
                ' the controls from the current globals. Revisiting a tab therefore always shows
                ' the stored values.
                currentTab = TabControl1.SelectedIndex
                Select Case TabControl1.SelectedIndex
                    Case 0
                        BaseInitSub()
                    Case 1
                        LoginInitSub()
                    Case 2
                        NissiInitSub()
                    Case 3
                        MemoInitSub()
                    Case 4
                        ViewInitSub()
                    Case 5
                        layoutInitSub()
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the visible tab is applied, which is enough because leaving a tab with pending changes
    ''' is blocked. The button is disabled first; BaseTekiyoSub and LogonTekiyoSub enable it again
    ''' when they reject the input.
    ''' </summary>
    Private Sub tekiBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tekiBtn.Click
        tekiBtn.Enabled = False
        Select Case TabControl1.SelectedIndex
            Case 0
                BaseTekiyoSub()
            Case 1
                LogonTekiyoSub()
            Case 2
                NissiTekiyoSub()
            Case 3
                MemoTekiyoSub()
            Case 4
                ViewTekiyoSub()
            Case 5
                LayoutTekiyoSub()
        End Select
    End Sub

    '　基本設定

    Private Sub BaseInitSub()
        InitFlag = True

        TextBox1.ReadOnly = True
        TextBox1.BackColor = Color.LightGray
        ' The box is read-only and shows a shortened form of the path built by CompactPath for
        ' this box; the full path appears in the tooltip.
        TextBox1.Text = New CompactPath(MyGardenPath, TextBox1, Me).CompactPathStringPro

        ToolTip1.SetToolTip(TextBox1, "ここに徒然MyGargenのデータを保存します" & vbCrLf & MyGardenPath)
        Label1.BackColor = BaseColor
        Label16.BackColor = InputBackColor

        CheckBox1.Checked = SplashFlag

        CheckBox11.Checked = KinenbiFlag
        CheckBox6.Checked = WeatherFlag
        ' When the TALNOREL_Path folder is missing, both check boxes are disabled. They still show
        ' the stored flags, and BaseTekiyoSub still saves their values.
        If Not System.IO.Directory.Exists(TALNOREL_Path) Then
            CheckBox11.Enabled = False
            CheckBox6.Enabled = False
        End If

        CheckBox3.Checked = IniGamenFlag

        ' The loop runs over the six class slots, the same bounds as the arrays filled in Load.
        For idx As Integer = 0 To 5
            classIdButton(idx).BackColor = classIdColor(idx)
            classIdTextBox(idx).Text = classIdText(idx)
        Next idx

        InitFlag = False
    End Sub

    ''' <summary>
    ''' Choosing a folder only changes folderPath and the display. Nothing is checked or moved until
    ''' BaseTekiyoSub runs on apply.
    ''' </summary>
    Private Sub rootBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rootBtn.Click
        Using Dlg As FolderBrowserDialog = New FolderBrowserDialog
            With Dlg
                .RootFolder = Environment.SpecialFolder.MyComputer
                .ShowNewFolderButton = True
                .Description = "徒然MyGarden.NX用の新しいルートフォルダを指定して下さい。"
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    '選択されたフォルダ
                    folderPath = .SelectedPath
                    TextBox1.Text = New CompactPath(folderPath, TextBox1, Me).CompactPathStringPro
                    ToolTip1.SetToolTip(TextBox1, "ここに徒然MyGardenのデータを保存します" & vbCrLf & folderPath)
                    tekiBtn.Enabled = True
                End If
            End With
        End Using
    End Sub

    ''' <summary>
    ''' The label's BackColor is both the preview and the pending value that BaseTekiyoSub saves. It
    ''' changes, and the tab is marked pending, only when ColorDialogClass reports vbOK.
    ''' </summary>
    Private Sub ColorBtn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorBtn1.Click
        Dim cBase As New ColorDialogClass(Label1.BackColor)
        If cBase.ResultPro = vbOK Then
            With Label1
                .BackColor = cBase.newColorPro
            End With
            tekiBtn.Enabled = True
        End If
        cBase = Nothing
    End Sub
    Private Sub ColorBtn3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorBtn3.Click
        Dim cBase As New ColorDialogClass(Label16.BackColor)
        If cBase.ResultPro = vbOK Then
            With Label16
                .BackColor = cBase.newColorPro
            End With
            tekiBtn.Enabled = True
        End If
        cBase = Nothing
    End Sub

    ''' <summary>
    ''' One handler for the four base-tab check boxes; during BaseInitSub InitFlag keeps the loaded
    ''' values from counting as edits.
    ''' </summary>
    Private Sub CheckBox1_3_6_11_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckStateChanged, CheckBox3.CheckStateChanged, CheckBox6.CheckStateChanged, CheckBox11.CheckStateChanged
        If Not InitFlag Then
            tekiBtn.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The sender is always one of the six class color buttons, since those are the only events
    ''' attached, so the cast to Button holds. The new color is stored in that button's BackColor.
    ''' </summary>
    Private Sub classColorBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClassColorButton_0.Click, ClassColorButton_1.Click, ClassColorButton_2.Click, ClassColorButton_3.Click, ClassColorButton_4.Click, ClassColorButton_5.Click
        Dim cBase As New ColorDialogClass(CType(sender, Button).BackColor)
        If cBase.ResultPro = vbOK Then
            With CType(sender, Button)
                .BackColor = cBase.newColorPro
            End With
            tekiBtn.Enabled = True
        End If
        cBase = Nothing
    End Sub
    Private Sub ClassTextBox_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClassTextBox_0.TextChanged, ClassTextBox_1.TextChanged, ClassTextBox_2.TextChanged, ClassTextBox_3.TextChanged, ClassTextBox_4.TextChanged, ClassTextBox_5.TextChanged
        If Not InitFlag Then
            tekiBtn.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Checks a root-folder change first, then saves all base-tab settings only if nothing aborted.
    ''' The folder comparison ignores case, so "C:\Data" and "c:\data" count as the same folder and
    ''' nothing moves.
    ''' </summary>
    Private Sub BaseTekiyoSub()
        Dim AbortFlag As Boolean = False

        If LCase(folderPath) <> LCase(MyGardenPath) Then
            ' A folder chosen through rootBtn may have been deleted or renamed before apply; such
            ' a folder aborts the whole apply and leaves the change pending.
            If Not IO.Directory.Exists(folderPath) Then
                'ディレクトリが存在しない場合
                MsgBox("指定したフォルダは存在しません。確認後、処理をやり直して下さい。", MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
                AbortFlag = True
            Else
                ' Yes moves the data into the new folder, No switches to it without moving
                ' anything, and Cancel aborts.
                Dim Result As Integer = MsgBox("「はい」の場合は、従来のフォルダから指定したフォルダにデータを移行後、新しいルートフォルダとして利用します。" & vbCrLf & vbCrLf & "「いいえ」の場合は、データを移行せず、指定したフォルダをそのまま新しいルートフォルダとして利用します。" & vbCrLf & vbCrLf & "「キャンセル」の場合は設定変更を中止します。", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question + MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
                Select Case Result
                    Case vbYes
                        ' A move requires the destination to have no files and no subfolders. Both
                        ' counts are always evaluated, because Or does not short-circuit.
                        If System.IO.Directory.GetFiles(folderPath).GetLength(0) > 0 Or System.IO.Directory.GetDirectories(folderPath).GetLength(0) > 0 Then
                            MsgBox("指定したフォルダは空ではありません。中を空にしてからやり直して下さい。", MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
                            AbortFlag = True
                        Else
                            ' The controls are locked while RootPathChange runs and unlocked
                            ' afterwards. tekiBtn ends up enabled exactly when the move failed, so
                            ' a failed move stays pending.
                            TextBox1.Enabled = False
                            rootBtn.Enabled = False
                            TabControl1.Enabled = False
                            tekiBtn.Enabled = False
                            If Not RootPathChange(MyGardenPath, folderPath, Label19) Then
                                MsgBox("設定変更は行なわれませんでした。", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
                                AbortFlag = True
                            End If
                            TextBox1.Enabled = True
                            rootBtn.Enabled = True
                            TabControl1.Enabled = True
                            tekiBtn.Enabled = AbortFlag
                        End If
                    ' The new folder is accepted as it is; apply continues and the settings below
                    ' are saved.
                    Case vbNo
                        MsgBox("指定したフォルダを新しいフォルダとして利用します｡データは移行しませんでした｡", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
                    Case vbCancel
                        MsgBox("設定変更は行なわれませんでした。", MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
                        AbortFlag = True
                End Select
            End If
        End If

        ' Settings are saved only when nothing aborted. The root path goes through SaveSetting and
        ' everything else through SaveRegInfo, so the two are stored in different places.
        If Not AbortFlag Then

            SaveSetting("BelneTo.NX", "Startup", "rootPath", folderPath)

            ' The base colors are stored as Win32 color integers, but the class colors below are
            ' stored as HTML color strings. Code that reads each key back must decode the matching
            ' format.
            SaveRegInfo("Startup", "BaseColor", ColorTranslator.ToWin32(Label1.BackColor))
            SaveRegInfo("Startup", "InputBackColor", ColorTranslator.ToWin32(Label16.BackColor))

            SaveRegInfo("Startup", "SplashFlag", CheckBox1.Checked)

            SaveRegInfo("Startup", "KinenbiFlag", CheckBox11.Checked)
            SaveRegInfo("Startup", "WeatherFlag", CheckBox6.Checked)

            SaveRegInfo("Startup", "IniGamenFlag", CheckBox3.Checked)

            SaveRegInfo("Startup", "ClassColor0", ColorTranslator.ToHtml(classIdButton(0).BackColor))
            SaveRegInfo("Startup", "ClassColor1", ColorTranslator.ToHtml(classIdButton(1).BackColor))
            SaveRegInfo("Startup", "ClassColor2", ColorTranslator.ToHtml(classIdButton(2).BackColor))
            SaveRegInfo("Startup", "ClassColor3", ColorTranslator.ToHtml(classIdButton(3).BackColor))
            SaveRegInfo("Startup", "ClassColor4", ColorTranslator.ToHtml(classIdButton(4).BackColor))
            SaveRegInfo("Startup", "ClassColor5", ColorTranslator.ToHtml(classIdButton(5).BackColor))
            SaveRegInfo("Startup", "ClassText0", classIdTextBox(0).Text)
            SaveRegInfo("Startup", "ClassText1", classIdTextBox(1).Text)
            SaveRegInfo("Startup", "ClassText2", classIdTextBox(2).Text)
            SaveRegInfo("Startup", "ClassText3", classIdTextBox(3).Text)
            SaveRegInfo("Startup", "ClassText4", classIdTextBox(4).Text)
            SaveRegInfo("Startup", "ClassText5", classIdTextBox(5).Text)
            ' RegInfoGetSub runs after every save in this sub. At this point MyGardenPath and
            ' RegInfoXmlFile still hold the old folder's values.
            RegInfoGetSub()

            '保存先ディレクトリを実際に変更した場合
            If LCase(folderPath) <> LCase(MyGardenPath) Then
                MyGardenPath = folderPath
                RegInfoXmlFile = MyGardenPath & "\MyGardenRegInfoXmlFile.xml"
                My.Application.FilePathSetSub1()
            End If

            My.Application.FilePathSetSub2()
            ' The middle and light shades are recomputed from BaseColor through BaseColorComp, so
            ' they follow a newly applied base color.
            With New BaseColorComp(BaseColor, "render")
                BaseColor = .BaseColorPro
                BaseMiddleColor = .BaseMiddleColorPro
                BaseMiddleColor2 = .BaseMiddleColor2Pro
                BaseLightColor = .BaseLightColorPro
            End With

            ' The menu item is enabled only when KinenbiFlag is False, and the toolbar item copies
            ' the menu item's state.
            frmMDIForm.mnKinenbi.Enabled = Not KinenbiFlag
            frmMDIForm.tsKinenbi.Enabled = frmMDIForm.mnKinenbi.Enabled

            My.Application.KinenbiFileInitializeSub()
            ' The current view is reopened so that the new settings take effect on screen.
            frmMDIForm.ViewOpenSub(CurrentView)
        Else
            ' An abort leaves the edits pending, so the user cannot switch tabs or close without
            ' being asked.
            tekiBtn.Enabled = True
        End If
    End Sub

    '　ログイン

    Private Sub LoginInitSub()
        ' Because InitFlag is set, the CheckBox8 handler does nothing here, so LoginPasswordSub is
        ' called explicitly to match the password fields to the loaded flag.
        InitFlag = True
        CheckBox8.Checked = loginFlag
        LoginPasswordSub()
        InitFlag = False
    End Sub

    ''' <summary>
    ''' Each toggle by the user reloads the stored Password into both boxes, which replaces any text
    ''' typed so far.
    ''' </summary>
    Private Sub CheckBox8_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox8.CheckStateChanged
        If Not InitFlag Then
            LoginPasswordSub()
            tekiBtn.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Handles TextBox4, the first password box.
    ''' </summary>
    Private Sub Text6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        If Not InitFlag Then
            tekiBtn.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Handles TextBox5, the confirmation box.
    ''' </summary>
    Private Sub Text8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        If Not InitFlag Then
            tekiBtn.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The two boxes must match only while login is enabled. On a mismatch both turn pink, tekiBtn
    ''' is enabled again, and nothing is saved. Once they match the boxes return to white.
    ''' </summary>
    Private Sub LogonTekiyoSub()

        If CheckBox8.Checked Then
            If TextBox4.Text <> TextBox5.Text Then
                TextBox4.BackColor = Color.Pink
                TextBox5.BackColor = Color.Pink
                MsgBox("パスワードに誤りがあります", MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
                tekiBtn.Enabled = True
                Exit Sub
            End If
            TextBox4.BackColor = White
            TextBox5.BackColor = White
        End If

        ' The password is saved even when login is off; the hidden TextBox4 then holds whatever
        ' LoginPasswordSub last loaded into it.
        SaveRegInfo("Startup", "loginFlag", CheckBox8.Checked)
        SaveRegInfo("Startup", "Password", TextBox4.Text)

        RegInfoGetSub()
    End Sub

    ''' <summary>
    ''' Indeterminate is treated like Checked: the fields are shown and both boxes are refilled with
    ''' the stored Password.
    ''' </summary>
    Private Sub LoginPasswordSub()
        Select Case CheckBox8.CheckState
            Case CheckState.Indeterminate, CheckState.Checked
                Label2.Visible = True
                Label5.Visible = True
                TextBox4.Visible = True
                TextBox5.Visible = True
                TextBox4.Text = Password
                TextBox5.Text = Password
            Case Else 'CheckState.Unchecked
                Label2.Visible = False
                Label5.Visible = False
                TextBox4.Visible = False
                TextBox5.Visible = False
        End Select
    End Sub

    '　農作業の入力

    Private Sub NissiInitSub()

        InitFlag = True

        CheckBox5.Checked = weekFlag

        ' Only a CalenSu of 1 clears the box; any other value checks it. Apply writes back only
        ' "1" or "2", so a stored value of 3 would come back as "2".
        CheckBox2.Checked = IIf(CalenSu = 1, False, True)

        fontName1w = fontName1
        fontSize1w = fontSize1
        FontLabel1.Text = fontName1w & "（" & fontSize1w & "ポ）"

        Label15.BackColor = TojituBorderColor
        Label6.BackColor = CurBorderColor

        '候補テキスト
        For i As Integer = 0 To TextBox2.GetUpperBound(0)
            TextBox2(i).Text = KohoHashu(i)
        Next i
        For i As Integer = 0 To TextBox3.GetUpperBound(0)
            TextBox3(i).Text = KohoTeishoku(i)
        Next i
        For i As Integer = 0 To TextBox6.GetUpperBound(0)
            TextBox6(i).Text = KohoSyukaku(i)
        Next i
        For i As Integer = 0 To TextBox7.GetUpperBound(0)
            TextBox7(i).Text = KohoTesyu(i)
        Next i

        InitFlag = False
    End Sub
    Private Sub CheckBox5_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckStateChanged
        If Not InitFlag Then
            tekiBtn.Enabled = True
        End If
    End Sub
    Private Sub CheckBox2_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckStateChanged
        If Not InitFlag Then
            tekiBtn.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' The dialog allows 8 to 12 point fonts. It starts from the stored fontName1 and fontSize1,
    ''' not from the working copy, so a second pick before apply opens on the stored font.
    ''' </summary>
    Private Sub fontBtn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fontBtn1.Click
        Using fontDialog1 As New System.Windows.Forms.FontDialog

            'ダイアログボックスを閉じる前に存在するフォントだけを選択させる
            fontDialog1.FontMustExist = True
            '色は設定しない
            fontDialog1.ShowColor = False
            '色やスタイルを設定しない
            fontDialog1.ShowEffects = False
            '設定できる最大・最小のサイズ
            fontDialog1.MinSize = 8
            fontDialog1.MaxSize = 12
            '横書きのフォントだけを表示する
            fontDialog1.AllowVerticalFonts = False
            fontDialog1.FixedPitchOnly = False
            'ベクトルフォントを選択できるようにする
            fontDialog1.AllowVectorFonts = True


            'デフォルトのフォントを設定する
            fontDialog1.Font = New Font(fontName1, fontSize1)

            'ダイアログを表示する
            If fontDialog1.ShowDialog() = DialogResult.OK Then
                fontName1w = fontDialog1.Font.Name
                ' Font.Size is a Single, and assigning it to an Integer rounds to the nearest even
                ' value: 10.5 becomes 10 and 11.5 becomes 12.
                fontSize1w = fontDialog1.Font.Size
                FontLabel1.Text = fontName1w & "（" & fontSize1w & "ポ）"
                tekiBtn.Enabled = True
            End If
        End Using
    End Sub
    Private Sub ColorBtn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorBtn2.Click
        Dim cBase As New ColorDialogClass(Label15.BackColor)
        If cBase.ResultPro = vbOK Then
            With Label15
                .BackColor = cBase.newColorPro
            End With
            tekiBtn.Enabled = True
        End If
        cBase = Nothing
    End Sub
    Private Sub ColorBtn4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorBtn4.Click
        Dim cBase As New ColorDialogClass(Label6.BackColor)
        If cBase.ResultPro = vbOK Then
            With Label6
                .BackColor = cBase.newColorPro
            End With
            tekiBtn.Enabled = True
        End If
        cBase = Nothing
    End Sub
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        TextBox2_0.TextChanged, TextBox2_1.TextChanged, TextBox2_2.TextChanged, TextBox2_3.TextChanged, TextBox2_4.TextChanged, TextBox2_5.TextChanged
        If Not InitFlag Then
            tekiBtn.Enabled = True
        End If
    End Sub
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        TextBox3_0.TextChanged, TextBox3_1.TextChanged, TextBox3_2.TextChanged, TextBox3_3.TextChanged, TextBox3_4.TextChanged, TextBox3_5.TextChanged
        If Not InitFlag Then
            tekiBtn.Enabled = True
        End If
    End Sub
    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        TextBox6_0.TextChanged, TextBox6_1.TextChanged, TextBox6_2.TextChanged, TextBox6_3.TextChanged, TextBox6_4.TextChanged, TextBox6_5.TextChanged
        If Not InitFlag Then
            tekiBtn.Enabled = True
        End If
    End Sub
    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        TextBox7_0.TextChanged, TextBox7_1.TextChanged, TextBox7_2.TextChanged, TextBox7_3.TextChanged, TextBox7_4.TextChanged, TextBox7_5.TextChanged
        If Not InitFlag Then
            tekiBtn.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Never rejects input, so tekiBtn stays disabled after it runs. Each candidate list is joined
    ''' with tabs, empty boxes included, so six boxes always give five tabs: "a","","c","","",""
    ''' becomes "a", tab, tab, "c" and three more tabs.
    ''' </summary>
    Private Sub NissiTekiyoSub()
        SaveRegInfo("Startup", "weekFlag", CheckBox5.Checked)
        SaveRegInfo("Startup", "CalenSu", IIf(CheckBox2.Checked, "2", "1"))

        SaveRegInfo("Startup", "fontName1", fontName1w)
        SaveRegInfo("Startup", "fontSize1", fontSize1w)

        SaveRegInfo("Startup", "TojituBorderColor", ColorTranslator.ToWin32(Label15.BackColor))
        SaveRegInfo("Startup", "CurBorderColor", ColorTranslator.ToWin32(Label6.BackColor))

        Dim HashuString As String = ""
        For i As Integer = 0 To TextBox2.GetUpperBound(0)
            If i > 0 Then
                HashuString &= vbTab
            End If
            HashuString &= TextBox2(i).Text
        Next i
        SaveRegInfo("Startup", "KohoHashu", HashuString)

        Dim TeisyokuString As String = ""
        For i As Integer = 0 To TextBox3.GetUpperBound(0)
            If i > 0 Then
                TeisyokuString &= vbTab
            End If
            TeisyokuString &= TextBox3(i).Text
        Next i
        SaveRegInfo("Startup", "KohoTeishoku", TeisyokuString)

        Dim SyukakuString As String = ""
        For i As Integer = 0 To TextBox6.GetUpperBound(0)
            If i > 0 Then
                SyukakuString &= vbTab
            End If
            SyukakuString &= TextBox6(i).Text
        Next i
        SaveRegInfo("Startup", "KohoSyukaku", SyukakuString)

        Dim TesyuString As String = ""
        For i As Integer = 0 To TextBox7.GetUpperBound(0)
            If i > 0 Then
                TesyuString &= vbTab
            End If
            TesyuString &= TextBox7(i).Text
        Next i
        SaveRegInfo("Startup", "KohoTesyu", TesyuString)

        RegInfoGetSub()
        frmMDIForm.ViewOpenSub(CurrentView)
    End Sub

    ' メモ

    Private Sub MemoInitSub()
        ' Loads the memo options and makes the working font copy from the stored MemoFontName and
        ' MemoFontSize.
        InitFlag = True

        CheckBox7.Checked = MemoInputOpenFlag
        CheckBox4.Checked = MemoBGChangeFlag

        MemoFontNamew = MemoFontName
        MemoFontSizew = MemoFontSize
        FontLabel2.Text = MemoFontNamew & "（" & MemoFontSizew & "ポ）"

        InitFlag = False
    End Sub
    Private Sub CheckBox7_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox7.CheckStateChanged
        If Not InitFlag Then
            tekiBtn.Enabled = True
        End If
    End Sub
    Private Sub CheckBox4_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckStateChanged
        If Not InitFlag Then
            tekiBtn.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same limits and behaviour as fontBtn1: the dialog starts from the stored memo font, and the
    ''' chosen size is rounded to an Integer.
    ''' </summary>
    Private Sub fontBtn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fontBtn2.Click
        Using fontDialog1 As New System.Windows.Forms.FontDialog

            'ダイアログボックスを閉じる前に存在するフォントだけを選択させる
            fontDialog1.FontMustExist = True
            '色は設定しない
            fontDialog1.ShowColor = False
            '色やスタイルを設定しない
            fontDialog1.ShowEffects = False
            '設定できる最大・最小のサイズ
            fontDialog1.MinSize = 8
            fontDialog1.MaxSize = 12
            '横書きのフォントだけを表示する
            fontDialog1.AllowVerticalFonts = False
            fontDialog1.FixedPitchOnly = False
            'ベクトルフォントを選択できるようにする
            fontDialog1.AllowVectorFonts = True


            'デフォルトのフォントを設定する
            fontDialog1.Font = New Font(MemoFontName, MemoFontSize)

            'ダイアログを表示する
            If fontDialog1.ShowDialog() = DialogResult.OK Then
                MemoFontNamew = fontDialog1.Font.Name
                MemoFontSizew = fontDialog1.Font.Size
                FontLabel2.Text = MemoFontNamew & "（" & MemoFontSizew & "ポ）"
                tekiBtn.Enabled = True
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Saves the working font copy, not the dialog's own font object.
    ''' </summary>
    Private Sub MemoTekiyoSub()
        SaveRegInfo("Startup", "MemoInputOpenFlag", CheckBox7.Checked)
        SaveRegInfo("Startup", "MemoBGChangeFlag", CheckBox4.Checked)
        SaveRegInfo("Startup", "MemoFontName", MemoFontNamew)
        SaveRegInfo("Startup", "MemoFontSize", MemoFontSizew)

        RegInfoGetSub()
        frmMDIForm.ViewOpenSub(CurrentView)
    End Sub

    ''' <summary>
    ''' Only one value is loaded here; Label9's BackColor then serves as the pending selected-row
    ''' color.
    ''' </summary>
    Private Sub ViewInitSub()

        InitFlag = True

        Label9.BackColor = SelRowBgColor

        InitFlag = False
    End Sub

    Private Sub ColorBtn6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorBtn6.Click
        Dim cBase As New ColorDialogClass(Label9.BackColor)
        If cBase.ResultPro = vbOK Then
            With Label9
                .BackColor = cBase.newColorPro
            End With
            tekiBtn.Enabled = True
        End If
        cBase = Nothing
    End Sub

    ''' <summary>
    ''' The color is stored as a Win32 color integer, like the base colors.
    ''' </summary>
    Private Sub ViewTekiyoSub()

        SaveRegInfo("Startup", "SelRowBgColor", ColorTranslator.ToWin32(Label9.BackColor))

        RegInfoGetSub()
        frmMDIForm.ViewOpenSub(CurrentView)
    End Sub

    '　菜園レイアウト
    Private Sub layoutInitSub()
        ' The lists are cleared before being refilled, so revisiting the tab does not add
        ' duplicate items. The columns and rows boxes offer whole numbers 1 to 20.
        InitFlag = True

        ComboBox1.Items.Clear()
        ComboBox1.Items.AddRange(New String() {"大", "中", "小"})
        ComboBox2.Items.Clear()
        ComboBox3.Items.Clear()
        For i As Integer = 1 To 20
            ComboBox2.Items.Add(i)
            ComboBox3.Items.Add(i)
        Next

        ' The stored values are assigned through Text, and apply saves Text as well, so the layout
        ' settings are read and written as strings.
        ComboBox1.Text = LayoutIniSize
        ComboBox2.Text = LayoutIniCols
        ComboBox3.Text = LayoutIniRows

        CheckBox9.Checked = LayoutAbortFlag

        InitFlag = False

    End Sub

    ''' <summary>
    ''' Shared by the three layout combo boxes; the selections that layoutInitSub sets are not
    ''' counted as edits.
    ''' </summary>
    Private Sub ComboBox1_2_3_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedValueChanged, ComboBox2.SelectedValueChanged, ComboBox3.SelectedValueChanged
        If Not InitFlag Then
            tekiBtn.Enabled = True
        End If
    End Sub

    Private Sub CheckBox9_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox9.CheckedChanged
        If Not InitFlag Then
            tekiBtn.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' These keys go under the "Layout" section rather than "Startup". The current view is not
    ''' reopened after saving.
    ''' </summary>
    Private Sub LayoutTekiyoSub()
        SaveRegInfo("Layout", "LayoutIniSize", ComboBox1.Text)
        SaveRegInfo("Layout", "LayoutIniCols", ComboBox2.Text)
        SaveRegInfo("Layout", "LayoutIniRows", ComboBox3.Text)
        SaveRegInfo("Layout", "LayoutAbortFlag", CheckBox9.Checked)

        RegInfoGetSub()
    End Sub


    Private Sub ToolTipTextSub()
        ToolTip1.SetToolTip(rootBtn, "徒然MyGarden.NXのデータを保存するルートフォルダを選択します")
        ToolTip1.SetToolTip(ColorBtn1, "基本カラーを指定します")
        ToolTip1.SetToolTip(ColorBtn3, "入力済みの日の背景色を指定します")

        ToolTip1.SetToolTip(CheckBox1, "スプラッシュ画面の表示・非表示を切り替えます")

        ToolTip1.SetToolTip(CheckBox11, "チェックすると徒然Diary.NXで登録した記念日情報を利用します" & vbCrLf & _
                                        "チェックしない場合は独自で記念日情報を登録し、利用します")
        ToolTip1.SetToolTip(CheckBox6, "チェックすると徒然Diary.NXで登録したお天気情報を利用します" & vbCrLf & _
                                        "チェックしない場合は独自でお天気情報を登録し、利用します")
        ToolTip1.SetToolTip(CheckBox3, "チェックすると最初にスケジュールビューを開きます" & vbCrLf & _
                                        "チェックしない場合は前回の終了時に開いていた画面が復元されます")

        ' The other five class buttons copy button 0's tooltip, so editing that one string changes
        ' all six.
        ToolTip1.SetToolTip(ClassColorButton_0, "クラスカラーを登録します")
        ToolTip1.SetToolTip(ClassColorButton_1, ToolTip1.GetToolTip(ClassColorButton_0))
        ToolTip1.SetToolTip(ClassColorButton_2, ToolTip1.GetToolTip(ClassColorButton_0))
        ToolTip1.SetToolTip(ClassColorButton_3, ToolTip1.GetToolTip(ClassColorButton_0))
        ToolTip1.SetToolTip(ClassColorButton_4, ToolTip1.GetToolTip(ClassColorButton_0))
        ToolTip1.SetToolTip(ClassColorButton_5, ToolTip1.GetToolTip(ClassColorButton_0))

        ToolTip1.SetToolTip(CheckBox8, "ログイン手続きの要否を指定します")

        ToolTip1.SetToolTip(TextBox4, "ログイン時のパスワードを入力します")
        ToolTip1.SetToolTip(TextBox5, "ログイン時のパスワードを確認のために再入力します")

        ToolTip1.SetToolTip(CheckBox5, "チェックすると週の初めを月曜日に設定し、チェックを外すと日曜日に設定します")

        ToolTip1.SetToolTip(CheckBox2, "チェックすると入力域に当月と翌月の2か月分を表示し、チェックを外すと当月分だけを表示します")

        ToolTip1.SetToolTip(fontBtn1, "農作業の記録の初期フォントを指定します")

        ToolTip1.SetToolTip(ColorBtn2, "当日のセルの枠のカラーを指定します" & vbCrLf & _
                                        "但し、当日が入力中でない場合のカラーです")
        ToolTip1.SetToolTip(ColorBtn4, "入力中のセルの枠のカラーを指定します" & vbCrLf & _
                                        "但し、当日の場合は実線、当日でない場合は破線で表示されます")

        ToolTip1.SetToolTip(GroupBox13, "播種した日を判断するための候補文字列を指定します")
        ToolTip1.SetToolTip(GroupBox14, "定植した日を判断するための候補文字列を指定します")
        ToolTip1.SetToolTip(GroupBox16, "収穫した日を判断するための候補文字列を指定します")
        ToolTip1.SetToolTip(GroupBox17, "撤収した日を判断するための候補文字列を指定します")

        ToolTip1.SetToolTip(fontBtn2, "メモの初期フォントを指定します。未入力のメモに対して適用されます")

        ToolTip1.SetToolTip(CheckBox4, "入力域の背景色を白系統の色に変更して入力域であることを明示します")
        ToolTip1.SetToolTip(CheckBox7, "メモ入力画面、及びメモビューアを開いた状態で起動します")

        ToolTip1.SetToolTip(ColorBtn6, "選択中の行の背景色を指定します")

        ToolTip1.SetToolTip(ComboBox1, "菜園のレイアウトを構成するセルの初期サイズを指定します")
        ToolTip1.SetToolTip(ComboBox2, "列数（横のセル数）の初期値を指定します")
        ToolTip1.SetToolTip(ComboBox3, "行数（縦のセル数）の初期値を指定します")

    End Sub

End Class
