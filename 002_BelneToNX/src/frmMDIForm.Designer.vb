<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMDIForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMDIForm))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsExit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsCalendarView = New System.Windows.Forms.ToolStripButton()
        Me.tsTableView = New System.Windows.Forms.ToolStripButton()
        Me.tsListView = New System.Windows.Forms.ToolStripButton()
        Me.tsScheduleView = New System.Windows.Forms.ToolStripButton()
        Me.tsPhotoView = New System.Windows.Forms.ToolStripButton()
        Me.tsLayout = New System.Windows.Forms.ToolStripButton()
        Me.tsSummaryView = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsBackup = New System.Windows.Forms.ToolStripButton()
        Me.tsExport = New System.Windows.Forms.ToolStripButton()
        Me.tsExcel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsSekkiMainte = New System.Windows.Forms.ToolStripButton()
        Me.tsHoliday = New System.Windows.Forms.ToolStripButton()
        Me.tsKinenbi = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsTool1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsHelp = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSelect = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnCalendarView = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnTableView = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnListView = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnScheduleView = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnPhotoView = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnLayout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSummaryView = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnHojyo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnBackup = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnSekkiMainte = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnHoliday = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnKinenbi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnTool1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnHelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnShiharai = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnVersion = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip4 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmNotifyReturn = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmNotifyMax = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmNotifyClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmCancel = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ssLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.ContextMenuStrip4.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'PrintDocument1
        '
        '
        'PageSetupDialog1
        '
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsExit, Me.ToolStripSeparator1, Me.tsCalendarView, Me.tsTableView, Me.tsListView, Me.tsScheduleView, Me.tsPhotoView, Me.tsLayout, Me.tsSummaryView, Me.ToolStripSeparator2, Me.tsBackup, Me.tsExport, Me.tsExcel, Me.ToolStripSeparator3, Me.tsSekkiMainte, Me.tsHoliday, Me.tsKinenbi, Me.ToolStripSeparator5, Me.tsTool1, Me.ToolStripSeparator13, Me.tsHelp, Me.ToolStripSeparator14})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 26)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(992, 25)
        Me.ToolStrip1.TabIndex = 4
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsExit
        '
        Me.tsExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsExit.Image = CType(resources.GetObject("tsExit.Image"), System.Drawing.Image)
        Me.tsExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsExit.Name = "tsExit"
        Me.tsExit.Size = New System.Drawing.Size(23, 22)
        Me.tsExit.ToolTipText = "ウィンドウを閉じる"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsCalendarView
        '
        Me.tsCalendarView.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsCalendarView.Image = CType(resources.GetObject("tsCalendarView.Image"), System.Drawing.Image)
        Me.tsCalendarView.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsCalendarView.Name = "tsCalendarView"
        Me.tsCalendarView.Size = New System.Drawing.Size(23, 22)
        Me.tsCalendarView.ToolTipText = "入力画面を開く"
        '
        'tsTableView
        '
        Me.tsTableView.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsTableView.Image = CType(resources.GetObject("tsTableView.Image"), System.Drawing.Image)
        Me.tsTableView.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsTableView.Name = "tsTableView"
        Me.tsTableView.Size = New System.Drawing.Size(23, 22)
        Me.tsTableView.ToolTipText = "テーブルビューを開く"
        '
        'tsListView
        '
        Me.tsListView.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsListView.Image = CType(resources.GetObject("tsListView.Image"), System.Drawing.Image)
        Me.tsListView.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsListView.Name = "tsListView"
        Me.tsListView.Size = New System.Drawing.Size(23, 22)
        Me.tsListView.ToolTipText = "リストビューを開く"
        '
        'tsScheduleView
        '
        Me.tsScheduleView.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsScheduleView.Image = CType(resources.GetObject("tsScheduleView.Image"), System.Drawing.Image)
        Me.tsScheduleView.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsScheduleView.Name = "tsScheduleView"
        Me.tsScheduleView.Size = New System.Drawing.Size(23, 22)
        Me.tsScheduleView.ToolTipText = "スケジュールビューを開く"
        '
        'tsPhotoView
        '
        Me.tsPhotoView.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsPhotoView.Image = CType(resources.GetObject("tsPhotoView.Image"), System.Drawing.Image)
        Me.tsPhotoView.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsPhotoView.Name = "tsPhotoView"
        Me.tsPhotoView.Size = New System.Drawing.Size(23, 22)
        Me.tsPhotoView.ToolTipText = "写真ビューを開く"
        '
        'tsLayout
        '
        Me.tsLayout.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsLayout.Image = CType(resources.GetObject("tsLayout.Image"), System.Drawing.Image)
        Me.tsLayout.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsLayout.Name = "tsLayout"
        Me.tsLayout.Size = New System.Drawing.Size(23, 22)
        Me.tsLayout.ToolTipText = "菜園レイアウトを開く"
        '
        'tsSummaryView
        '
        Me.tsSummaryView.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsSummaryView.Image = CType(resources.GetObject("tsSummaryView.Image"), System.Drawing.Image)
        Me.tsSummaryView.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsSummaryView.Name = "tsSummaryView"
        Me.tsSummaryView.Size = New System.Drawing.Size(23, 22)
        Me.tsSummaryView.ToolTipText = "サマリービューを開く"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsBackup
        '
        Me.tsBackup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsBackup.Image = CType(resources.GetObject("tsBackup.Image"), System.Drawing.Image)
        Me.tsBackup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsBackup.Name = "tsBackup"
        Me.tsBackup.Size = New System.Drawing.Size(23, 22)
        Me.tsBackup.ToolTipText = "簡易バックアップ用画面を開く"
        '
        'tsExport
        '
        Me.tsExport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsExport.Image = CType(resources.GetObject("tsExport.Image"), System.Drawing.Image)
        Me.tsExport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsExport.Name = "tsExport"
        Me.tsExport.Size = New System.Drawing.Size(23, 22)
        Me.tsExport.ToolTipText = "データのエクスポート用画面を開く"
        '
        'tsExcel
        '
        Me.tsExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsExcel.Image = CType(resources.GetObject("tsExcel.Image"), System.Drawing.Image)
        Me.tsExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsExcel.Name = "tsExcel"
        Me.tsExcel.Size = New System.Drawing.Size(23, 22)
        Me.tsExcel.ToolTipText = "Excelで開く"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsSekkiMainte
        '
        Me.tsSekkiMainte.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsSekkiMainte.Image = CType(resources.GetObject("tsSekkiMainte.Image"), System.Drawing.Image)
        Me.tsSekkiMainte.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsSekkiMainte.Name = "tsSekkiMainte"
        Me.tsSekkiMainte.Size = New System.Drawing.Size(23, 22)
        Me.tsSekkiMainte.ToolTipText = "二十四節気と雑節の登録画面を開く"
        '
        'tsHoliday
        '
        Me.tsHoliday.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsHoliday.Image = CType(resources.GetObject("tsHoliday.Image"), System.Drawing.Image)
        Me.tsHoliday.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsHoliday.Name = "tsHoliday"
        Me.tsHoliday.Size = New System.Drawing.Size(23, 22)
        Me.tsHoliday.ToolTipText = "休日の登録画面を開く"
        '
        'tsKinenbi
        '
        Me.tsKinenbi.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsKinenbi.Image = CType(resources.GetObject("tsKinenbi.Image"), System.Drawing.Image)
        Me.tsKinenbi.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsKinenbi.Name = "tsKinenbi"
        Me.tsKinenbi.Size = New System.Drawing.Size(23, 22)
        Me.tsKinenbi.ToolTipText = "記念日の登録画面を開く"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'tsTool1
        '
        Me.tsTool1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsTool1.Image = CType(resources.GetObject("tsTool1.Image"), System.Drawing.Image)
        Me.tsTool1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsTool1.Name = "tsTool1"
        Me.tsTool1.Size = New System.Drawing.Size(23, 22)
        Me.tsTool1.ToolTipText = "環境設定ダイアログを開く"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'tsHelp
        '
        Me.tsHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsHelp.Image = CType(resources.GetObject("tsHelp.Image"), System.Drawing.Image)
        Me.tsHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsHelp.Name = "tsHelp"
        Me.tsHelp.Size = New System.Drawing.Size(23, 22)
        Me.tsHelp.ToolTipText = "操作説明を開く"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 25)
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnFile, Me.mnSelect, Me.mnHojyo, Me.mnTool, Me.mnHelpMenu})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(992, 26)
        Me.MenuStrip1.TabIndex = 6
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnFile
        '
        Me.mnFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator6, Me.mnExit})
        Me.mnFile.Name = "mnFile"
        Me.mnFile.Size = New System.Drawing.Size(85, 22)
        Me.mnFile.Text = "ファイル(&F)"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(127, 6)
        '
        'mnExit
        '
        Me.mnExit.Image = CType(resources.GetObject("mnExit.Image"), System.Drawing.Image)
        Me.mnExit.Name = "mnExit"
        Me.mnExit.Size = New System.Drawing.Size(130, 22)
        Me.mnExit.Text = "閉じる(&X)"
        '
        'mnSelect
        '
        Me.mnSelect.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnCalendarView, Me.mnTableView, Me.mnListView, Me.mnScheduleView, Me.mnPhotoView, Me.mnLayout, Me.mnSummaryView})
        Me.mnSelect.Name = "mnSelect"
        Me.mnSelect.Size = New System.Drawing.Size(61, 22)
        Me.mnSelect.Text = "編集(&E)"
        '
        'mnCalendarView
        '
        Me.mnCalendarView.Image = CType(resources.GetObject("mnCalendarView.Image"), System.Drawing.Image)
        Me.mnCalendarView.Name = "mnCalendarView"
        Me.mnCalendarView.Size = New System.Drawing.Size(202, 22)
        Me.mnCalendarView.Text = "入力画面(&C)"
        '
        'mnTableView
        '
        Me.mnTableView.Image = CType(resources.GetObject("mnTableView.Image"), System.Drawing.Image)
        Me.mnTableView.Name = "mnTableView"
        Me.mnTableView.Size = New System.Drawing.Size(202, 22)
        Me.mnTableView.Text = "テーブルビュー(&T)"
        '
        'mnListView
        '
        Me.mnListView.Image = CType(resources.GetObject("mnListView.Image"), System.Drawing.Image)
        Me.mnListView.Name = "mnListView"
        Me.mnListView.Size = New System.Drawing.Size(202, 22)
        Me.mnListView.Text = "リストビュー(&L)"
        '
        'mnScheduleView
        '
        Me.mnScheduleView.Image = CType(resources.GetObject("mnScheduleView.Image"), System.Drawing.Image)
        Me.mnScheduleView.Name = "mnScheduleView"
        Me.mnScheduleView.Size = New System.Drawing.Size(202, 22)
        Me.mnScheduleView.Text = "スケジュールビュー(&S)"
        '
        'mnPhotoView
        '
        Me.mnPhotoView.Image = CType(resources.GetObject("mnPhotoView.Image"), System.Drawing.Image)
        Me.mnPhotoView.Name = "mnPhotoView"
        Me.mnPhotoView.Size = New System.Drawing.Size(202, 22)
        Me.mnPhotoView.Text = "写真ビュー(&P)"
        '
        'mnLayout
        '
        Me.mnLayout.Name = "mnLayout"
        Me.mnLayout.Size = New System.Drawing.Size(202, 22)
        Me.mnLayout.Text = "菜園レイアウト(&E)"
        '
        'mnSummaryView
        '
        Me.mnSummaryView.Image = CType(resources.GetObject("mnSummaryView.Image"), System.Drawing.Image)
        Me.mnSummaryView.Name = "mnSummaryView"
        Me.mnSummaryView.Size = New System.Drawing.Size(202, 22)
        Me.mnSummaryView.Text = "サマリービュー(&S)"
        '
        'mnHojyo
        '
        Me.mnHojyo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnBackup, Me.mnExport, Me.mnExcel, Me.ToolStripSeparator8, Me.mnSekkiMainte, Me.mnHoliday, Me.mnKinenbi})
        Me.mnHojyo.Name = "mnHojyo"
        Me.mnHojyo.Size = New System.Drawing.Size(87, 22)
        Me.mnHojyo.Text = "補助機能(&O)"
        '
        'mnBackup
        '
        Me.mnBackup.Image = CType(resources.GetObject("mnBackup.Image"), System.Drawing.Image)
        Me.mnBackup.Name = "mnBackup"
        Me.mnBackup.Size = New System.Drawing.Size(208, 22)
        Me.mnBackup.Text = "簡易バックアップ"
        '
        'mnExport
        '
        Me.mnExport.Image = CType(resources.GetObject("mnExport.Image"), System.Drawing.Image)
        Me.mnExport.Name = "mnExport"
        Me.mnExport.Size = New System.Drawing.Size(208, 22)
        Me.mnExport.Text = "データのエクスポート"
        '
        'mnExcel
        '
        Me.mnExcel.Image = CType(resources.GetObject("mnExcel.Image"), System.Drawing.Image)
        Me.mnExcel.Name = "mnExcel"
        Me.mnExcel.Size = New System.Drawing.Size(208, 22)
        Me.mnExcel.Text = "Excelへの出力"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(205, 6)
        '
        'mnSekkiMainte
        '
        Me.mnSekkiMainte.Image = CType(resources.GetObject("mnSekkiMainte.Image"), System.Drawing.Image)
        Me.mnSekkiMainte.Name = "mnSekkiMainte"
        Me.mnSekkiMainte.Size = New System.Drawing.Size(208, 22)
        Me.mnSekkiMainte.Text = "二十四節季と雑節の登録"
        '
        'mnHoliday
        '
        Me.mnHoliday.Image = CType(resources.GetObject("mnHoliday.Image"), System.Drawing.Image)
        Me.mnHoliday.Name = "mnHoliday"
        Me.mnHoliday.Size = New System.Drawing.Size(208, 22)
        Me.mnHoliday.Text = "休日の登録"
        '
        'mnKinenbi
        '
        Me.mnKinenbi.Image = CType(resources.GetObject("mnKinenbi.Image"), System.Drawing.Image)
        Me.mnKinenbi.Name = "mnKinenbi"
        Me.mnKinenbi.Size = New System.Drawing.Size(208, 22)
        Me.mnKinenbi.Text = "記念日の登録"
        '
        'mnTool
        '
        Me.mnTool.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnTool1})
        Me.mnTool.Name = "mnTool"
        Me.mnTool.Size = New System.Drawing.Size(86, 22)
        Me.mnTool.Text = "環境設定(&T)"
        '
        'mnTool1
        '
        Me.mnTool1.Image = CType(resources.GetObject("mnTool1.Image"), System.Drawing.Image)
        Me.mnTool1.Name = "mnTool1"
        Me.mnTool1.Size = New System.Drawing.Size(124, 22)
        Me.mnTool1.Text = "環境設定"
        '
        'mnHelpMenu
        '
        Me.mnHelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnHelp, Me.mnShiharai, Me.ToolStripSeparator9, Me.mnVersion})
        Me.mnHelpMenu.Name = "mnHelpMenu"
        Me.mnHelpMenu.Size = New System.Drawing.Size(75, 22)
        Me.mnHelpMenu.Text = "ヘルプ(&H)"
        '
        'mnHelp
        '
        Me.mnHelp.Image = CType(resources.GetObject("mnHelp.Image"), System.Drawing.Image)
        Me.mnHelp.Name = "mnHelp"
        Me.mnHelp.Size = New System.Drawing.Size(160, 22)
        Me.mnHelp.Text = "操作方法(&H)"
        '
        'mnShiharai
        '
        Me.mnShiharai.Name = "mnShiharai"
        Me.mnShiharai.Size = New System.Drawing.Size(160, 22)
        Me.mnShiharai.Text = "お支払い方法"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(157, 6)
        '
        'mnVersion
        '
        Me.mnVersion.Name = "mnVersion"
        Me.mnVersion.Size = New System.Drawing.Size(160, 22)
        Me.mnVersion.Text = "バージョン情報"
        '
        'ContextMenuStrip4
        '
        Me.ContextMenuStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmNotifyReturn, Me.cmNotifyMax, Me.ToolStripSeparator22, Me.cmNotifyClose, Me.ToolStripSeparator10, Me.cmCancel})
        Me.ContextMenuStrip4.Name = "ContextMenuStrip4"
        Me.ContextMenuStrip4.Size = New System.Drawing.Size(212, 104)
        '
        'cmNotifyReturn
        '
        Me.cmNotifyReturn.Image = CType(resources.GetObject("cmNotifyReturn.Image"), System.Drawing.Image)
        Me.cmNotifyReturn.Name = "cmNotifyReturn"
        Me.cmNotifyReturn.Size = New System.Drawing.Size(211, 22)
        Me.cmNotifyReturn.Text = "元のサイズに戻す"
        '
        'cmNotifyMax
        '
        Me.cmNotifyMax.Image = CType(resources.GetObject("cmNotifyMax.Image"), System.Drawing.Image)
        Me.cmNotifyMax.Name = "cmNotifyMax"
        Me.cmNotifyMax.Size = New System.Drawing.Size(211, 22)
        Me.cmNotifyMax.Text = "最大化して開く"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(208, 6)
        '
        'cmNotifyClose
        '
        Me.cmNotifyClose.Image = CType(resources.GetObject("cmNotifyClose.Image"), System.Drawing.Image)
        Me.cmNotifyClose.Name = "cmNotifyClose"
        Me.cmNotifyClose.Size = New System.Drawing.Size(211, 22)
        Me.cmNotifyClose.Text = "徒然MyGarden.NXを閉じる"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(208, 6)
        '
        'cmCancel
        '
        Me.cmCancel.Name = "cmCancel"
        Me.cmCancel.Size = New System.Drawing.Size(211, 22)
        Me.cmCancel.Text = "キャンセル"
        '
        'Timer1
        '
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.StatusStrip1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ssLabel1, Me.ssLabel2, Me.ssLabel3, Me.ssLabel4})
        Me.StatusStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 550)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(992, 23)
        Me.StatusStrip1.TabIndex = 8
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ssLabel1
        '
        Me.ssLabel1.Name = "ssLabel1"
        Me.ssLabel1.Padding = New System.Windows.Forms.Padding(0, 0, 20, 0)
        Me.ssLabel1.Size = New System.Drawing.Size(78, 18)
        Me.ssLabel1.Text = "ssLabel1"
        '
        'ssLabel2
        '
        Me.ssLabel2.Name = "ssLabel2"
        Me.ssLabel2.Padding = New System.Windows.Forms.Padding(0, 0, 20, 0)
        Me.ssLabel2.Size = New System.Drawing.Size(78, 18)
        Me.ssLabel2.Text = "ssLabel2"
        Me.ssLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ssLabel3
        '
        Me.ssLabel3.Name = "ssLabel3"
        Me.ssLabel3.Padding = New System.Windows.Forms.Padding(0, 0, 20, 0)
        Me.ssLabel3.Size = New System.Drawing.Size(78, 18)
        Me.ssLabel3.Text = "ssLabel3"
        Me.ssLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ssLabel4
        '
        Me.ssLabel4.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ssLabel4.Name = "ssLabel4"
        Me.ssLabel4.Padding = New System.Windows.Forms.Padding(0, 0, 20, 0)
        Me.ssLabel4.Size = New System.Drawing.Size(73, 18)
        Me.ssLabel4.Text = "ssLabel4"
        Me.ssLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmMDIForm
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Menu
        Me.ClientSize = New System.Drawing.Size(992, 573)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(600, 400)
        Me.Name = "frmMDIForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "徒然MyGarden.NX"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ContextMenuStrip4.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsCalendarView As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsTableView As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsTool1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ContextMenuStrip4 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmNotifyReturn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmNotifyMax As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmNotifyClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnSelect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnHojyo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnHelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnCalendarView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnTableView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnTool1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnKinenbi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents mnHoliday As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ssLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnShiharai As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnVersion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsBackup As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnBackup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmCancel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ssLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsSummaryView As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnSummaryView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsSekkiMainte As System.Windows.Forms.ToolStripButton
    Friend WithEvents ssLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsHoliday As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsKinenbi As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnSekkiMainte As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ssLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsExport As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsPhotoView As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnPhotoView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsListView As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnListView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsLayout As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnLayout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsScheduleView As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnScheduleView As System.Windows.Forms.ToolStripMenuItem
End Class
