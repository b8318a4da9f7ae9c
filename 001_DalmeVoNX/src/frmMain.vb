' Shows a twelve-month calendar of fixed 5×7 date grids and colours national holidays and
' anniversaries read from an XML file. Each grid's tooltip lists that month's entries. Load must
' run in this order: colours and DPI scale first, then the month labels, the XML document, the
' grid layout, the cell filling and the tooltips. Layout needs both labels and grids to exist, and
' filling and tooltips query xmlDoc. Clicking a dated cell opens frmInput for that month and day.
' xmlDoc is written back to kinenbiXmlFile on close only when updateSw is True.
Imports TALNOREL_ClassLibrary
Public Class frmMain

    Dim yyLabel(11) As Label
    Public DataGridView1(11) As DataGridView
    Dim XMLPath As String

    ''' <summary>
    ''' Must be set before the form loads, because Form1_Load copies XMLPath into kinenbiXmlFile.
    ''' </summary>
    Public WriteOnly Property KinenbiXMLPath() As String
        Set(ByVal Value As String)
            XMLPath = Value
        End Set
    End Property

    ''' <summary>
    ''' Stores into MainBgColor, which Form1_Load turns into the derived base colours, so it must
    ''' also be set before the form is shown.
    ''' </summary>
    Public WriteOnly Property BgColor() As Color
        Set(ByVal Value As Color)
            MainBgColor = Value
        End Set
    End Property

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip1.Active = True

        frm1 = Me

        'ラベル2の親をピクチャーボックス１にする
        Label2.Parent = PictureBox1

        PictureBox2.Parent = PictureBox1

        ' Cleared on every load, so the Closing handler writes nothing back unless something sets
        ' this flag after load.
        updateSw = False

        'ベースカラー関連をセット(BaseMainColorはフォームがコールされる時点ですでに設定してある)
        With New BaseColorComp(MainBgColor, "render")
            ' BaseMiddleColor is later used as the month labels' background and BaseMiddleColor2
            ' in the Paint gradient, so these must be set before GetudoAreaInitSub runs.
            BaseColor = .BaseColorPro
            BaseMiddleColor = .BaseMiddleColorPro
            BaseMiddleColor2 = .BaseMiddleColor2Pro
            BaseLightColor = .BaseLightColorPro
        End With

        'DPI対応（項目の実際の大きさを求める）
        Dim gr As System.Drawing.Graphics = Me.CreateGraphics()
        ' Scale factors against the 96 DPI baseline, e.g. 120 DPI gives 1.25. The grid layout
        ' multiplies its pixel sizes and gaps by these.
        perDPIX = gr.DpiX / 96
        perDPIY = gr.DpiY / 96
        gr.Dispose()

        'グリッドエリア(Label)の新規作成
        GetudoAreaInitSub()

        'XMLファイルのパスをセット
        kinenbiXmlFile = XMLPath

        'XMLオブジェクトの初期化
        kinenbiXmlInitializeSub()

        'ラベルの文字列をセット
        Label10.Text = "が国民の祝日です｡（この画面の成人､体育､春分の日は" & Format(Today, "yyyy") & "年度分です）"

        'データグリッドの新規作成
        DataGridViewInitSub()

        'データグリッドの値を設定
        DataGridViewEditSub()

        'ツールチップの設定
        ToolTip1.IsBalloon = True
        ToolTip1.ToolTipIcon = ToolTipIcon.Info
        ToolTip1.Active = True

        SetToolTipSub()

    End Sub

    Public Sub Form1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim gr As New Gradation
        ' Draws the form background on every repaint, starting from BaseMiddleColor2 as computed
        ' in Form1_Load.
        gr.ControlGradation(Me, e.Graphics, BaseMiddleColor2, SystemColors.Control, SystemColors.Control, 3)
        gr = Nothing
    End Sub

    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Without the flag set, closing leaves the XML file untouched.
        If Not updateSw Then Exit Sub

        Try
            '読み取り専用属性を一旦解除しXMLファイルに記念日ノードを
            '上書きする
            If System.IO.File.Exists(kinenbiXmlFile) Then
                ' Setting Normal clears attributes such as read-only so the Save below can
                ' overwrite the file; Archive is then the only attribute left.
                System.IO.File.SetAttributes(kinenbiXmlFile, IO.FileAttributes.Normal)
                System.IO.File.SetAttributes(kinenbiXmlFile, IO.FileAttributes.Archive)
            End If

            xmlDoc.Save(kinenbiXmlFile)

            MsgBox("登録したデータはこのソフトを再度起動した時点で反映されます。", MsgBoxStyle.Information)

        Catch ex As Xml.XmlException
            ' Each failure only shows a message; the close itself is not cancelled, so unsaved
            ' changes are lost.
            MsgBox("XMLファイルの更新の際エラーが発生しました。" & vbCrLf & vbCrLf & ex.ToString, MsgBoxStyle.Critical)
            Exit Sub
        Catch ex As IO.IOException
            MsgBox("XMLファイルの更新の際エラーが発生しました。" & vbCrLf & vbCrLf & ex.ToString, MsgBoxStyle.Critical)
            Exit Sub
        Catch ex As UnauthorizedAccessException
            MsgBox("XMLファイルの更新の際エラーが発生しました。" & vbCrLf & vbCrLf & ex.ToString, MsgBoxStyle.Critical)
            Exit Sub
        End Try

    End Sub

    Private Sub closeBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles closeBtn.Click
        Me.Close()
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        ' Grid names end in a two-digit zero-based month index, e.g. "DataGridView1_03" gives 3,
        ' so 4 (April) is passed to frmInput.
        Dim theTuki As Int16 = CType(Strings.Right(CType(sender, DataGridView).Name, 2), Int16)

        Dim theSyukujitsu As String = CType(CType(sender, DataGridView).CurrentCell.Value, String)

        ' Cells past the month's last day hold "", so clicks on them open nothing. Any other value
        ' is a day number, which CInt converts back.
        If theSyukujitsu <> "" Then

            '祝日を次の関数の引数にして入力画面を呼ぶ
            Dim inputForm As New frmInput
            inputForm.Tuki = theTuki + 1
            inputForm.Hi = CInt(theSyukujitsu)
            inputForm.ShowDialog()
            inputForm.Dispose()

        End If
        ' Drops the highlight after every click so no cell stays marked as selected.
        CType(sender, DataGridView).ClearSelection()

    End Sub

    Private Sub ToolTip1_Popup(ByVal sender As Object, ByVal e As System.Windows.Forms.PopupEventArgs) Handles ToolTip1.Popup
        ' Uses the same two-digit name suffix as the click handler, so the title reads "1月" to
        ' "12月". This relies on tooltips being attached only to the month grids.
        Dim theTuki As Int32 = CType(Strings.Right(e.AssociatedControl.Name, 2), Int32)

        ToolTip1.ToolTipTitle = (theTuki + 1).ToString & "月"

    End Sub

    Private Sub Check1_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check1.CheckStateChanged
        If Check1.CheckState = CheckState.Checked Then
            ' Checking the box suppresses all tooltips; unchecking restores them.
            ToolTip1.Active = False
        Else
            ToolTip1.Active = True
        End If
    End Sub

#Region "前処理系サブ"
    Private Sub kinenbiXmlInitializeSub()
        Dim theXmlText As String

        'XMLオブジェクトの初期化
        xmlDoc = New Xml.XmlDocument

        'XMLファイルが無かったらXMLファイルを作成する
        If Not System.IO.File.Exists(kinenbiXmlFile) Then

            ' A missing file is created with an empty shift_jis root element, so the Load below
            ' always has a file to read.
            theXmlText = "<?xml version='1.0' encoding='shift_jis'?><記念日Root></記念日Root>"
            Try
                xmlDoc.LoadXml(theXmlText)

                xmlDoc.Save(kinenbiXmlFile)

            Catch ex As Xml.XmlException
                MsgBox("記念日XMlの初期化の際にエラーが発生しました。" & vbCrLf & ex.ToString, MsgBoxStyle.Critical)

                ' On this failure the document is neither saved nor loaded, and xmlRoot is left
                ' unset.
                Exit Sub
            End Try

        End If

        Try
            'XMLファイルのオブジェクト化
            xmlDoc.Load(kinenbiXmlFile)

            'XMLルートセット
            xmlRoot = xmlDoc.DocumentElement()

        Catch ex As Exception

            ' A file that fails to parse is only reported, so later XPath queries run against
            ' whatever xmlDoc holds.
            MsgBox("記念日XMLファィルが壊れているようです。" & vbCrLf & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation)

        End Try

    End Sub

    Private Sub GetudoAreaInitSub()
        Dim i As Int32

        For i = 0 To 11
            '月度単位のラベルを１２項目分作成（新規作成）
            yyLabel(i) = New Label
            ' The labels are only styled here. Their size and position are set in
            ' DataGridViewInitSub once the grids exist.
            Me.Controls.Add(yyLabel(i))
            yyLabel(i).BackColor = BaseMiddleColor
            yyLabel(i).BorderStyle = BorderStyle.FixedSingle
            yyLabel(i).TextAlign = ContentAlignment.MiddleCenter
            Dim fam As New FontFamily("Times New Roman")
            yyLabel(i).Font = New Font(fam, 9, FontStyle.Bold Or FontStyle.Italic)
            yyLabel(i).Visible = True
        Next

    End Sub

    Private Sub DataGridViewInitSub()
        Dim lp1 As Int32

        '各月度ごとに日付を入力するための用紙（データグリッド）を１２個作る
        '最初は１月度のデータグリッドを作る
        For lp1 = 0 To 11

            DataGridView1(lp1) = New DataGridView
            ' The zero-padded suffix, e.g. "_07", is what the click and popup handlers parse back
            ' into the month.
            DataGridView1(lp1).Name = "DataGridView1_" & lp1.ToString("00")
            'デフォルトの大きさ（偏差入力用最も高い物を基準）
            DataGridView1(lp1).Size = New Size(BaseLabel.Width, CType(82 * perDPIY, Int32))

            DataGridView1(lp1).Cursor = Cursors.Hand
            DataGridView1(lp1).AllowUserToResizeColumns = False
            DataGridView1(lp1).AllowUserToResizeRows = False
            ' 新規行は作らない（Mono は新規行のセルの値を表示しない）
            DataGridView1(lp1).AllowUserToAddRows = False

            DataGridView1(lp1).ShowCellToolTips = False

            '作成したデータグリッドをフォーム上にセット
            Me.Controls.Add(DataGridView1(lp1))

            '行数と桁数をセット
            DataGridView1(lp1).RowCount = 5
            DataGridView1(lp1).ColumnCount = 7

            DataGridView1(lp1).AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None

            'スクロールバーの表示（非表示？）
            DataGridView1(lp1).ScrollBars = ScrollBars.None

            'ヘッダーの非表示化
            DataGridView1(lp1).ColumnHeadersVisible = False

            '大きさ自動
            For col = 0 To DataGridView1(lp1).ColumnCount - 1
                DataGridView1(lp1).Columns(col).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                ' The same weight on all seven columns splits the grid width evenly among them.
                DataGridView1(lp1).Columns(col).FillWeight = 10
            Next

            '行ヘッダー(行番号)の非表示化
            DataGridView1(lp1).RowHeadersVisible = False
            ' 列の幅を Fill で割り付け直す（Mono は行ヘッダーを消しても再計算しない）
            DataGridView1(lp1).PerformLayout()

            '行の基本フォント
            DataGridView1(lp1).RowsDefaultCellStyle.Font = New Font("Arial", 8)

            '各行の縦幅を設定
            Dim row As Int32
            For row = 0 To DataGridView1(lp1).RowCount - 1
                ' At 144 DPI (perDPIY = 1.5) each row is 24 px, so five rows take 120 px of the
                ' 123 px grid height.
                DataGridView1(lp1).Rows(row).Height = CType(16 * perDPIY, Int32)
            Next

            '表の枠
            DataGridView1(lp1).CellBorderStyle = DataGridViewCellBorderStyle.None
            'セル内の表示位置
            For col = 0 To DataGridView1(lp1).ColumnCount - 1
                DataGridView1(lp1).Columns(col).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Next

            '並び替えできないようにする
            For col = 0 To DataGridView1(lp1).ColumnCount - 1
                DataGridView1(lp1).Columns(col).SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            '選択された時、セル単位で選択できるようにする
            DataGridView1(lp1).SelectionMode = DataGridViewSelectionMode.CellSelect
            DataGridView1(lp1).ClearSelection()
            ' One shared handler serves all twelve grids; it tells them apart by name.
            AddHandler DataGridView1(lp1).CellClick, AddressOf DataGridView1_CellClick
        Next

        'データグリッドを作ったのでそのぶん月度ラベルを大きくする
        yyLabel(0).Width = DataGridView1(0).Width
        yyLabel(0).Height = BaseLabel.Height
        yyLabel(0).Left = BaseLabel.Left
        yyLabel(0).Top = BaseLabel.Top

        DataGridView1(0).Left = yyLabel(0).Left
        DataGridView1(0).Top = yyLabel(0).Bottom + 1

        Dim lp3 As Int32
        ' Arranges three rows of four months. lp4 is the month index, e.g. lp2 = 1, lp3 = 2 gives
        ' 6 (July), placed 4×perDPIX right of label 5 and 4×perDPIY below grid 2. Index 0 is
        ' skipped because it was positioned above.
        For lp2 = 0 To 2
            For lp3 = 0 To 3
                Dim lp4 As Int32 = lp2 * 4 + lp3
                If lp4 > 0 Then
                    yyLabel(lp4).Width = yyLabel(0).Width                                           'データグリッドの大きさに月度ラベルを合わせる
                    yyLabel(lp4).Height = yyLabel(0).Height
                    If lp3 = 0 Then
                        yyLabel(lp4).Left = yyLabel(0).Left                                         'フォームの左端にあわせる
                        DataGridView1(lp4).Left = yyLabel(0).Left
                    Else
                        yyLabel(lp4).Left = yyLabel(lp4 - 1).Right + (4 * perDPIX)
                        DataGridView1(lp4).Left = yyLabel(lp4).Left
                    End If
                    If lp2 = 0 Then
                        yyLabel(lp4).Top = yyLabel(0).Top                                           'フォームの上端にあわせる
                        DataGridView1(lp4).Top = DataGridView1(0).Top
                    Else
                        yyLabel(lp4).Top = DataGridView1(lp4 - 4).Bottom + (4 * perDPIY)
                        DataGridView1(lp4).Top = yyLabel(lp4).Bottom + 1
                    End If
                    yyLabel(lp4).Visible = True
                    DataGridView1(lp4).Visible = True
                End If
            Next lp3
        Next lp2

    End Sub

    Private Sub DataGridViewEditSub()
        ' Only the current year is used, so holidays follow this year's dates.
        Dim thisYear As String = Year(CDate(Today.ToString("yyyy/MM/dd")))

        For lp1 As Int32 = 0 To 11
            '各ラベルに月数を割り振る
            yyLabel(lp1).Text = (lp1 + 1).ToString

            Dim lastDay As Int32 = 31

            'その月の最終日を求め、それにもとづいてデータグリッドに日付を振る
            If lp1 + 1 = 2 Then
                ' February always gets 29 cells, whatever the year.
                lastDay = 29
            End If
            If lp1 + 1 = 4 Then
                lastDay = 30
            End If
            If lp1 + 1 = 6 Then
                lastDay = 30
            End If
            If lp1 + 1 = 9 Then
                lastDay = 30
            End If
            If lp1 + 1 = 11 Then
                lastDay = 30
            End If

            Dim lp10 As Int32 = lastDay - 1
            For i As Int32 = 0 To DataGridView1(lp1).RowCount - 1
                For col = 0 To DataGridView1(lp1).ColumnCount - 1
                    '各データグリッドに１から順にその月の最終日までを順に振ってゆく
                    DataGridView1(lp1).Rows(i).Cells(col).Value = IIf(i * 7 + col <= lp10, i * 7 + col + 1, "")
                Next col
            Next

            '国民の祝日を設定する
            For day As Int32 = 0 To lp10
                With New KokuminSyukujitsu(thisYear & "/" & Format(lp1 + 1, "00") & "/" & Format(day + 1, "00"))
                    If .SyukujitsuPro <> "" Then
                        ' A zero-based day maps to row day \ 7 and column day Mod 7, e.g. day 17
                        ' (the 18th) lands at row 2, col 3. Holidays are coloured green.
                        DataGridView1(lp1).Rows(day \ 7).Cells(day Mod 7).Style.BackColor = ColorTranslator.FromHtml("#AAFFAA")
                    End If
                End With
            Next

            Dim mmdd As String
            '記念日を設定する
            For day As Int32 = 0 To lp10
                mmdd = CStr(lp1 + 1).PadLeft(2, "0") & "/" & CStr(day + 1).PadLeft(2, "0")
                ' Anniversary elements are matched by a zero-padded MM/DD date attribute, e.g.
                ' "03/05". This loop runs after the holiday loop, so pink overrides green on dates
                ' that are both.
                xmlNode = xmlDoc.SelectSingleNode("//記念日[@date='" & mmdd & "']")
                If xmlNode IsNot Nothing Then
                    DataGridView1(lp1).Rows(day \ 7).Cells(day Mod 7).Style.BackColor = ColorTranslator.FromHtml("#FFAAAA")
                End If
            Next
        Next lp1

    End Sub

    Public Sub SetToolTipSub()

        Dim thisYear As String
        Dim thisTuki As Int32
        Dim thisHi As Int32
        Dim theString As String
        Dim kmin As KokuminSyukujitsu
        Dim mmdd As String
        Dim syukujitsu As String
        Dim lastDay As Int32
        Dim AL As ArrayList
        Dim theKinenbi As String
        Dim kinenbi() As String
        Dim kLength As Int32

        For thisTuki = 1 To 12
            thisYear = Year(CDate(Today.ToString("yyyy/MM/dd")))
            'その月の最終日を求める
            lastDay = 31
            If thisTuki = 2 Then lastDay = 29
            If thisTuki = 4 Then lastDay = 30
            If thisTuki = 6 Then lastDay = 30
            If thisTuki = 9 Then lastDay = 30
            If thisTuki = 11 Then lastDay = 30
            theString = ""
            For thisHi = 1 To lastDay
                AL = New System.Collections.ArrayList

                '記念日があるときはそれを追加
                mmdd = thisTuki.ToString("00") & "/" & thisHi.ToString("00")
                xmlNode = xmlDoc.SelectSingleNode("//記念日[@date='" & mmdd & "']")
                If xmlNode IsNot Nothing Then
                    ' The element's first child holds a comma-separated list. Each entry is
                    ' right-trimmed and listed before the holiday name.
                    theKinenbi = xmlNode.FirstChild.Value
                    kinenbi = theKinenbi.Split(","c)
                    kLength = UBound(kinenbi)
                    For i As Int32 = 0 To kLength
                        AL.Add(RTrim(kinenbi(i)))
                    Next i
                End If

                kmin = New KokuminSyukujitsu(thisYear & "/" & thisTuki.ToString("00") & "/" & thisHi.ToString("00"))
                syukujitsu = kmin.SyukujitsuPro

                If syukujitsu <> "" Then
                    AL.Add(syukujitsu)
                End If

                If AL.Count > 0 Then
                    ' Each date with entries adds an unpadded "M/D" line, then one line per entry
                    ' indented five spaces. A month with no entries gets an empty tooltip.
                    theString = theString & thisTuki.ToString() & "/" & thisHi.ToString() & vbCrLf
                    For Each s As String In AL
                        theString = theString & Space(5) & s & vbCrLf
                    Next
                End If

                AL = Nothing
            Next
            ToolTip1.SetToolTip(DataGridView1(thisTuki - 1), theString)
        Next
    End Sub
#End Region


End Class
