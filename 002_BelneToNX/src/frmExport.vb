' Exports the recorded days found under the data folder into one Shift_JIS text file that the user
' picks, then lets the user open that file. The Export button calls the dialog function, which
' stores the chosen path in filePath and runs the export engine. The engine's result decides
' whether the Editor button is enabled and whether the status label shows again. The Editor button
' reads the same filePath, so it has something to open only after an export succeeds.
Imports System.IO
Imports System.Text

Friend Class frmExport
    ''' <summary>
    ''' Set only after the save dialog returns OK; the Editor button opens this path.
    ''' </summary>
    Private filePath As String

    ''' <summary>
    ''' Filled through the two write-only properties below. The caller must set them before the form
    ''' loads, because Load moves the window to this point.
    ''' </summary>
    Private LocationX As Integer
    Private LocationY As Integer
    Public WriteOnly Property LocationXLink() As Integer
        Set(ByVal value As Integer)
            LocationX = value
        End Set
    End Property
    Public WriteOnly Property LocationYLink() As Integer
        Set(ByVal value As Integer)
            LocationY = value
        End Set
    End Property

    ''' <summary>
    ''' Resets the path and labels and disables the Editor button, so it stays off until an export
    ''' succeeds.
    ''' </summary>
    Private Sub frmExport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        filePath = ""

        Label1.Text = ""
        Label2.Text = "下の「実行」ボタンをクリックして下さい。" & vbCrLf &
                      "エクスポート先フォルダを選択するとエクスポート処理が始まります。"
        Label2.Visible = True

        EditorBtn.Enabled = False

        '起動位置
        Me.Location = New System.Drawing.Point(LocationX, LocationY)

    End Sub

    ''' <summary>
    ''' Redraws the gradient background on every paint, so it is repainted after resizing or when
    ''' the window is uncovered.
    ''' </summary>
    Public Sub frmExport_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim Grad1 As New TALNOREL_ClassLibrary.Gradation
        Call Grad1.ControlGradation(Me, e.Graphics, BaseMiddleColor, BaseLightColor, SystemColors.Control, 3)
    End Sub

    ''' <summary>
    ''' Both buttons are disabled while the export runs. Afterwards Export is enabled again, and
    ''' Editor and the status label follow the result: if the dialog is cancelled or the export
    ''' fails, the label stays hidden and Editor stays off.
    ''' </summary>
    Private Sub ExportBtn_Click(sender As Object, e As EventArgs) Handles ExportBtn.Click
        Dim flg As Boolean

        'ボタンにフォーカスを当てないように
        ExportBtn.Enabled = False
        EditorBtn.Enabled = False

        Label1.Text = ""
        Label2.Visible = False

        ' Lets the cleared labels repaint before the dialog and the export block the UI thread.
        Application.DoEvents()  '表示の更新

        flg = ExportGoFunc()

        ExportBtn.Enabled = True
        EditorBtn.Enabled = flg

        Label2.Visible = flg

    End Sub

    Private Sub EditorBtn_Click(sender As Object, e As EventArgs) Handles EditorBtn.Click

        'メモ帳起動
        Call EditorGoSub()

    End Sub

    Private Sub CloseBtn_Click(sender As Object, e As EventArgs) Handles CloseBtn.Click
        '終了
        Me.Close()
    End Sub

    Private Function ExportGoFunc() As Boolean
        'エクスポート1

        Using dialog As New SaveFileDialog
            'ファイルが存在しないときに警告を表示するか
            dialog.CheckFileExists = True

            '初期表示するファイル名
            dialog.FileName = "新しいファイル.txt"
            '起動するフォルダ
            dialog.InitialDirectory = Path.GetPathRoot(Application.StartupPath)
            '[ファイルの種類]に表示するフィルタ
            dialog.Filter = "すべてのファイル (*.*)|*.*|テキストファイル (*.txt)|*.txt"
            '[ファイルの種類]で起動する番号
            dialog.FilterIndex = 2
            'ダイアログボックスのタイトル
            dialog.Title = "出力先ファイルを選択して下さい"

            '閉じる前にカレントディレクトリを復元する
            dialog.RestoreDirectory = True
            '拡張子をつける
            dialog.AddExtension = True
            '既存のファイル名を入力したときに警告を表示する
            dialog.OverwritePrompt = True
            '「ファイル名」で必ず指定しなければならないことを指定する
            dialog.CheckFileExists = False
            ' CheckFileExists is set to False last, so it overrides the True set earlier and lets
            ' the user give a new file name.
            dialog.CheckPathExists = True

            If dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                filePath = dialog.FileName

                Label1.Text = filePath

                Label2.Text = "エクスポートを実行中です。暫くお待ち下さい"
                Application.DoEvents()  '表示の更新

                ' This is reached only after OK is clicked, and its result becomes this function's
                ' result; Cancel returns False without writing anything.
                Return ExportEngine()   'エクスポート実行
            Else
                Return False
            End If

        End Using


    End Function

    ''' <summary>
    ''' Any exception, from the folder scan, date parsing or writing, stops the whole export, shows
    ''' the message box and returns False. The Finally block closes the writer in every case, so the
    ''' file handle is released.
    ''' </summary>
    Private Function ExportEngine() As Boolean
        'エクスポート本体

        Dim sw As StreamWriter = Nothing
        Try
            ' Counts the qualifying .dat files that were processed. It counts a file even if its
            ' read returned Nothing.
            Dim counter As Integer = 0

            '書き込むファイルが既に存在している場合は、上書きする
            sw = New StreamWriter(filePath, False, Encoding.GetEncoding("Shift_Jis"))


            '*** フォルダ情報から年月を取得・以降年月単位に処理を行う
            Dim arrayX1() As String = Directory.GetDirectories(MyGardenPath)
            ' The folders are sorted here, and the files of each folder are sorted below. With
            ' fixed-length digit names, this writes the output in ascending name order.
            Array.Sort(arrayX1)

            For Each ichi As String In arrayX1
                Dim cYYYYMM As String = Path.GetFileName(ichi)

                ' Only folders whose name is numeric and exactly six characters long are read; all
                ' other folders are skipped.
                If IsNumeric(cYYYYMM) And Len(cYYYYMM) = 6 Then

                    Dim arrayX2() As String = Directory.GetFiles(ichi)
                    Array.Sort(arrayX2)

                    For Each file As String In arrayX2
                        Dim cMMDD As String = Path.GetFileNameWithoutExtension(file)
                        Dim cExt As String = Path.GetExtension(file)

                        ' A file must have an eight-character numeric name and the exact extension
                        ' ".dat"; any other file is ignored.
                        If IsNumeric(cMMDD) AndAlso Len(cMMDD) = 8 AndAlso cExt = ".dat" Then

                            ' Splits the name into four, two and two characters joined by slashes,
                            ' and converts the result to a Date. If the name is not a valid date,
                            ' an exception ends the export through the Catch block.
                            Dim dtDate As Date = cMMDD.Substring(0, 4) & "/" & cMMDD.Substring(4, 2) & "/" & cMMDD.Substring(6, 2)

                            Dim data() As String = DiaryReadEngineFunc(dtDate, "all", Nothing)
                            If data Is Nothing Then
                                'このような処理はない（エラーがないため）が一応
                            Else

                                Dim dataBox() As String = Nothing

                                Dim LoopCount As Integer = -1

                                For i As Integer = 0 To data.GetUpperBound(0)

                                    Dim words() As String = data(i).Split(vbTab)

                                    Dim TmpCount As Integer = -1

                                    If LoopCount = -1 Then
                                        '初回
                                        LoopCount += 1
                                        ReDim Preserve dataBox(LoopCount)
                                        TmpCount = LoopCount
                                    Else
                                        '２回目以降

                                        '追加か新規かの判断
                                        For j As Integer = 0 To LoopCount
                                            ' A linear search for an existing group with the same
                                            ' key; TmpCount stays -1 when none is found.
                                            If dataBox(j).Split(vbTab)(0) = words(0) Then
                                                TmpCount = j
                                                Exit For
                                            End If
                                        Next

                                        If TmpCount = -1 Then
                                            '新規
                                            LoopCount += 1
                                            ReDim Preserve dataBox(LoopCount)
                                            TmpCount = LoopCount
                                        End If

                                    End If

                                    ' A newly added slot holds Nothing, which compares equal to ""
                                    ' in VB, so the key is written only once.
                                    If dataBox(TmpCount) = "" Then
                                        dataBox(TmpCount) = words(0) & vbTab & words(2)     '行作業番号、作業名
                                    Else
                                        dataBox(TmpCount) = dataBox(TmpCount) & vbTab & words(2)        '行作業番号、作業名
                                    End If

                                Next

                                For k As Integer = 0 To dataBox.GetUpperBound(0)

                                    Dim words() As String = dataBox(k).Split(vbTab)
                                    Dim cWeekday As String = WeekdayName(Weekday(dtDate), True, Microsoft.VisualBasic.FirstDayOfWeek.Sunday)

                                    ' Each output line has the date with its short weekday name,
                                    ' then the name returned for the group's key, then the whole
                                    ' group string with the key repeated.
                                    sw.WriteLine(dtDate & "(" & cWeekday & ")" & vbTab &
                                                BelneTo.NX.Module1.SakuNameGetFunc(words(0)) & vbTab &
                                                dataBox(k))
                                Next

                            End If

                            counter += 1

                        End If
                    Next
                End If
            Next

            ' The export still returns True when no days were found; only the status text differs.
            If counter > 0 Then
                Label2.Text = counter & " 日分のデータを出力しました"
            Else
                Label2.Text = "該当するデータは存在しませんでした"
            End If

            Return True

        Catch ex As Exception
            MsgBox("異常が発生して処理を続行できません。エクスポート先などを確認して下さい。" & vbCrLf & vbCrLf & ex.Message, vbCritical + vbMsgBoxSetForeground, "徒然MyGarden.NX")
            Return False
        Finally
            If sw IsNot Nothing Then
                sw.Close()
            End If
        End Try

    End Function

    Private Sub EditorGoSub()
        'メモ帳起動
        Try
            ' Does nothing if no file exists at filePath; if Process.Start fails, a message box is
            ' shown instead.
            If File.Exists(filePath) Then
                Call Process.Start(filePath)
            End If
        Catch ex As Exception
            MsgBox("エディタを起動できませんでした", vbCritical + vbMsgBoxSetForeground, "徒然MyGarden.NX")
        End Try
    End Sub

    ''' <summary>
    ''' Swaps the icon image while the pointer is over the help button.
    ''' </summary>
    Private Sub OnePointButton_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles OnePointButton.MouseEnter
        OnePointButton.Image = My.Resources.OnePointIcon2
    End Sub
    Private Sub OnePointButton_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles OnePointButton.MouseLeave
        OnePointButton.Image = My.Resources.OnePointIcon1
        ' Turns the tooltip off so that the balloon disappears when the pointer leaves.
        ToolTip1.Active = False
    End Sub
    Private Sub OnePointButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OnePointButton.Click

        'ToolTipの表示様式を定義する
        ToolTip1.Active = True
        ToolTip1.IsBalloon = True            'バルーンポップアップ画面
        ToolTip1.UseAnimation = True         'アニメーション動作
        ToolTip1.UseFading = True            '徐々に表示,徐々に消滅動作
        ToolTip1.ToolTipIcon = ToolTipIcon.Info  'アイコン表示
        ' The balloon stays visible for up to 30000 ms, which is 30 seconds.
        ToolTip1.AutoPopDelay = 30000
        ToolTip1.ToolTipTitle = "機能説明"

        'ToolTipの初期化
        Dim message As String = "①徒然MyGarden.NXで記録したデータをテキストファイルへエクスポートする機能です。" & vbCrLf &
                                "②エクスポートしたデータは他のソフトで利用することができます｡"
        ToolTip1.SetToolTip(OnePointButton, " ")
        ' Shows the balloon from the center of the help button.
        ToolTip1.Show(message, OnePointButton, New Point(OnePointButton.Width / 2, OnePointButton.Height / 2))

    End Sub


End Class
