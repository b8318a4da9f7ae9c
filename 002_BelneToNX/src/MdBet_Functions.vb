' Keeps four kinds of application state on disk and in shared module fields: a key/value settings
' XML file, per-day diary files, numbered undo/redo snapshot folders and anniversary/holiday
' lookups. Diary days live in MyGardenPath\yyyyMM\yyyyMMdd.dat as tab-separated lines, stored as
' UTF-8 bytes with every byte XORed with &HFF; the read, add, update and delete routines all go
' through DiaryReadEngineFunc and DiaryWriteEngineSub. An edit is bracketed by PreUndoDataSaveSub
' before it and UndoDataSaveSub after it, so each snapshot folder holds a "pre" and a "res" copy
' of the touched day files that doUndoSub and doRedoSub copy back. RegInfoInitializeSub must run
' before SaveRegInfo, GetRegInfo or RegInfoXmlSaveSub, because they all use xmlRegDoc and
' xmlRegRoot. Root-folder copying and RichTextBox paragraph numbering are self-contained helpers
' driven from the UI.
Option Explicit On

Imports System.IO
Imports System.Xml
Imports System.Windows.Forms

''' <summary>
''' Settings are elements named after a section, each with a key attribute and the value as text,
''' all held in xmlRegDoc under xmlRegRoot. Changes stay in memory until RegInfoXmlSaveSub writes
''' them out.
''' </summary>
Module MdRegInfo
    Public xmlRegDoc As XmlDocument                                 'Notify_文頭_XMLオブジェクトの定義
    Public xmlRegRoot As XmlElement
    Public xmlRegNode As XmlElement
    Public xmlRegNode1 As XmlElement                                '見出しノードを一旦保存する利用するノードオブジェクト
    ''' <summary>
    ''' xmlRegNode2 and xmlRegAttr2 are scratch fields that SaveRegInfo overwrites on every insert.
    ''' </summary>
    Public xmlRegNode2 As XmlElement                                '新規のノードに利用するノードオブジェクト
    Public xmlRegAttr1 As XmlAttribute
    Public xmlRegAttr2 As XmlAttribute
    '--//   引数  なし
    '--//   返値  なし
    '--//   機能/目的  RegInfoのXMLファイルの読み込み
    Public Sub RegInfoInitializeSub()
        ' A new document replaces any earlier one on each call, so in-memory changes not yet saved
        ' are discarded.
        xmlRegDoc = New XmlDocument
        ' When the file is missing, a skeleton with an empty root element is written first, so the
        ' load below always reads from disk. The shift_jis declaration also sets the encoding that
        ' later Save calls write with.
        If Not File.Exists(RegInfoXmlFile) Then                       'RegInfo.XMLの存在を確認
            Try
                xmlRegDoc.LoadXml("<?xml version='1.0' encoding='shift_jis'?>" + _
                                  "<MyGardenRegInfoRoot>" + _
                                  "</MyGardenRegInfoRoot>")
                xmlRegDoc.Save(RegInfoXmlFile)
            Catch ex As System.Xml.XmlException
                MsgBox("RegInfoXMlファイルの初期化の際にエラーが発生しました。" + vbCrLf + ex.ToString, _
                                     MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
                Exit Sub
            End Try
        End If

        Try
            ' The file is read with an explicit Shift_JIS reader so the bytes are decoded the same
            ' way they were written.
            Using reader As New StreamReader(RegInfoXmlFile, System.Text.Encoding.GetEncoding("SHIFT_JIS"))
                xmlRegDoc.Load(reader)
                reader.Close()
            End Using
            ' xmlRegRoot is set only after a successful load. If the load throws, the error box is
            ' shown and xmlRegRoot keeps its previous value, which is Nothing on a first call.
            xmlRegRoot = xmlRegDoc.DocumentElement
        Catch ex As Exception
            MsgBox("RegInfoXMLファィルが壊れているようです。" + vbCrLf + vbCrLf + _
                          ex.ToString, _
                          MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
            Exit Sub
        End Try

    End Sub

    '   Xmlの更新
    '--//   引数  なし
    '--//   返値  なし
    '--//   機能/目的 XMLファイルを更新するサブルーチン
    '           利用する際はRegInfoInitialize Subをコール
    Public Sub RegInfoXmlSaveSub()
        ' When the MyGardenPath folder is missing, nothing is written and no message appears. Only
        ' XmlException is caught here; I/O errors from Save propagate to the caller.
        If Directory.Exists(MyGardenPath) Then                         '最初からあるルーフフォルダーがあるかどうかチェック
            Try
                xmlRegDoc.Save(RegInfoXmlFile)
            Catch ex As XmlException
                MsgBox("RegInfoXmlファイルの更新の際エラーが発生しました。" + vbCrLf + vbCrLf + _
                       ex.ToString, _
                       MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
                Exit Sub
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Inserts or overwrites one setting in memory only. For example,
    ''' SaveRegInfo("Win","Width","800") adds &lt;Win key="Width"&gt;800&lt;/Win&gt; under the root,
    ''' and a second call with "900" just replaces the text. Both names are pasted into an XPath
    ''' string and into CreateElement, so pSection must be a valid element name and pKey must
    ''' contain no apostrophe.
    ''' </summary>
    Public Sub SaveRegInfo(ByVal pSection As String, ByVal pKey As String, _
                           ByVal pValue As String)
        Dim xmlRegR As XmlElement
        ' The "//" search matches the first such element at any depth, not only direct children of
        ' the root.
        xmlRegR = xmlRegDoc.SelectSingleNode("//" + pSection + "[@key='" + pKey + "']")
        If xmlRegR Is Nothing Then
            xmlRegNode2 = xmlRegDoc.CreateElement(pSection)
            xmlRegAttr2 = xmlRegDoc.CreateAttribute("key")
            xmlRegAttr2.Value = pKey
            xmlRegNode2.Attributes.Append(xmlRegAttr2)
            xmlRegNode2.AppendChild(xmlRegDoc.CreateTextNode(pValue))
            xmlRegRoot.AppendChild(xmlRegNode2)
        Else
            xmlRegR.InnerText = pValue
        End If
    End Sub
    ''' <summary>
    ''' pValue is the default returned when no element matches. For example,
    ''' GetRegInfo("Win","Width","640") returns "640" until a Width entry exists, and after that it
    ''' returns the stored text.
    ''' </summary>
    Public Function GetRegInfo(ByVal pSection As String, ByVal pKey As String, _
                           ByVal pValue As String) As String
        Dim retStr As String
        Dim xmlRegR As XmlElement
        xmlRegR = xmlRegDoc.SelectSingleNode("//" + pSection + "[@key='" + pKey + "']")
        If xmlRegR Is Nothing Then
            retStr = pValue
        Else
            retStr = xmlRegR.InnerText
        End If
        GetRegInfo = retStr
    End Function
End Module

'------------------------------------------------------------------
' ルートフォルダの変更
'------------------------------------------------------------------
Module MdRootPathChange
    '--//   引数  現在のルートフォルダ
    '--//   引数  新しいルートフォルダ
    '--//   引数  処理状況を表示するラベル
    '--//   返値  変更が完了したら True
    Public Function RootPathChange(ByRef sourceFolder As String, _
                                   ByRef destFolder As String, _
                                   ByRef lbl As Label) As Boolean
        ' Three confirmations come before any work: Yes/No here, then an information box, then
        ' OK/Cancel. Answering No or Cancel returns False and copies nothing.
        If MsgBox("ルートフォルダの変更が指定されました。" + vbCrLf + vbCrLf + _
                  "このまま続行すると、" + vbCrLf + _
                  "現在のルートフォルダ " + sourceFolder + " に含まれる全てのデータを、" + vbCrLf + _
                  "新しいルートフォルダ " + destFolder + " にコピーします。" + vbCrLf + vbCrLf + _
                  "このまま続行してもよろしいですか？", _
                  MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX") = MsgBoxResult.No Then
            RootPathChange = False
        Else
            MsgBox("他の徒然シリーズが起動中の場合は停止して下さい｡ ", _
                   MsgBoxStyle.Information + MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
            If MsgBox("容量が十分か否かチェックします", _
                      MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX") = MsgBoxResult.Cancel Then
                RootPathChange = False
            Else
                Dim dInfo As New DriveInfo(destFolder)
                Dim srcDirInfo As New DirectoryInfo(sourceFolder)
                ' Both sides are compared in whole KiB, truncated by Int. For example, 10,240,000
                ' free bytes gives 10000 and a 10,241,000-byte source also gives 10000, which is
                ' not less, so the copy goes ahead. The source size is whatever
                ' MdFileSystem.GetDirectorySize reports.
                If Int(dInfo.AvailableFreeSpace / 1024) < Int(MdFileSystem.GetDirectorySize(srcDirInfo) / 1024) Then   '空き容量のチェック
                    MsgBox("新しいルートフォルダを作成するための十分な空き容量がありません。処理を中断します", _
                           MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
                    RootPathChange = False
                Else
                    MsgBox("ＯＫボタンを押すと、ルートフォルダの変更処理を開始します｡ ", _
                           MsgBoxStyle.Information + MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
                    lbl.Text = "ルートフォルダを変更しています。暫くお待ち下さい。"
                    ' DoEvents lets the label repaint before the copy blocks the UI thread.
                    Application.DoEvents()
                    Cursor.Current = Cursors.WaitCursor
                    Try
                        ' Any exception from the copy resets the cursor and label and returns
                        ' False. Files already copied stay in destFolder, and sourceFolder is
                        ' never touched.
                        MdFileSystem.directoryCopySub(sourceFolder, destFolder)
                    Catch ex As Exception
                        Cursor.Current = Cursors.Default
                        lbl.Text = ""
                        MsgBox("新ルートフォルダへのコピー中に異常が発生しました（" & CStr(Err.Number) & "）。処理を中断します｡", _
                               MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
                        RootPathChange = False
                        Exit Function
                    End Try
                    Cursor.Current = Cursors.Default
                    lbl.Text = ""
                    MsgBox("ルートフォルダの変更処理が正常に終了しました｡ " + vbCrLf + _
                           "これからは " + destFolder + " をルートフォルダとして利用します。" + vbCrLf + vbCrLf + _
                           "引き続き以下の操作を行って下さい。" + vbCrLf + _
                           "  1.徒然MyGarden.NXを終了して下さい。" + vbCrLf + _
                           "  2.旧のルートフォルダ " + sourceFolder + " が不要ならば削除して下さい。" + vbCrLf + _
                           "  3.徒然MyGarden.NXを再起動して下さい。" + vbCrLf + _
                           "     ↓" + vbCrLf + _
                           "この後､通常どおり徒然MyGarden.NXを利用することができます。", _
                           MsgBoxStyle.Information + MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
                    ' True is returned only after the whole copy finishes. This routine changes no
                    ' setting itself; the message tells the user to restart.
                    RootPathChange = True
                End If
            End If
        End If
    End Function
End Module

''' <summary>
''' UndoCtr is the number of the current snapshot folder under UndoFolder (00001, 00002, …), and 0
''' means nothing left to undo. UndoMaxCtr is the highest folder that redo may reach.
''' </summary>
Module MdUndoRedo
    Public UndoCtr As Integer
    Public UndoMaxCtr As Integer

    ''' <summary>
    ''' Call this before an edit and UndoDataSaveSub after it, with the same tarIdx and dates. It
    ''' advances UndoCtr and records the "pre" copies. If the folder already exists from an undone
    ''' branch, it is emptied so stale "res" files cannot be restored later. For example, after
    ''' undoing from 5 to 3, the next edit reuses and clears 00004.
    ''' </summary>
    Public Sub PreUndoDataSaveSub(ByVal tarIdx As Integer, _
                                  ByVal Hizuke1 As Date, _
                                  ByVal Hizuke2 As Date)
        ' With no root folder, nothing is recorded and the counter is not advanced.
        If Not Directory.Exists(MyGardenPath) Then Exit Sub
        If Not Directory.Exists(UndoFolder) Then
            Directory.CreateDirectory(UndoFolder)
        End If
        UndoCtr = UndoCtr + 1
        ' The counter is zero-padded to five digits, so 12 becomes folder "00012".
        Dim UndoChildFolder As String = Path.Combine(UndoFolder, UndoCtr.ToString("00000"))
        If Not Directory.Exists(UndoChildFolder) Then
            Directory.CreateDirectory(UndoChildFolder)
        Else
            For Each fName As String In Directory.GetFiles(UndoChildFolder)
                File.Delete(fName)
            Next
        End If
        PreResDataSaveSub(tarIdx, "pre", Hizuke1, Hizuke2)
    End Sub

    Public Sub UndoDataSaveSub(ByVal tarIdx As Integer, _
                               ByVal Hizuke1 As Date, _
                               ByVal Hizuke2 As Date)
        ' This writes the "res" half into the folder numbered by the current UndoCtr, so it must
        ' follow its matching PreUndoDataSaveSub without another pre-save in between.
        If Not Directory.Exists(MyGardenPath) Then Exit Sub
        PreResDataSaveSub(tarIdx, "res", Hizuke1, Hizuke2)
        frmDataInput.UndoBtn.Enabled = True
        ' A new edit becomes the end of the history. UndoMaxCtr is the highest folder that redo may reach.
        UndoMaxCtr = UndoCtr
        frmDataInput.RedoBtn.Enabled = False
    End Sub
    Private Sub PreResDataSaveSub(ByVal tarIdx As Integer, _
                                  ByVal PreRes As String, _
                                  ByVal Hizuke1 As Date, _
                                  ByVal Hizuke2 As Date)
        Dim UndoChildFolder As String = Path.Combine(UndoFolder, UndoCtr.ToString("00000"))

        ' tarIdx 1 snapshots one day file and 4 snapshots two (Hizuke1 and Hizuke2). Any other
        ' value leaves the folder empty, so undoing that step restores nothing.
        Select Case tarIdx
            Case 1
                UndoSaveEngineSub(PreRes, Hizuke1.ToString("yyyyMMdd"), UndoChildFolder)
            Case 4
                UndoSaveEngineSub(PreRes, Hizuke1.ToString("yyyyMMdd"), UndoChildFolder)
                UndoSaveEngineSub(PreRes, Hizuke2.ToString("yyyyMMdd"), UndoChildFolder)
        End Select

    End Sub

    Private Sub UndoSaveEngineSub(ByVal PreRes As String, _
                                  ByVal strYmd As String, _
                                  ByVal UndoChildFolder As String)
        ' For strYmd in yyyyMMdd form, the first six characters name the month folder. The source
        ' is MyGardenPath\yyyyMM\yyyyMMdd.dat and the copy is named "pre" or "res" followed by
        ' yyyyMMdd.dat.
        Dim sourceFile As String = Path.Combine(Path.Combine(MyGardenPath, strYmd.Substring(0, 6)), strYmd & ".dat")
        Dim destFile As String = Path.Combine(UndoChildFolder, PreRes & strYmd & ".dat")
        ' A day with no file is recorded as a zero-length file. doRestoreSub reads that empty
        ' marker as "no file" and deletes the day file on restore.
        If File.Exists(sourceFile) Then
            File.Copy(sourceFile, destFile, True)
        Else
            If File.Exists(destFile) Then
                File.Delete(destFile)
            End If
            File.Create(destFile).Close()
        End If
    End Sub

    ''' <summary>
    ''' Restores the "pre" copies of the current folder, then steps back. The counter is guarded
    ''' only through the buttons: Undo is disabled when UndoCtr reaches 0, and Redo when it reaches
    ''' UndoMaxCtr.
    ''' </summary>
    Public Sub doUndoSub()
        If Not Directory.Exists(UndoFolder) Then Exit Sub
        doRestoreSub("pre", Path.Combine(UndoFolder, UndoCtr.ToString("00000")))
        UndoCtr = UndoCtr - 1
        If UndoCtr = 0 Then
            frmDataInput.UndoBtn.Enabled = False
        End If
        frmDataInput.RedoBtn.Enabled = True

    End Sub

    ''' <summary>
    ''' Redo mirrors undo: it advances first, then restores that folder's "res" copies. For example,
    ''' with UndoCtr 3, undo restores pre from 00003 and leaves 2; redo moves back to 3 and restores
    ''' res from 00003.
    ''' </summary>
    Public Sub doRedoSub()
        If Not Directory.Exists(UndoFolder) Then Exit Sub
        UndoCtr = UndoCtr + 1
        doRestoreSub("res", Path.Combine(UndoFolder, UndoCtr.ToString("00000")))
        If UndoMaxCtr = UndoCtr Then
            frmDataInput.RedoBtn.Enabled = False
        End If
        frmDataInput.UndoBtn.Enabled = True

    End Sub

    ''' <summary>
    ''' Only names of exactly 11 characters with the requested 3-character prefix are used, such as
    ''' "pre" followed by eight digits. Characters 3–8 give the month folder and characters 3–10 the
    ''' day file name. The copy is made first and then deleted if the snapshot was an empty marker,
    ''' so the day ends up with no file as it had before.
    ''' </summary>
    Public Sub doRestoreSub(ByVal PreRes As String, ByVal UndoChildFolder As String)
        If Not Directory.Exists(UndoChildFolder) Then Exit Sub
        For Each uName As String In Directory.GetFiles(UndoChildFolder)
            Dim FileName As String = Path.GetFileNameWithoutExtension(uName)
            If FileName.Length = 11 Then
                If FileName.Substring(0, 3) = PreRes Then
                    Dim RestoreFolder As String = Path.Combine(MyGardenPath, FileName.Substring(3, 6))
                    If Not Directory.Exists(RestoreFolder) Then
                        Directory.CreateDirectory(RestoreFolder)
                    End If
                    Dim Undofile As String = Path.Combine(RestoreFolder, FileName.Substring(3, 8) & ".dat")
                    File.Copy(uName, Undofile, True)
                    Dim FInfo As New FileInfo(uName)
                    If FInfo.Length = 0 Then
                        File.Delete(Undofile)
                    End If
                    '-- テキストボックス 及び カレンダーを再表示
                    frmDataInput.CalenTitleEditSub()
                    frmDataInput.tNodeSelectSub(frmDataInput.TreeView1.SelectedNode)
                    frmDataInput.CalendarEditSub()
                End If
            End If
        Next
    End Sub
End Module
'------------------------------------------------------------------
'------------------------------------------------------------------
' 日誌データ読書サブルーチン集
'------------------------------------------------------------------
'------------------------------------------------------------------
Module Md日誌データReadWrite
    ''' <summary>
    ''' Returns the day's lines as an array, or Nothing when the file is missing, empty, or no line
    ''' qualifies. all selects the filter. "all" keeps every line of at least 5 characters. "分類"
    ''' keeps lines whose first 5 characters equal any entry of DataKeys. "作物" keeps lines whose
    ''' first 5 characters equal DataKeys(0). Any other value returns Nothing. The two filter modes
    ''' need DataKeys to be non-Nothing.
    ''' </summary>
    Public Function DiaryReadEngineFunc(ByVal Hizuke As Date, _
                                        ByVal all As String, _
                                        ByVal DataKeys As String()) As String()
        Dim retVal As String() = Nothing
        Dim DiaryDataCtr As Integer = -1
        Dim FileContent As String = CryptFunc(MyGardenPath + "\" + Hizuke.ToString("yyyyMM") + "\" + Hizuke.ToString("yyyyMMdd") + ".dat")
        If Not FileContent = "" Then
            ' Files are written with CRLF, so CR is dropped and the text is split on LF alone.
            FileContent = FileContent.Replace(ControlChars.Cr, "")      'CRを除去

            Dim f As String() = FileContent.Split(ControlChars.Lf)            'LFで分割

            For Idx As Integer = 0 To f.GetUpperBound(0)        '行数分実施
                Dim g As String() = f(Idx).Split(ControlChars.Tab)            'TABで分割
                '-- 以下から次年度に再度呼び出される際に、再契約に基づきFreeSoft を利用するために実施
                If g.GetUpperBound(0) = 3 Then
                    ReDim Preserve g(4)
                    g(4) = Today.ToString("yyyy/MM/dd")
                    f(Idx) = String.Join(ControlChars.Tab, g)
                End If
                '--　上記は次年度に再度呼び出される際に、必ず FreeSoft モードとしか読めないようにする。
                If Not f(Idx) = "" Then                                   'データが存在するとき
                    ' The length check keeps Substring(0, 5) in range. Shorter lines, including
                    ' the empty trailing piece after a final LF, are skipped.
                    If f(Idx).Length >= 5 Then
                        Select Case all
                            Case "all"                                  '全件の場合
                                DiaryDataCtr = DiaryDataCtr + 1
                                ReDim Preserve retVal(DiaryDataCtr)
                                retVal(DiaryDataCtr) = f(Idx)
                            Case "分類"                                   '検索結果が同じ時
                                If Array.IndexOf(DataKeys, f(Idx).Substring(0, 5)) >= 0 Then
                                    DiaryDataCtr = DiaryDataCtr + 1
                                    ReDim Preserve retVal(DiaryDataCtr)
                                    retVal(DiaryDataCtr) = f(Idx)
                                End If
                            Case "作物"                                   'ノードキーで完全一致が必要の時
                                If f(Idx).Substring(0, 5) = DataKeys(0) Then
                                    DiaryDataCtr = DiaryDataCtr + 1
                                    ReDim Preserve retVal(DiaryDataCtr)
                                    retVal(DiaryDataCtr) = f(Idx)
                                End If
                        End Select
                    End If
                End If
            Next
        End If
        DiaryReadEngineFunc = retVal
    End Function

    ''' <summary>
    ''' Reads the whole file, inverts every bit with XOR &amp;HFF and decodes the result as UTF-8. A
    ''' missing file and a zero-length file both give "", which DiaryReadEngineFunc treats as no
    ''' data. XOR with &amp;HFF undoes itself, so enCryptFunc's identical step reverses this.
    ''' </summary>
    Private Function CryptFunc(ByVal fPath As String) As String
        Dim rString As String = ""
        If File.Exists(fPath) Then
            Dim fs As New FileStream(fPath, FileMode.Open, FileAccess.Read)	'ファイルを読み取り専用開く
            If fs.Length > 0 Then
                Dim buf As Byte() = New Byte(fs.Length - 1) {}				'fsの長さのバッファを確保
                fs.Read(buf, 0, buf.Length)					'全部読み込む
                For Idx As Integer = 0 To buf.Length - 1
                    buf(Idx) = buf(Idx) Xor &HFF
                Next
                rString = System.Text.Encoding.GetEncoding("UTF-8").GetString(buf)	' UTF-8をStrig型で取得
            End If
            fs.Close()                                      'ファイルを閉じる
        End If
        CryptFunc = rString
    End Function

    '   日誌ファイルのデータの書き込み
    '--//   引数  日付
    '--//   引数  データ
    '--//   返値  なし
    '--//   機能/目的 (意義)
    '           改行は CRLF で書き込む
    Public Sub DiaryWriteEngineSub(ByVal Hizuke As Date, _
                                   ByVal data As String())
        ' Every row is forced to exactly five tab fields before writing: four fields get today's
        ' date appended, more than five are cut to five, and fewer than four are left as they are.
        ' The changes are made to the caller's array elements. Passing Nothing deletes the day
        ' file instead of writing an empty one.
        Dim dPath As String = MyGardenPath + "\" + Hizuke.ToString("yyyyMM")
        Dim fPath As String = dPath + "\" + Hizuke.ToString("yyyyMMdd") + ".dat"
        ' The month folder is created even on the delete path, so File.Delete always has an
        ' existing directory.
        If Not Directory.Exists(dPath) Then Directory.CreateDirectory(dPath)
        If Not data Is Nothing Then
            '-- 以下から次年度に再度呼び出される際に、再契約に基づきFreeSoft を利用するために実施
            Dim Idx As Integer
            For Idx = 0 To data.GetUpperBound(0)        '行数分実施
                Dim g As String() = data(Idx).Split(ControlChars.Tab)            'TABで分割
                If g.GetUpperBound(0) = 3 Then          '新規データのとき
                    ReDim Preserve g(4)
                    g(4) = Today.ToString("yyyy/MM/dd")
                    data(Idx) = String.Join(ControlChars.Tab, g)
                Else
                    If g.GetUpperBound(0) > 4 Then      '新規データ取得時のバグ防止
                        ReDim Preserve g(4)
                        data(Idx) = String.Join(ControlChars.Tab, g)
                    End If
                End If
            Next
            '-- 上記は次年度に再度呼び出される際に、必ず FreeSoft モードとしか読めないようにする。
            Dim buf As String = String.Join(ControlChars.CrLf, data)
            Dim fs As New FileStream(fPath, FileMode.Create, FileAccess.Write)	'ファイルを書き込み専用開く
            Dim ba As Byte() = enCryptFunc(buf)							'byte型配列に変換
            fs.Write(ba, 0, ba.Length)						'ファイルにデータをすべて書き込む
            fs.Close()									'ファイルを閉じる
        Else
            File.Delete(fPath)
        End If
    End Sub
    Private Function enCryptFunc(ByRef SrcData As String) As Byte()
        'byte型配列に変換
        Dim byteArray As Byte() = System.Text.Encoding.UTF8.GetBytes(SrcData)
        '暗号化する
        For i As Integer = 0 To byteArray.GetUpperBound(0)
            byteArray(i) = byteArray(i) Xor &HFF
        Next
        enCryptFunc = byteArray
    End Function

    ''' <summary>
    ''' The new row's number is one above the highest number already used by NodeKey on that day.
    ''' For example, existing numbers 0, 1, 2 give 3, and no rows for the key give 0. The row is
    ''' appended with four fields, and the write step adds the date.
    ''' </summary>
    Public Sub DiaryAddSub(ByVal NodeKey As String, _
                           ByVal Hizuke As Date, _
                           ByVal Title As String, _
                           ByVal color As Integer)
        Dim DiaryArray As String() = DiaryReadEngineFunc(Hizuke, "all", Nothing)
        Dim NewKey As Integer = -1
        If Not DiaryArray Is Nothing Then
            For Idx As Integer = 0 To DiaryArray.GetUpperBound(0)
                Dim Item As String() = DiaryArray(Idx).Split(ControlChars.Tab)
                ' Every stored row must have a numeric second field, or CInt throws.
                Dim KeyNo As Integer = CInt(Item(1))
                If Item(0) = NodeKey AndAlso KeyNo > NewKey Then
                    NewKey = KeyNo
                End If
            Next
        End If
        NewKey = NewKey + 1
        If Not DiaryArray Is Nothing Then
            ReDim Preserve DiaryArray(DiaryArray.GetUpperBound(0) + 1)
        Else
            ReDim Preserve DiaryArray(0)
        End If
        DiaryArray(DiaryArray.GetUpperBound(0)) = NodeKey & ControlChars.Tab & NewKey & _
                                                  ControlChars.Tab & Title & ControlChars.Tab & color
        DiaryWriteEngineSub(Hizuke, DiaryArray)
    End Sub

    ''' <summary>
    ''' Rows are matched on the shared CurNodeKey, not on a parameter, and on updateRow. dKubun 3
    ''' replaces the title and 4 stores CInt(Title) as the color. Any other dKubun rewrites the
    ''' matched row unchanged. No file means nothing is written.
    ''' </summary>
    Public Sub DiaryUpdateSub(ByVal Hizuke As Date, _
                              ByVal updateRow As Integer, _
                              ByVal dKubun As Integer, _
                              ByVal Title As String)
        Dim Item As String()
        Dim KeyNo As Integer
        Dim DiaryArray As String() = DiaryReadEngineFunc(Hizuke, "all", Nothing)
        If Not DiaryArray Is Nothing Then
            For Idx As Integer = 0 To DiaryArray.GetUpperBound(0)
                Item = DiaryArray(Idx).Split(ControlChars.Tab)
                ' Cutting to four fields drops the stored date from a matched row, so
                ' DiaryWriteEngineSub stamps it with today's date. Unmatched rows keep their
                ' original text.
                ReDim Preserve Item(3)
                KeyNo = CInt(Item(1))
                If Item(0) = CurNodeKey AndAlso KeyNo = updateRow Then
                    Select Case dKubun
                        Case 3      'タイトル更新の場合
                            Item(2) = Title
                        Case 4      '色変更の場合
                            Item(3) = CInt(Title)
                    End Select
                    DiaryArray(Idx) = String.Join(ControlChars.Tab, Item)
                End If
            Next
            DiaryWriteEngineSub(Hizuke, DiaryArray)
        End If
    End Sub

    ''' <summary>
    ''' Blanks the target row and renumbers the key's later rows so numbers stay contiguous. For
    ''' example, numbers 0, 1, 2, 3 with deleteRow 1 become 0, blank, 1, 2. The blank is then
    ''' squeezed out before the file is rewritten.
    ''' </summary>
    Public Sub DiaryDeleteSub(ByVal Hizuke As Date, _
                              ByVal NodeKey As String, _
                              ByVal deleteRow As Integer)
        Dim DiaryArray As String() = DiaryReadEngineFunc(Hizuke, "all", Nothing)
        If Not DiaryArray Is Nothing Then
            Dim Idx As Integer
            Dim Item As String()
            Dim KeyNo As Integer
            For Idx = 0 To DiaryArray.GetUpperBound(0)
                Item = DiaryArray(Idx).Split(ControlChars.Tab)
                KeyNo = CInt(Item(1))
                If Item(0) = NodeKey AndAlso KeyNo = deleteRow Then
                    DiaryArray(Idx) = ""                            '記録削除
                ElseIf Item(0) = NodeKey AndAlso KeyNo > deleteRow Then
                    Item(1) = CStr(CInt(Item(1)) - 1)               '削除対象よりあとの番号はデクリメント
                    DiaryArray(Idx) = String.Join(ControlChars.Tab, Item)
                End If
            Next

            ' If the only row was deleted, the file is removed rather than written empty.
            If DiaryArray.GetUpperBound(0) = 0 AndAlso DiaryArray(0) = "" Then  'データが無くなった場合
                DiaryWriteEngineSub(Hizuke, Nothing)
                Exit Sub
            End If

            ' Only the first blank entry is found and removed, one slot at a time.
            Dim Offset As Integer = -1                              'データが空の配列を検索
            For Idx = 0 To DiaryArray.GetUpperBound(0)
                If DiaryArray(Idx) = "" Then
                    Offset = Idx
                    Exit For
                End If
            Next
            If Offset >= 0 Then                                     '空の配列が存在する場合
                ' Later rows shift down one place and the last slot is dropped. For example, A,
                ' blank, B, C becomes A, B, C.
                For Idx = Offset To DiaryArray.GetUpperBound(0) - 1
                    DiaryArray(Idx) = DiaryArray(Idx + 1)
                Next
                ReDim Preserve DiaryArray(DiaryArray.GetUpperBound(0) - 1)
            End If
            DiaryWriteEngineSub(Hizuke, DiaryArray)
        End If

    End Sub
End Module

Module Md箇条書き
'/////////////////////////////////////////////////////////////////////////////
'   箇条書きの連番設定の取得（TALNOREL_ClassLibrary 利用）
Function getBulletNumbering(ByRef RTB As RichTextBox) As Integer
    ' Fills a paragraph-format structure, sets its cbSize and mask, sends message 1085 to the
    ' RichTextBox handle, and reads back wNumbering.
    Dim msgAPI As New TALNOREL_ClassLibrary.SendMessageAPI
    Dim retV As Integer
    ' cbSize must hold the structure's size before the message is sent, or the control does not
    ' fill it.
    msgAPI.ParaFormat.cbSize = Len(msgAPI.ParaFormat)
    msgAPI.ParaFormat.dwMask = &HA020
    msgAPI.SendMessageAPI(RTB.Handle.ToInt32, 1085, 0)     'EM_GETPARAFORMAT
    retV = msgAPI.ParaFormat.wNumbering
    msgAPI = Nothing
    getBulletNumbering = retV
End Function
'/////////////////////////////////////////////////////////////////////////////
'   箇条書きの連番設定のセット（TALNOREL_ClassLibrary 利用）
Sub setBulletNumberingSub(ByRef RTB As RichTextBox, ByVal bType As Integer, _
                          ByVal start As Integer)
    Dim bullet As Integer = Nothing
    Dim style As Integer = Nothing
    ' bType 1 gives bullet 1. Types 2–4 give bullet 2 and types 5–7 give bullet 3, with style 0,
    ' 256 and 512 for each group in turn. Any other bType gives 0 and 0, and then dxOffset is also
    ' 0.
    Select Case bType
    Case 1
        bullet = 1
        style = 0
    Case 2
        bullet = 2
        style = 0
    Case 3
        bullet = 2
        style = 256
    Case 4
        bullet = 2
        style = 512
    Case 5
        bullet = 3
        style = 0
    Case 6
        bullet = 3
        style = 256
    Case 7
        bullet = 3
        style = 512
    Case Else
        bullet = 0
        style = 0
    End Select

    Dim msgAPI As New TALNOREL_ClassLibrary.SendMessageAPI
    msgAPI.ParaFormat.cbSize = Len(msgAPI.ParaFormat)
    msgAPI.ParaFormat.dwMask = &HA024
    msgAPI.ParaFormat.wNumbering = bullet
    msgAPI.ParaFormat.wNumberingStart = start
    msgAPI.ParaFormat.wNumberingStyle = style
    msgAPI.ParaFormat.dxOffset = IIf(bullet = 0, 0, 200)    '段落のインデント（これを指定しないと揃わない）
    ' Message 1095 applies the numbering, start value, style and offset set above through the same
    ' library object.
    msgAPI.SendMessageAPI(RTB.Handle.ToInt32, 1095, 0)     'EM_SETPARAFORMAT
    msgAPI = Nothing
End Sub

End Module

Module Md記念日と休日
    '-- 記念日の名称の配列 kinen 
    '-- 記念日の日付の配列 yyyymmdd
    '-- 日本の祝祭日を記念日配列に追加
    '--//   引数  配列の月のインデックス（左端の配列の番号）
    '--//   引数  読み込みデータの件数（行数）
    '--//   返値  無し
    Public Sub kinenFileReadSub(ByRef Tuki As Integer, ByRef Kensu As Integer)
        Dim retStr As String
        Dim hizuke As Date
        For Idx As Integer = 0 To Kensu
            If Not yyyymmdd(Tuki, Idx) = "" Then
                hizuke = CDate(yyyymmdd(Tuki, Idx))
                retStr = kinenFileReadEnginefunction(hizuke)    '-- kinen Tuki,Idx に返値セット
                kinen(Tuki, Idx) = retStr
            End If
        Next
    End Sub

    '-- 記念日の取得から返値までの処理のエンジン
    '--//   引数  日付
    '--//   返値  記念日に格納すべき値
    Public Function kinenFileReadEnginefunction(ByVal yyyymmdd As Date)
        Dim kinen1 As String
        ' The starting text comes from KokuminSyukujitsu.SyukujitsuPro for the date and may be "".
        Dim k As New TALNOREL_ClassLibrary.KokuminSyukujitsu(CStr(yyyymmdd))
        kinen1 = k.SyukujitsuPro
        Dim yyyymmdd2 As String = yyyymmdd.ToString("MM/dd")
        ' The lookup uses only the padded month and day, so a 記念日 entry applies every year. In the
        ' format, "/" is the current culture's date separator, so stored attributes must use that
        ' same separator.
        xmlKiNode = xmlKiDoc.SelectSingleNode("//記念日[@date='" & yyyymmdd2 & "']")
        If Not xmlKiNode Is Nothing Then                                            '記念日固有指定があり、
            ' When both sources have text they are joined with "、"; otherwise whichever is
            ' non-empty is used. The element's first child must be a text node.
            kinen1 = IIf(kinen1 = "", xmlKiNode.FirstChild.Value, kinen1 + "、" + xmlKiNode.FirstChild.Value)    '両方あったら併記として、なかったら一方を記念日としてセット
        End If
        kinenFileReadEnginefunction = kinen1
    End Function

    '-- 休日の配列での存在チェック
    '-- 配列に無ければ 0, あれば 1 を返す
    '--//   引数  検索日付
    '--//   返値  休日ならば１、そうでなければ０
    Public Function YasumiFunc(ByVal Hizuke As Date) As Integer
        Dim retV As Integer
        ' Unlike anniversaries, holidays are looked up with the year and an unpadded month and
        ' day, so each 休日 entry covers one specific date. It returns 1 on a match and 0 otherwise.
        retV = IIf(xmlHoDoc.SelectSingleNode("//休日[@date='" & Hizuke.ToString("yyyy/M/d") & "']") Is Nothing, _
                    0, 1)
        YasumiFunc = retV
    End Function

End Module
