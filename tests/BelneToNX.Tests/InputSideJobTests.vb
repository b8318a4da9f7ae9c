Imports System.Reflection
Imports BelneTo.NX

''' <summary>
''' The input view's side jobs (frmDataInput): the crop memo with numbering, URL and file links, a
''' picture dropped on a day, a photo's comment, a day's weather and the garden-info box, each
''' through the view's handlers and read back as the other views read them.
''' </summary>
Public Class InputSideJobTests
    ''' <summary>
    ''' xUnit builds a new instance for every test, so TestEnv.Init runs before each one.
    ''' </summary>
    Public Sub New()
        TestEnv.Init()
    End Sub

    ''' <summary>
    ''' This is the sample JPEG next to the test assembly; the photo-comment test expects it to
    ''' carry a camera model tag.
    ''' </summary>
    Private ReadOnly Photo As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PhotoExif.jpg")

    ' View 0 open, with the crop of key chosen in its tree.
    Private Shared Function InputView(key As String) As frmDataInput
        ' View 0 is opened in the MDI window, and DoEvents lets queued messages run before the
        ' tree is searched for the crop's node.
        BelneTo.NX.My.MyProject.Forms.frmMDIForm.Show()
        BelneTo.NX.My.MyProject.Forms.frmMDIForm.ViewOpenSub(0)
        Application.DoEvents()
        Dim f As frmDataInput = BelneTo.NX.My.MyProject.Forms.frmDataInput
        f.TreeView1.SelectedNode = NodeSearch(f.TreeView1, key)
        Return f
    End Function

    ' Runs work on the modal dialog T once it is shown (a timer ticks inside ShowDialog's loop).
    Private Shared Sub OnDialog(Of T As Form)(work As Func(Of T, Boolean))
        ' ShowDialog runs its own message loop, so a Windows Forms timer started before the dialog
        ' opens keeps ticking inside it. Call this before the step that opens the dialog, because
        ' that step does not return until the dialog closes.
        Dim tm As New Timer With {.Interval = 50}
        AddHandler tm.Tick, Sub()
                                Dim fm As T = Application.OpenForms.OfType(Of T).FirstOrDefault()
                                ' work returns False to be tried again on the next tick. The timer
                                ' stops only when work returns True, and it keeps ticking if the
                                ' dialog never appears.
                                If fm IsNot Nothing AndAlso fm.Visible AndAlso work(fm) Then tm.Dispose()
                            End Sub
        tm.Start()
    End Sub

    ' The day grid of date d in the current month's calendar.
    Private Shared Function DayGrid(f As frmDataInput, d As Date) As DataGridView
        ' CurDate is set and the title and calendar are rebuilt for its month before a grid is
        ' picked.
        CurDate = d
        f.CalenTitleEditSub()
        f.CalendarEditSub()
        ' The index is the number of days from the date in yyyymmdd(1, 0) to d. For example, if
        ' that date is nine days before d, DGView2(9) is returned.
        Return f.DGView2((d - CDate(yyyymmdd(1, 0))).Days)
    End Function

    <Fact>
    Public Sub MemoWithNumberingIsSavedAndReadBack()
        Dim f As frmDataInput = InputView("00002")
        f.RichTextBox1.Text = "元肥を入れる" & vbLf & "畝を立てる"
        Raise(f.csBullet, "OnDropDownItemClicked", New ToolStripItemClickedEventArgs(f.csBullet.DropDownItems(3)))   ' (1)
        f.TreeView1.SelectedNode = NodeSearch(f.TreeView1, "00003")                                                 ' saved on leaving the crop
        Using rtb As New RichTextBox, grp As New GroupBox
            ' The memo is read into a new RichTextBox and GroupBox, so the text and numbering
            ' checked come from saved data, not from the editor still on screen.
            f.MemoDataReadSub("00002", "なす", rtb, grp)
            Assert.Equal("元肥を入れる" & vbLf & "畝を立てる", rtb.Text)
            Assert.Equal(2, getBulletNumbering(rtb))
        End Using
    End Sub

    <Fact>
    Public Sub UrlAndFileLinksDroppedAreStoredAndReadBack()
        Dim f As frmDataInput = InputView("00003")
        ' This imitates a browser link drop: the "UniformResourceLocator" format marks the data as
        ' a URL, and the address travels in the Text format.
        Dim url As New DataObject("UniformResourceLocator", New IO.MemoryStream())
        url.SetData(DataFormats.Text, "https://example.jp/kyuri")
        ' The DragEventArgs carry no key state, the point (0, 0), and Link as both the allowed and
        ' the current effect.
        Raise(f.Panel2, "OnDragDrop", New DragEventArgs(url, 0, 0, 0, DragDropEffects.Link, DragDropEffects.Link))
        Raise(f.Panel3, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, {Photo}), 0, 0, 0, DragDropEffects.Link, DragDropEffects.Link))
        Using pnl As New Panel, grp As New GroupBox
            ' The read subs rebuild UrlLabel and fLinkLabel, and each label's Tag holds its link
            ' target.
            f.UrlDataReadSub("00003", pnl, grp)
            Assert.Equal({"https://example.jp/kyuri"}, UrlLabel.Select(Function(l) l.Tag).ToArray())
            f.fLinkDataReadSub("00003", pnl, grp)
            Assert.Equal({Photo}, fLinkLabel.Select(Function(l) l.Tag).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub PictureDroppedOnADayIsCopiedAndShown()
        Dim f As frmDataInput = InputView("00002")
        Dim d As New Date(2031, 7, 8)
        Raise(DayGrid(f, d), "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, {Photo}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
        ' A dropped picture is expected to be copied to ImageFolder\yyyyMMdd\crop key\file name.
        Assert.True(IO.File.Exists(ImageFolder & "\20310708\00002\PhotoExif.jpg"))
        Assert.Equal(1, picKensu)
        Assert.Equal("PhotoExif.jpg", picFileName(0))
        ' The group title names the day and the crop, which is なす for 00002.
        Assert.Equal("7/8のなすの写真", f.GroupBox4.Text)
    End Sub

    <Fact>
    Public Sub PhotoCommentIsKeptInThePictureFile()
        Dim f As frmDataInput = InputView("00003")
        Dim d As New Date(2031, 8, 5), file As String = ImageFolder & "\20310805\00003\PhotoExif.jpg"
        ' The photo is placed in the day's folder by hand, so this test does not depend on the
        ' drop handler.
        IO.Directory.CreateDirectory(ImageFolder & "\20310805\00003")
        IO.File.Copy(Photo, file, True)
        ' A left mouse-down on the day grid shows that day's photos in PicBox1.
        Raise(DayGrid(f, d), "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))       ' the day's photos shown
        Raise(PicBox1(0), "OnMouseUp", New MouseEventArgs(MouseButtons.Right, 1, 2, 2, 0))
        ' The handler is set up before the menu click because the comment dialog is modal and the
        ' click does not return until it closes.
        OnDialog(Of frmComment)(Function(fm)
                                    fm.RichTextBox1.Text = "初なり"
                                    fm.SaveBtn.PerformClick()
                                    Return True
                                End Function)
        Raise(f.ContextMenuStrip2, "OnItemClicked", New ToolStripItemClickedEventArgs(f.csComment))
        ' As the photo views read it, after a restart: the picture file's EXIF tags.
        Dim img As Image = Nothing
        Call New TALNOREL_ClassLibrary.PictureReadAndDisp2().NormalPicGetSub(file, img)
        Dim ei As New TALNOREL_ClassLibrary.ExifInfo()
        ei.GetExifInfo(img, "")
        Assert.Equal("初なり", ei.UserComment)
        ' A camera model that is still present shows the tags already in the file were kept when
        ' the comment was written.
        Assert.NotEqual("", ei.CameraType)
    End Sub

    <Fact>
    Public Sub WeatherOfADayIsSetAndReadBack()
        Dim f As frmDataInput = InputView("00002")
        Dim d As New Date(2031, 9, 12), low As String = "", high As String = ""
        ' The day is chosen with a mouse-down on its grid before WeatherBtn opens the dialog.
        Raise(DayGrid(f, d), "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))
        OnDialog(Of frmWeather)(Function(fm)
                                    If fm.ComboBox1.Items.Count = 0 Then Return False   ' ranges are built when shown
                                    fm.WeatherIdxLink = 3
                                    fm.ComboBox1.SelectedIndex = 2 : fm.ComboBox2.SelectedIndex = 2
                                    ' The texts of the two lists are captured because the values
                                    ' depend on the ranges the dialog builds.
                                    low = fm.ComboBox1.Text : high = fm.ComboBox2.Text
                                    fm.TextBox1.Text = "朝は霧"
                                    fm.SaveBtn.PerformClick()
                                    Return True
                                End Function)
        f.WeatherBtn.PerformClick()
        ' As the list view reads a day's weather.
        Dim wthr As New TALNOREL_ClassLibrary.Weather(weatherFile, splWeatherImageFolder)
        wthr.weatherDataRead(d)
        Dim kion As New TALNOREL_ClassLibrary.KionInfo(KionFile)
        kion.KionDataRead(d)
        ' The values are read back through Weather and KionInfo on the same files, the way the
        ' list view reads them.
        Assert.Equal({"3", low, high, "朝は霧"}, {CStr(wthr.WeatherMarkIdxPro), kion.KionLStrLink, kion.KionHStrLink, kion.CommentLink})
        ' This guards against both sides being empty, which would let the previous assertion pass
        ' with no temperature saved.
        Assert.NotEqual("", low)
    End Sub

    <Fact>
    Public Sub GardenInfoBoxListsTheDatesOfTheSettingsWords()
        ' The three diary texts contain 播種, 定植 and 収穫 inside longer text.
        DiaryAddSub("00003", New Date(2029, 3, 10), "ポットに播種", 0)
        DiaryAddSub("00003", New Date(2029, 4, 20), "定植した", 0)
        DiaryAddSub("00003", New Date(2029, 6, 1), "初収穫", 0)
        Using grp As New GroupBox, lbl As New Label
            BelneTo.NX.My.MyProject.Forms.frmDataInput.GargenInfoEditSub("00003", grp, lbl, New Date(2029, 12, 31))
            Assert.Equal("きゅうりの菜園情報", grp.Text)
            ' Days are counted to 2029/12/31. From 3/10 that is 21 days left in March plus 275 for
            ' April to December, giving 296; 4/20 gives 10 + 245 = 255; 6/1 gives 29 + 184 = 213.
            ' With no 撤収 entry, the line shows "－".
            Assert.Equal("播種：2029/3/10（296日経過）" & vbCrLf & "定植：2029/4/20（255日経過）" & vbCrLf &
                         "収穫：2029/6/1（213日経過）" & vbCrLf & "撤収：－" & vbCrLf, lbl.Text)
        End Using
    End Sub
End Class
