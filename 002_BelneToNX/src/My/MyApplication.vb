' Runs the start-up sequence before the main form appears. It records the launch folder and
' settles the root data folder, asking the user to pick another folder or quit when the drive or
' folder is unavailable. It then derives the data file and folder paths from that root, creates
' missing XML data files with seed content, and loads them into shared XmlDocument fields. Most
' state lives in module-level variables, so order matters: the root must be final before
' FilePathSetSub1 and FilePathSetSub2 build paths, and those paths must be set before the
' initialise subs read them. Colours are derived before the tool strip renderer is built; the
' licence, login and splash screens and a one-off file move come last.
Imports System.IO.Directory

Imports BelneTo.NX.MdFileSystem
Imports System.Drawing
Namespace My
    Partial Friend Class MyApplication
        ''' <summary>
        ''' Handles the framework's Startup event, so everything here runs before the main form is
        ''' created. A modal dialog shown here blocks start-up until it closes, and End in a called
        ''' sub quits before any form appears.
        ''' </summary>
        Private Sub MyApplication_Startup(sender As Object, e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            '初期化

            '起動時のコマンドライン引数を受け取る
            '　パラメータが指定されている場合は、前回終了時点のままで起動する
            Dim parm As String = ""

            ' Only the last command-line argument survives the loop. Any argument at all makes
            ' parm non-empty, which suppresses the splash screen near the end of this sub.
            For Each arg As String In My.Application.CommandLineArgs
                parm = arg
            Next

            '値を書き込む。
            SaveSetting("BelneTo.NX", "Startup", "App_Path", System.Windows.Forms.Application.StartupPath)

            '運用開始日を取得する
            setupYmd = GetSetting("AHGPN_CXEUYTQ_MNYTR", "XZPUTEABV_MyGarden.NX", "setupYmd", "")

            '運用開始日レジストリ情報が空っぽの場合（初回起動）
            If setupYmd = "" Then
                '初回起動日を運用開始日に設定する
                setupYmd = Today.ToString("yyyy/MM/dd")
                ' 運用開始日レジストリ情報を更新
                SaveSetting("AHGPN_CXEUYTQ_MNYTR", "XZPUTEABV_MyGarden.NX", "setupYmd", setupYmd)
            End If

            'ルートフォルダパスをレジストリから入手する
            MyGardenPath = GetSetting("BelneTo.NX", "Startup", "rootPath", "")

            ' 初回起動時には、レジストリ情報がnullなので、スタートアップ情報に参照先（ルートフォルダ）を書き込む
            If MyGardenPath = "" Then
                Dim rootPath As String = GetSetting("BelneTo.NX", "Startup", "rootPath", "")

                If rootPath = "" Then
                    ' The default root is a fixed folder name at the root of the drive the program
                    ' started from. For example, a start-up path of C:\Apps\Garden gives
                    ' GetPathRoot "C:\" and so C:\MyGarden_Folder; the drive root already ends in
                    ' a separator, so none is added.
                    MyGardenPath = IO.Path.GetPathRoot(System.Windows.Forms.Application.StartupPath) & "MyGarden_Folder"
                Else
                    MyGardenPath = rootPath
                End If

                ' Persisting the default means later launches skip this block and read rootPath
                ' directly.
                SaveSetting("BelneTo.NX", "Startup", "rootPath", MyGardenPath)
            End If

            ' Must run before the folder is created or any path is derived, because it may replace
            ' MyGardenPath with a folder the user picks, or end the program.
            RootFolderAssignSub()

            'あればなにもしないし、なければフォルダを作る
            If Not Exists(MyGardenPath) Then
                ' Creating the folder here also covers the removable-drive case where the user
                ' answered Yes in RootFolderAssignSub, and a fixed drive whose folder is missing.
                CreateDirectory(MyGardenPath)
            Else
                '読み取り専用属性があれば解除してあげちゃう
                DirReadonlyAttrResetSub(MyGardenPath)
            End If

            ' FilePathSetSub2 joins file names to this value directly, so it must be read before
            ' that sub runs.
            TALNOREL_Path = GetSetting("TALNOREL_Diary.NP", "Startup", "PATH", "")

            ' Built from the final MyGardenPath, so it has to follow the root checks above.
            RegInfoXmlFile = MyGardenPath & "\MyGardenRegInfoXmlFile.xml"

            '起動時Xmlインポートフラグをゲットする(参照渡し)
            RegInfoInitializeSub()

            RegInfoGetSub()

            ' Both path subs need the final MyGardenPath. FilePathSetSub2 also reads
            ' TALNOREL_Path, WeatherFlag and KinenbiFlag, so it comes after TALNOREL_Path is
            ' loaded and after the registry-info calls.
            FilePathSetSub1()
            FilePathSetSub2()

            ' UndoFolder is only known after FilePathSetSub1. Its whole tree is removed at each
            ' start, which discards undo data from earlier sessions; a failed delete, such as one
            ' on a locked file, is ignored so start-up continues.
            If Exists(UndoFolder) Then
                Try
                    Delete(UndoFolder, True)
                Catch ex As Exception
                End Try

            End If
            ' BaseColorComp turns the stored BaseColor into a set of shades, and the four results
            ' overwrite the globals. CustomRendererSetSub reads BaseMiddleColor, BaseMiddleColor2
            ' and BaseLightColor, so it must come after this.
            Dim compo As New TALNOREL_ClassLibrary.BaseColorComp(BaseColor, "render")

            BaseColor = compo.BaseColorPro
            BaseMiddleColor = compo.BaseMiddleColorPro
            BaseMiddleColor2 = compo.BaseMiddleColor2Pro
            BaseLightColor = compo.BaseLightColorPro

            CustomRendererSetSub()

            ' Gives both arrays 99 slots, indices 0 to 98. ReDim without Preserve discards any
            ' earlier contents.
            ReDim picFullPathArray(98)
            ReDim picImageArray(98)

            '後続で必要となるXmlファイルを初期化する
            'ファイルが無ければ作成する(インポート処理内の機能を流用）
            '存在する場合には、oldフォルダを作成しその中にコピーして置く（なので０とは限らない）

            'Key重複チェック
            'MyGarden分類Xmlファイル
            MyGardenCatXmlInitializeSub()

            'Layout期間Xmlファイル
            LayoutDateXmlInitializeSub()

            'Layout作付Xmlファイル
            LayoutSakuXmlInitializeSub()

            'Layout内容Xmlファイル
            LayoutBodyXmlInitializeSub()


            ' This and the initialisers around it rely on paths from FilePathSetSub1 and
            ' FilePathSetSub2. A load error in any of them is shown in a message box, and start-up
            ' continues.
            KinenbiFileInitializeSub()

            holidayFileInitializeSub()

            '二十四節季XMLファイルを初期化する
            SekkiInfoInitializeSub()

            '二十四節季をグローバル配列に設定する
            SekkiZasetuInitSub()

            '写真に自動挿入される天気情報の文言をグローバル配列に設定する
            splWeatherTextGetSub()


            ' When LicensekeyCheckFunction returns False, the licence form opens modally, and this
            ' code continues once the form closes.
            If LicensekeyCheckFunction() = False Then
                frmLicense.ShowDialog()
            End If


            ' The login form is shown only when LoginFlag is True; like the licence form, it is
            ' modal.
            If LoginFlag Then
                frmLogin.ShowDialog()
            End If


            ' The splash appears only on a plain launch with no arguments and when splashFlag is
            ' False.
            If parm = "" Then
                If splashFlag = False Then
                    frmSplash.Show()
                    ' Busy-waits about two seconds, pumping messages with DoEvents so the
                    ' non-modal splash form can paint. The deadline is fixed at 2000 ms after this
                    ' line.
                    Dim dt As Date = DateTime.Now.AddMilliseconds(2000)
                    While dt > Date.Now
                        Application.DoEvents()
                    End While
                End If
            End If

            '20230704追加
            '郷土の気温.datファイルとKion.datの名称を変更する
            Try
                ' Moves a Kion.dat that sits beside the root folder, named by appending Kion.dat
                ' directly to the folder path, into the folder. For example, with root
                ' D:\MyGarden_Folder, D:\MyGarden_FolderKion.dat is copied to
                ' D:\MyGarden_Folder\Kion.dat and then deleted; if the target already exists,
                ' nothing is touched.
                If IO.File.Exists(MyGardenPath & "Kion.dat") Then
                    If Not IO.File.Exists(MyGardenPath & "\Kion.dat") Then
                        IO.File.Copy(MyGardenPath & "Kion.dat", MyGardenPath & "\Kion.dat")
                        IO.File.Delete(MyGardenPath & "Kion.dat")
                    End If
                End If
            Catch ex As Exception
                ' An error in the move is reported, but the sub still ends normally and start-up
                ' finishes.
                MsgBox(MyGardenPath & "Kion.datに関する処理で異常が発生しました。このまま起動を続けて下さい。", MsgBoxStyle.Exclamation, My.Application.Info.ProductName)
            End Try

        End Sub

        ''' <summary>
        ''' In a single-instance application, the framework raises this in the running instance when
        ''' a second launch is attempted; here it only shows a warning.
        ''' </summary>
        Private Sub MyApplication_StartupNextInstance(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
            MsgBox("既に起動されています。２重起動はできません", MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")

        End Sub
        ''' <summary>
        ''' Builds one colour table from the derived shades and installs it as the global
        ''' ToolStripManager renderer, so menus and tool strips using manager rendering pick it up.
        ''' CustomProfessionalRenderer is passed to ToolStripProfessionalRenderer's constructor, so
        ''' it serves as the professional colour table.
        ''' </summary>
        Sub CustomRendererSetSub()
            'カラーテーブルを上書き
            Dim customCT As New CustomProfessionalRenderer()
            ' MenuStripのグラデーションの開始色を設定する
            customCT.MenuStripGradientBeginColor = BaseMiddleColor2
            ' MenuStripのグラデーションの終了色を設定する
            customCT.MenuStripGradientEndColor = Color.White

            ' ToolStripのグラデーションの開始色を設定する
            customCT.tsGradientBeginColor = Color.White
            customCT.tsGradientMiddleColor = BaseLightColor
            ' ToolStripのグラデーションの終了色を設定する
            customCT.tsGradientEndColor = BaseMiddleColor2


            '画像の部分
            customCT.ImagemarginGradientBeginColor = BaseLightColor

            ' ToolStripのグラデーションの開始色を設定する
            customCT.ImagemarginGradientMiddleColor = BaseMiddleColor2
            ' ToolStripのグラデーションの終了色を設定する
            customCT.ImageMarginGradientEndColor = BaseMiddleColor



            'オリジナルのカラーテーブルを使うようにする
            ToolStripManager.RenderMode = ToolStripManagerRenderMode.Professional
            ' RoundedEdges False gives tool strips square corners.
            ToolStripManager.Renderer = New ToolStripProfessionalRenderer(customCT) With {.RoundedEdges = False}
        End Sub

        ''' <summary>
        ''' Derives fixed data file and folder names from MyGardenPath by appending a backslash and
        ''' a name. For example, root E:\Garden gives E:\Garden\IMAGE and E:\Garden\UndoFolder.
        ''' </summary>
        Sub FilePathSetSub1()
            MyGardenCatXmlFile = MyGardenPath & "\MyGardenCatXmlFile.xml"
            LayoutDateXmlFile = MyGardenPath & "\LayoutDateXmlFile.xml"
            LayoutSakuXmlFile = MyGardenPath & "\LayoutSakuXmlFile.xml"
            LayoutBodyXmlFile = MyGardenPath & "\LayoutBodyXmlFile.xml"
            ImageFolder = MyGardenPath & "\IMAGE"
            UndoFolder = MyGardenPath & "\UndoFolder"

            memoFolder = MyGardenPath & "\MemoFolder"
            UrlFolder = MyGardenPath & "\UrlFolder"
            fLinkFolder = MyGardenPath & "\fLinkFolder"

            ' The weather image folder and its text file are tied to the program's own start-up
            ' folder, so they do not move with the root.
            splWeatherImageFolder = System.Windows.Forms.Application.StartupPath & "\splWeatherImageFolder"
            splWeatherTextFile = splWeatherImageFolder & "\splWeatherTextFile.txt"

            holidayXmlFile = MyGardenPath & "\HolidayXmlFile.xml"
            SekkiXmlFile = MyGardenPath & "\SekkiXmlFile.xml"
        End Sub

        ''' <summary>
        ''' Chooses where Weather.dat, Kion.dat and kinenbiXmlFile.xml live. When WeatherFlag or
        ''' KinenbiFlag is set, the matching files come from TALNOREL_Path; otherwise they come from
        ''' the root folder.
        ''' </summary>
        Sub FilePathSetSub2()
            ' 追加2021年01月21日
            '   TALNOREL_Navi_NXプログラムに組み込む際の変更
            If WeatherFlag Then
                ' TALNOREL_Path is joined without a separator, so the stored path must already end
                ' with one. The MyGardenPath branches add their own "\".
                weatherFile = TALNOREL_Path & "Weather.dat"
                KionFile = TALNOREL_Path & "Kion.dat"
            Else
                weatherFile = MyGardenPath & "\Weather.dat"
                KionFile = MyGardenPath & "\Kion.dat"
            End If

            ' 追加2021年01月21日
            '   TALNOREL_Navi_NXプログラムに組み込む際の変更
            If KinenbiFlag Then
                ' Uses the same direct join as above; for example, a TALNOREL_Path of D:\Diary\
                ' gives D:\Diary\kinenbiXmlFile.xml.
                kinenbiXmlFile = TALNOREL_Path & "kinenbiXmlFile.xml"
            Else
                kinenbiXmlFile = MyGardenPath & "\kinenbiXmlFile.xml"
            End If
        End Sub

        ''' <summary>
        ''' Checks that the drive holding MyGardenPath is usable and lets the user reassign the root
        ''' or quit. Each accepted folder is written to the rootPath registry value at once. The new
        ''' folder is not checked again here; the caller creates it if it is missing.
        ''' </summary>
        Private Sub RootFolderAssignSub()
            ' 追加2021年11月7日
            Try
                ' GetDriveInfo resolves the drive the path belongs to. If anything in this block
                ' throws, the Catch branch falls back to checking only whether the folder exists.
                Dim dinfo As IO.DriveInfo = My.Computer.FileSystem.GetDriveInfo(MyGardenPath)

                If dinfo.IsReady = False Then
                    ' Left(dinfo.ToString, 2) keeps the drive letter and colon; for example, E:\
                    ' becomes E:.
                    Dim ret As MsgBoxResult = MsgBox("ルートフォルダがあるドライブ（" &
                                                               Left(dinfo.ToString, 2) &
                                                               "）が利用可能な状態ではありません" &
                                                               vbCrLf & vbCrLf &
                                                               "他のフォルダをルートフォルダとして割り当てる場合は「はい」、" & vbCrLf &
                                                               "起動を中止する場合は「いいえ」をクリックして下さい。", MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
                    ' Yes lets the user browse for a new root, and No ends the program. Cancelling
                    ' the folder dialog also ends it, so this branch returns only after a folder
                    ' has been chosen.
                    Select Case ret
                        Case Is = MsgBoxResult.Yes
                            Using fbdNewFolder As New FolderBrowserDialog
                                fbdNewFolder.RootFolder = Environment.SpecialFolder.MyComputer
                                fbdNewFolder.ShowNewFolderButton = True
                                fbdNewFolder.Description = "ルートフォルダとして割り当てるフォルダを指定して下さい"

                                If fbdNewFolder.ShowDialog() = DialogResult.OK Then
                                    MyGardenPath = fbdNewFolder.SelectedPath
                                    ' Saving immediately means the next launch starts from the
                                    ' chosen folder even if a later start-up step fails.
                                    SaveSetting("BelneTo.NX", "Startup", "rootPath", MyGardenPath)
                                Else
                                    End
                                End If
                            End Using
                        Case Is = MsgBoxResult.No
                            End
                    End Select
                ElseIf Not Exists(MyGardenPath) AndAlso
                        dinfo.DriveType = IO.DriveType.Removable Then
                    ' Reached only when the drive is ready, the folder is missing and the drive is
                    ' removable. Yes falls through unchanged, leaving the startup code to create
                    ' the folder; No browses for another folder; Cancel ends the program.
                    Dim ret As MsgBoxResult = MsgBox(Left(dinfo.ToString, 2) & "ドライブにルートフォルダが存在しません。" & vbCrLf & vbCrLf &
                                    "新しいルートフォルダを作成する場合は「はい」、" & vbCrLf &
                                    "他のフォルダをルートフォルダとして割り当てる場合は「いいえ」、" & vbCrLf &
                                    "起動を中止する場合は「キャンセル」をクリックして下さい。", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question Or MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
                    Select Case ret
                        Case Is = MsgBoxResult.No
                            Using fbdNewFolder As New FolderBrowserDialog
                                fbdNewFolder.RootFolder = Environment.SpecialFolder.MyComputer
                                fbdNewFolder.ShowNewFolderButton = True
                                fbdNewFolder.Description = "ルートフォルダとして割り当てるフォルダを指定して下さい"

                                If fbdNewFolder.ShowDialog() = DialogResult.OK Then
                                    MyGardenPath = fbdNewFolder.SelectedPath
                                    SaveSetting("BelneTo.NX", "Startup", "rootPath", MyGardenPath)
                                Else
                                    End
                                End If
                            End Using
                        Case Is = MsgBoxResult.Cancel
                            End
                    End Select
                End If

            Catch ex As Exception

                ' If the folder exists, start-up continues silently. Otherwise, OK browses for a
                ' replacement and Cancel ends the program.
                If Not Exists(MyGardenPath) Then
                    Dim ret As MsgBoxResult = MsgBox("ルートフォルダ 「" & MyGardenPath & "」が存在しません。" & vbCrLf & vbCrLf &
                                    "他のフォルダをルートフォルダとして割り当てる場合は「OK」、" & vbCrLf &
                                    "起動を中止する場合は「キャンセル」をクリックして下さい。", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question Or MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
                    Select Case ret
                        Case Is = MsgBoxResult.Ok
                            Using fbdNewFolder As New FolderBrowserDialog
                                fbdNewFolder.RootFolder = Environment.SpecialFolder.MyComputer
                                fbdNewFolder.ShowNewFolderButton = True
                                fbdNewFolder.Description = "ルートフォルダとして割り当てるフォルダを指定して下さい"

                                If fbdNewFolder.ShowDialog() = DialogResult.OK Then
                                    MyGardenPath = fbdNewFolder.SelectedPath
                                    SaveSetting("BelneTo.NX", "Startup", "rootPath", MyGardenPath)
                                Else
                                    End
                                End If
                            End Using
                        Case Is = MsgBoxResult.Cancel
                            End
                    End Select
                End If
            End Try

        End Sub

        ''' <summary>
        ''' Prepares the anniversary document. It creates an empty root file only when KinenbiFlag
        ''' is False and the file is missing, then loads the file if present. With KinenbiFlag True
        ''' and no file, xmlKiDoc stays a new empty document and no file is written; each call
        ''' replaces xmlKiDoc.
        ''' </summary>
        Public Sub KinenbiFileInitializeSub()

            xmlKiDoc = New Xml.XmlDocument

            'Noの重複チェック
            If Not KinenbiFlag AndAlso Not IO.File.Exists(kinenbiXmlFile) Then
                Try
                    ' The encoding in the XML declaration makes Save write Shift_JIS, which
                    ' matches the reader used below.
                    xmlKiDoc.LoadXml("<?xml version='1.0' encoding='shift_jis'?>" &
                                            "<記念日Root>" &
                                            "</記念日Root>")
                    xmlKiDoc.Save(kinenbiXmlFile)

                Catch ex As Xml.XmlException
                    ' Only XmlException is caught here; an I/O error from Save is not handled by
                    ' this block.
                    MsgBox("記念日XMlファイルの初期化の際にエラーが発生しました。" & vbCrLf & ex.ToString,
                                   MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxSetForeground,
                                   "徒然MyGarden.NX")
                    Exit Sub
                End Try
            End If

            If IO.File.Exists(kinenbiXmlFile) Then
                Try
                    ' Reads through a Shift_JIS StreamReader so the Japanese element names decode
                    ' correctly. A corrupt file is reported, and start-up continues.
                    Using reader As New IO.StreamReader(kinenbiXmlFile, System.Text.Encoding.GetEncoding("SHIFT_JIS"))
                        xmlKiDoc.Load(reader)
                        reader.Close()
                    End Using
                Catch ex As Exception
                    MsgBox("記念日XMLファィルが壊れているようです。" & vbCrLf & vbCrLf & ex.ToString,
                               MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.MsgBoxSetForeground,
                               "徒然MyGarden.NX")
                End Try
            End If

        End Sub

        ''' <summary>
        ''' Uses the same create-then-load pattern for the holiday file: a missing file gets an
        ''' empty root, then the file is loaded with Shift_JIS. If loading fails, this call does not
        ''' assign xmlHoRoot.
        ''' </summary>
        Private Sub holidayFileInitializeSub()

            xmlHoDoc = New Xml.XmlDocument

            'Noの重複チェック
            If Not IO.File.Exists(holidayXmlFile) Then
                Try
                    xmlHoDoc.LoadXml("<?xml version='1.0' encoding='shift_jis'?>" &
                                            "<休日Root>" &
                                            "</休日Root>")
                    xmlHoDoc.Save(holidayXmlFile)

                Catch ex As Xml.XmlException
                    MsgBox("休日XMlファイルの初期化の際にエラーが発生しました。" & vbCrLf & ex.ToString,
                                   MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxSetForeground,
                                   "徒然MyGarden.NX")
                    Exit Sub
                End Try
            End If

            Try
                Using reader As New IO.StreamReader(holidayXmlFile, System.Text.Encoding.GetEncoding("SHIFT_JIS"))
                    xmlHoDoc.Load(reader)
                    reader.Close()
                End Using
                ' Assigned only after a successful load, so it always points at the root of the
                ' document just read.
                xmlHoRoot = xmlHoDoc.DocumentElement
            Catch ex As Exception
                MsgBox("休日XMLファィルが壊れているようです。" & vbCrLf & vbCrLf & ex.ToString,
                           MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.MsgBoxSetForeground,
                           "徒然MyGarden.NX")
            End Try

        End Sub

        ''' <summary>
        ''' Seeds a missing category file with a small tree: one top entry with key 00001 and an
        ''' empty 親key, and two entries whose 親key of 00001 makes them its children. Keys are
        ''' five-digit strings.
        ''' </summary>
        Private Sub MyGardenCatXmlInitializeSub()

            xmlCatDoc = New Xml.XmlDocument

            'Noの重複チェック
            If Not IO.File.Exists(MyGardenCatXmlFile) Then
                Try
                    Dim catStr As String = "<?xml version='1.0' encoding='shift_jis'?>" &
                                    "<MyGarden分類Root>"
                    catStr += "<分類 key=""00001"" 親key="""">作物の名前</分類>"
                    catStr += "<分類 key=""00002"" 親key=""00001"">なす</分類>"
                    catStr += "<分類 key=""00003"" 親key=""00001"">きゅうり</分類>"
                    catStr += "</MyGarden分類Root>"

                    xmlCatDoc.LoadXml(catStr)
                    xmlCatDoc.Save(MyGardenCatXmlFile)

                Catch ex As Xml.XmlException
                    MsgBox("MyGardenCatXmlファイルの初期化の際にエラーが発生しました。" & vbCrLf & ex.ToString,
                                   MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxSetForeground,
                                   "徒然MyGarden.NX")
                    Exit Sub
                End Try
            End If

            Try
                ' Opened by path rather than through a StreamReader, so the encoding comes from
                ' the XML declaration the file was saved with.
                xmlCatDoc.Load(MyGardenCatXmlFile)
                xmlCatRoot = xmlCatDoc.DocumentElement
            Catch ex As Exception
                MsgBox("MyGardenCatXmlファイルが壊れているようです。処理を続けることができません。" & vbCrLf & vbCrLf & ex.ToString,
                           MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.MsgBoxSetForeground,
                           "徒然MyGarden.NX")
            End Try

        End Sub
        ''' <summary>
        ''' Seeds a missing layout-period file with a single LayoutDate entry keyed 00001, then
        ''' loads it and publishes its root as xmlLayoutDateRoot.
        ''' </summary>
        Private Sub LayoutDateXmlInitializeSub()

            xmlLayoutDateDoc = New Xml.XmlDocument

            'Noの重複チェック
            If Not IO.File.Exists(LayoutDateXmlFile) Then
                Try
                    Dim LayoutDateStr As String = "<?xml version='1.0' encoding='shift_jis'?>" &
                                    "<LayoutDateRoot>"
                    LayoutDateStr += "<LayoutDate key=""00001"">2013年の夏</LayoutDate>"
                    LayoutDateStr += "</LayoutDateRoot>"

                    xmlLayoutDateDoc.LoadXml(LayoutDateStr)
                    xmlLayoutDateDoc.Save(LayoutDateXmlFile)

                Catch ex As Xml.XmlException
                    MsgBox("LayoutDateXmlファイルの初期化の際にエラーが発生しました。" & vbCrLf & ex.ToString,
                                   MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxSetForeground,
                                   "徒然MyGarden.NX")
                    Exit Sub
                End Try
            End If

            Try
                xmlLayoutDateDoc.Load(LayoutDateXmlFile)
                xmlLayoutDateRoot = xmlLayoutDateDoc.DocumentElement
            Catch ex As Exception
                MsgBox("LayoutDateXmlファイルが壊れているようです。処理を続けることができません。" & vbCrLf & vbCrLf & ex.ToString,
                           MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.MsgBoxSetForeground,
                           "徒然MyGarden.NX")
            End Try


        End Sub
        ''' <summary>
        ''' Uses the same pattern for the LayoutSaku file. Its seed key is the two-digit 01, unlike
        ''' the five-digit keys in the other seeded files.
        ''' </summary>
        Private Sub LayoutSakuXmlInitializeSub()

            xmlLayoutSakuDoc = New Xml.XmlDocument

            'Noの重複チェック
            If Not IO.File.Exists(LayoutSakuXmlFile) Then
                Try
                    Dim LayoutSakuStr As String = "<?xml version='1.0' encoding='shift_jis'?>" &
                                    "<LayoutSakuRoot>"
                    LayoutSakuStr += "<LayoutSaku key=""01"">test1</LayoutSaku>"
                    LayoutSakuStr += "</LayoutSakuRoot>"

                    xmlLayoutSakuDoc.LoadXml(LayoutSakuStr)
                    xmlLayoutSakuDoc.Save(LayoutSakuXmlFile)

                Catch ex As Xml.XmlException
                    MsgBox("LayoutSakuXmlファイルの初期化の際にエラーが発生しました。" & vbCrLf & ex.ToString,
                                   MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxSetForeground,
                                   "徒然MyGarden.NX")
                    Exit Sub
                End Try
            End If

            Try
                xmlLayoutSakuDoc.Load(LayoutSakuXmlFile)
                xmlLayoutSakuRoot = xmlLayoutSakuDoc.DocumentElement
            Catch ex As Exception
                MsgBox("LayoutSakuXmlファイルが壊れているようです。処理を続けることができません。" & vbCrLf & vbCrLf & ex.ToString,
                           MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.MsgBoxSetForeground,
                           "徒然MyGarden.NX")
            End Try


        End Sub

        ''' <summary>
        ''' Seeds a missing layout-body file with one LayoutBody (key 00001) holding one page (key
        ''' 00) named 新しい畑, whose Cols and Rows values are both 10.
        ''' </summary>
        Private Sub LayoutBodyXmlInitializeSub()

            xmlLayoutBodyDoc = New Xml.XmlDocument

            'Noの重複チェック
            If Not IO.File.Exists(LayoutBodyXmlFile) Then
                Try
                    Dim LayoutBodyStr As String = "<?xml version='1.0' encoding='shift_jis'?>"

                    LayoutBodyStr += "<LayoutBodyRoot>"

                    LayoutBodyStr += "<LayoutBody key=""00001"">"
                    LayoutBodyStr += "<LayoutPage key=""00"" name=""新しい畑"">"
                    LayoutBodyStr += "<LayoutAttr key=""Cols"">10</LayoutAttr>"
                    LayoutBodyStr += "<LayoutAttr key=""Rows"">10</LayoutAttr>"
                    LayoutBodyStr += "</LayoutPage>"

                    LayoutBodyStr += "</LayoutBody>"

                    LayoutBodyStr += "</LayoutBodyRoot>"

                    xmlLayoutBodyDoc.LoadXml(LayoutBodyStr)
                    xmlLayoutBodyDoc.Save(LayoutBodyXmlFile)

                Catch ex As Xml.XmlException
                    MsgBox("LayoutBodyXmlファイルの初期化の際にエラーが発生しました。" & vbCrLf & ex.ToString,
                                   MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxSetForeground,
                                   "徒然MyGarden.NX")
                    Exit Sub
                End Try
            End If

            Try
                ' As with the other layout files, a load failure is reported, and this call does
                ' not assign xmlLayoutBodyRoot.
                xmlLayoutBodyDoc.Load(LayoutBodyXmlFile)
                xmlLayoutBodyRoot = xmlLayoutBodyDoc.DocumentElement
            Catch ex As Exception
                MsgBox("LayoutbodyXmlファイルが壊れているようです。処理を続けることができません。" & vbCrLf & vbCrLf & ex.ToString,
                           MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.MsgBoxSetForeground,
                           "徒然MyGarden.NX")
            End Try


        End Sub

        ''' <summary>
        ''' Creates an empty 二十四節季Root file when it is missing, then loads it through a Shift_JIS
        ''' reader into xmlSekDoc and sets xmlSekRoot on success. SekkiZasetuInitSub runs right
        ''' after this in the startup order.
        ''' </summary>
        Private Sub SekkiInfoInitializeSub()

            xmlSekDoc = New Xml.XmlDocument

            'Noの重複チェック
            If Not IO.File.Exists(SekkiXmlFile) Then
                Try
                    xmlSekDoc.LoadXml("<?xml version='1.0' encoding='shift_jis'?>" &
                                                            "<二十四節季Root>" &
                                                            "</二十四節季Root>")
                    xmlSekDoc.Save(SekkiXmlFile)

                Catch ex As Xml.XmlException
                    MsgBox("二十四節季XMlファイルの初期化の際にエラーが発生しました。" & vbCrLf & ex.ToString,
                                   MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxSetForeground,
                                   "徒然MyGarden.NX")
                    Exit Sub
                End Try
            End If

            Try
                Using reader As New IO.StreamReader(SekkiXmlFile, System.Text.Encoding.GetEncoding("SHIFT_JIS"))
                    xmlSekDoc.Load(reader)
                    reader.Close()
                End Using
                xmlSekRoot = xmlSekDoc.DocumentElement
            Catch ex As Exception
                MsgBox("二十四節季XMLファィルが壊れているようです。" & vbCrLf & vbCrLf & ex.ToString,
                           MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.MsgBoxSetForeground,
                           "徒然MyGarden.NX")
            End Try

        End Sub

        ''' <summary>
        ''' Fills splWeatherText from a tab-separated text file in the program folder. The array
        ''' must already be allocated, because Clear reads its Length; if the file is missing, every
        ''' slot is left Nothing.
        ''' </summary>
        Private Sub splWeatherTextGetSub()
            Array.Clear(splWeatherText, 0, splWeatherText.Length)
            If Not IO.File.Exists(splWeatherTextFile) Then Exit Sub
            Dim arrText() As String = IO.File.ReadAllLines(splWeatherTextFile, System.Text.Encoding.GetEncoding("shift_jis"))

            For x As Integer = 0 To arrText.GetUpperBound(0)
                Dim tabSpArray() As String = arrText(x).Split(CChar(vbTab))
                If CInt(tabSpArray(0)) <= splWeatherText.GetUpperBound(0) Then
                    splWeatherText(CInt(tabSpArray(0))) = tabSpArray(1).Trim
                End If
            Next
        End Sub

    End Class
End Namespace
