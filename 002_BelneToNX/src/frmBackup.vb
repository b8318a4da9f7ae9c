' Copies the whole data root folder MyGardenPath into a new timestamped subfolder of a folder the
' user picks, then deletes the oldest such backup folders beyond a chosen count. The target folder
' and the count are read from and saved to settings through GetRegInfo and SaveRegInfo.
' GoBtn_Click checks the target, then doBackup runs BackupReady, which checks space and sets
' SubFolder. Next goBackupEngine counts files and copies them through the recursive
' FolderFileCopySub. Last, BkupFolderGet lists and sorts the existing backups, and doBackup prunes
' them.
Imports System.IO
Imports TALNOREL_ClassLibrary

Public Class frmBackup

    ''' <summary>
    ''' Stays False until Shown, so the SelectedIndexChanged raised when Load sets ComboBox1.Text
    ''' does not write the count back to settings.
    ''' </summary>
    Private LoadSw As Boolean
    Private TarFolder As String
    Private BkupLoop As Integer
    Private LocationX As Integer
    Private LocationY As Integer
    ''' <summary>
    ''' Parallel arrays filled by BkupFolderGet and sorted together by creation stamp, oldest first,
    ''' so index 0 is the first folder to prune.
    ''' </summary>
    Private dirPathTbl() As String
    Private crDateTbl() As String
    ''' <summary>
    ''' Full path of this run's backup folder; BackupReady sets it, and goBackupEngine and
    ''' FolderFileCopySub need it set first.
    ''' </summary>
    Private SubFolder As String
    ''' <summary>
    ''' fCtr1 is the total file count from FileCount and fCtr3 the running copy count; together they
    ''' form the "copied/total" progress text.
    ''' </summary>
    Private fCtr1 As Integer
    Private fCtr2 As Integer
    Private fCtr3 As Integer

    ''' <summary>
    ''' Must be set before the form loads, because Load places the form at LocationX and LocationY.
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

    Private Sub frmBackup_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Location = New Point(LocationX, LocationY)

        TarFolder = GetRegInfo("Backup", "TarFolder", "")
        TextBox1.Text = TarFolder
        TextBox1.ReadOnly = True
        TextBox1.BackColor = Color.WhiteSmoke
        ToolTip1.SetToolTip(TextBox1, TarFolder)
        ToolTip1.IsBalloon = True

        ' Falls back to 5 generations when no stored value exists.
        BkupLoop = CInt(GetRegInfo("Startup", "BkupLoop", "5"))
        ComboBox1.Items.Clear()
        For i As Integer = 1 To 30
            ComboBox1.Items.Add(i)
        Next
        ' Selects the matching item among 1 to 30.
        ComboBox1.Text = BkupLoop

        ssLabel1.Text = ""
        ssLabel2.Text = ""

    End Sub

    Public Sub frmBackup_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        Dim cGdt As New Gradation
        cGdt.ControlGradation(Me, e.Graphics, BaseMiddleColor, BaseLightColor, System.Drawing.SystemColors.Control, 3)

    End Sub

    Private Sub frmBackup_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        LoadSw = True

    End Sub

    Private Sub selBtn_Click(sender As Object, e As EventArgs) Handles selBtn.Click

        Using dialog As New FolderBrowserDialog
            dialog.RootFolder = Environment.SpecialFolder.MyComputer
            dialog.ShowNewFolderButton = True
            dialog.SelectedPath = TarFolder
            dialog.Description = "バックアップ先のフォルダを指定して下さい"

            If dialog.ShowDialog() = DialogResult.OK Then

                TarFolder = dialog.SelectedPath

                ' TextBox1 shows the string CompactPath returns, while the full path goes to the
                ' tooltip and to settings.
                Dim c1 As New CompactPath(TarFolder, TextBox1, Me)
                TextBox1.Text = c1.CompactPathStringPro
                c1 = Nothing
                ToolTip1.SetToolTip(TextBox1, TarFolder)

                SaveRegInfo("Backup", "TarFolder", TarFolder)

            End If
        End Using

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged

        If LoadSw = True Then
            SaveRegInfo("Startup", "BkupLoop", ComboBox1.Text)
            BkupLoop = CInt(ComboBox1.Text)
        End If

    End Sub

    Private Sub CloseBtn_Click(sender As Object, e As EventArgs) Handles CloseBtn.Click

        Me.Close()

    End Sub

    Private Sub GoBtn_Click(sender As Object, e As EventArgs) Handles GoBtn.Click

        ' An empty target is refused. So is a target whose leading characters equal MyGardenPath.
        ' For example, with MyGardenPath "D:\Data" and target "D:\Data\Bk", the first 7 characters
        ' match and the backup is refused.
        If TarFolder = "" Then
            MsgBox("バックアップ先のフォルダを指定して下さい", MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
            Return

        ElseIf TarFolder.Length >= MyGardenPath.Length Then
            If TarFolder.Substring(0, MyGardenPath.Length) = MyGardenPath Then
                MsgBox("バックアップ先のフォルダがデータ用ルートフォルダと重複しています" & vbCrLf & "この指定は不適切なためバックアップできません", MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
                Return

            End If
        End If

        ' The button is disabled while the copy runs, because the DoEvents calls during the copy
        ' keep processing clicks.
        GoBtn.Enabled = False
        Cursor.Current = Cursors.WaitCursor
        Dim rtn8 As Integer = CInt(doBackup())
        Cursor.Current = Cursors.Default

        ' After success the Go button stays disabled, so only one backup runs per opening of the
        ' form; after failure it is enabled again for a retry.
        If rtn8 = True Then
            ssLabel1.Text = "　　簡易バックアップが正常に終了しました"
            ssLabel1.ForeColor = Color.Red
            ssLabel2.Text = ""
            GoBtn.Enabled = False
            CloseBtn.Enabled = True

        Else
            ssLabel1.Text = ""
            ssLabel2.Text = ""
            GoBtn.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Each stage returns False at once on failure. Failures while pruning old backups do not
    ''' change the result, which keeps the True assigned by goBackupEngine.
    ''' </summary>
    Private Function doBackup() As Boolean

        doBackup = BackupReady()

        If doBackup = False Then Return False

        doBackup = goBackupEngine()

        If doBackup = False Then Return False

        ' バックアップ世代管理
        Dim rtn4 As Integer = CInt(BkupFolderGet())

        ' The count includes the backup just made. With BkupLoop 5 and 7 backup folders, i runs
        ' from 0 to 1 and the two oldest entries are deleted.
        If rtn4 > BkupLoop Then
            For i As Integer = 0 To rtn4 - BkupLoop - 1
                Dim jFlg As Boolean = False
                Dim wkSub As Integer = 0

                ' Tries each deletion up to 10 times, 500 ms apart, then reports the folder and
                ' moves on to the next one.
                While jFlg = False
                    Try
                        Directory.Delete(dirPathTbl(i), True)
                        jFlg = True

                    Catch ex As Exception
                        System.Threading.Thread.Sleep(500)
                        wkSub = wkSub + 1

                        If wkSub = 10 Then
                            jFlg = True
                            MsgBox("世代数をオーバーした過去のバックアップフォルダを削除できませんでした。" & vbCrLf & "マニュアルで削除して下さい。" & vbCrLf & vbCrLf & dirPathTbl(i) & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
                        End If

                    End Try

                End While
            Next i
        End If

    End Function

    Private Function BackupReady() As Boolean

        Dim i As Integer
        BackupReady = False

        If Directory.Exists(TarFolder) Then
            ' The timestamp has one-second resolution and makes each run's folder name unique.
            Dim nowString As String = Now.ToString("yyyyMMdd_HHmmss")

            SubFolder = TarFolder & "\" & "MyGardenBackup" & nowString
            ssLabel1.Text = SubFolder & "へﾊﾞｯｸｱｯﾌﾟ中です..."
            System.Windows.Forms.Application.DoEvents()

            ssLabel2.Text = "空き容量を確認中です"
            ssLabel2.ForeColor = Color.Blue

            ' The size of the data root in KB is compared below against the free space, also in
            ' KB.
            i = CInt(Int(GetDirectorySize(New System.IO.DirectoryInfo(MyGardenPath)) / 1024.0))

            Dim dr As DriveInfo = Nothing
            Try
                dr = New DriveInfo(TarFolder)
            Catch ex As ArgumentException
            End Try

            ' AvailableFreeSpace is the space available to the current user on the drive of
            ' TarFolder. When TarFolder has no drive letter (a network share), the check is skipped.
            If dr IsNot Nothing AndAlso Int(dr.AvailableFreeSpace / 1024.0) < i Then
                MsgBox("バックアップ先に十分な空き容量がありません。バックアップ処理を中断します", MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
                BackupReady = False

            Else
                BackupReady = True
            End If

        Else
            MsgBox("バックアップ先のフォルダが存在しません。バックアップ処理を中断します", MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
            BackupReady = False
        End If

    End Function

    Private Function goBackupEngine() As Boolean

        Try
            ' Any exception while creating, counting or copying is reported with its full text and
            ' returns False; files already copied remain in SubFolder.
            If Not Directory.Exists(SubFolder) Then
                Directory.CreateDirectory(SubFolder)
            End If

            ssLabel2.Text = "ファイル件数をカウントしています"
            System.Windows.Forms.Application.DoEvents()

            fCtr1 = FileCount(MyGardenPath)

            ssLabel2.Text = "バックアップ中です"
            ssLabel2.ForeColor = Color.Red
            System.Windows.Forms.Application.DoEvents()

            fCtr3 = 0
            FolderFileCopySub(MyGardenPath)
            ssLabel2.Text = ""

            goBackupEngine = True
            Exit Function

        Catch ex As Exception
            ssLabel2.Text = ""
            MsgBox("バックアップ中に異常が発生しました。OKボタンを押すと処理を続けます｡" & vbCrLf & vbCrLf & ex.ToString(), MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
            goBackupEngine = False
            Exit Function
        End Try

    End Function

    ''' <summary>
    ''' Goes depth first, handling subfolders before the files of fo. The destination path is
    ''' SubFolder plus the part of the source path after the first Len(MyGardenPath) characters. For
    ''' example, with MyGardenPath "D:\Data\", the file "D:\Data\a\b.txt" maps to SubFolder &amp;
    ''' "\a\b.txt".
    ''' </summary>
    Private Sub FolderFileCopySub(ByVal fo As String)
        Dim ss1() As String = Directory.GetDirectories(fo)
        Dim fd As String

        For Each fd In ss1
            FolderFileCopySub(fd)
        Next fd

        Dim ss2() As String = Directory.GetFiles(fo)
        Dim fn As String

        For Each fn In ss2
            ' Destination folders are created only when fo holds files, so empty source folders
            ' are not reproduced.
            If Not Directory.Exists(SubFolder & "\" & Mid(fo, Len(MyGardenPath) + 1)) Then
                Directory.CreateDirectory(SubFolder & "\" & Mid(fo, Len(MyGardenPath) + 1))
            End If
            fCtr3 = fCtr3 + 1
            File.Copy(fn, SubFolder & "\" & Mid(fn, Len(MyGardenPath) + 1))

            ssLabel2.Text = fCtr3 & "/" & fCtr1
            System.Windows.Forms.Application.DoEvents()
        Next fn

    End Sub

    ''' <summary>
    ''' Returns the number of "MyGardenBackup*" folders directly under TarFolder, or 0 when there
    ''' are none or TarFolder is missing. The creation stamps have a fixed width, so sorting them as
    ''' strings puts them in time order.
    ''' </summary>
    Private Function BkupFolderGet() As Integer
        Dim i As Integer = -1

        If Directory.Exists(TarFolder) Then
            Dim s1() As String = Directory.GetDirectories(TarFolder, "MyGardenBackup*", SearchOption.TopDirectoryOnly)
            Dim s2 As String
            For Each s2 In s1
                i = i + 1
                ReDim Preserve crDateTbl(i)
                ReDim Preserve dirPathTbl(i)
                crDateTbl(i) = Directory.GetCreationTime(s2).ToString("yyyyMMddHHmmssfff")
                dirPathTbl(i) = s2
            Next s2

            If i >= 0 Then
                Array.Sort(crDateTbl, dirPathTbl)
            End If
        End If

        BkupFolderGet = i + 1
    End Function

    ''' <summary>
    ''' Gives the total used as the denominator of the progress text during copying.
    ''' </summary>
    Function FileCount(ByVal fo As String) As Integer     ' フォルダ以下のファイル数を再帰的にカウント
        Dim ss1() As String
        Dim fd As String
        Dim ss2() As String
        Dim fn As String

        FileCount = 0
        ss2 = Directory.GetFiles(fo)

        For Each fn In ss2
            FileCount = FileCount + 1
        Next fn

        ss1 = Directory.GetDirectories(fo)

        For Each fd In ss1
            FileCount = FileCount + FileCount(fd)
        Next fd

    End Function

    ''' <summary>
    ''' Swaps the help icon to show hover.
    ''' </summary>
    Private Sub OnePointButton_MouseEnter(sender As Object, e As EventArgs) Handles OnePointButton.MouseEnter
        OnePointButton.Image = My.Resources.OnePointIcon2
    End Sub

    Private Sub OnePointButton_MouseLeave(sender As Object, e As EventArgs) Handles OnePointButton.MouseLeave
        OnePointButton.Image = My.Resources.OnePointIcon1
        ' Deactivating ToolTip2 hides the explanation balloon shown by the click handler.
        ToolTip2.Active = False
    End Sub

    Private Sub OnePointButton_MouseClick(sender As Object, e As MouseEventArgs) Handles OnePointButton.MouseClick

        ToolTip2.Active = True
        ToolTip2.IsBalloon = True
        ToolTip2.UseAnimation = True
        ToolTip2.UseFading = True
        ToolTip2.ToolTipIcon = ToolTipIcon.Info
        ToolTip2.ToolTipTitle = "簡易バックアップ機能の説明"
        Dim s As String = ""
        s &= "データ保全のため､徒然MyGarden.NXのデータを指定したフォルダにバックアップする機能です。" & vbCrLf
        s &= "①バックアップ対象は、データ用ルートフォルダ全体です。" & vbCrLf
        s &= "②世代管理機能によって、データの安全性がさらに高まります。" & vbCrLf
        s &= "  この機能は、指定した世代数分のバックアップデータを保持しておく機能です。" & vbCrLf
        s &= "③リストア機能は備えていません。" & vbCrLf
        s &= "  リストアが必要な場合はエクスプローラなどを利用してルートフォルダに戻して下さい。"
        ToolTip2.SetToolTip(OnePointButton, " ")
        ' The balloon is anchored at the centre of the button and stays until MouseLeave
        ' deactivates ToolTip2.
        ToolTip2.Show(s, OnePointButton, New Point(CInt(OnePointButton.Width / 2.0), CInt(OnePointButton.Height / 2.0)))

    End Sub

End Class
