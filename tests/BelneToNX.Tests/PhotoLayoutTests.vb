Imports BelneTo.NX

''' <summary>
''' The photo view (a day's photo of a crop, its popup with the EXIF lines, its enlarged view) and
''' the garden layout (a page's column count saved and read back). PhotoExif.jpg is a small JPEG
''' with EXIF tags.
''' </summary>
Public Class PhotoLayoutTests
    ''' <summary>
    ''' xUnit builds a new instance for every test, but TestEnv.Init sets up only once, so all of
    ''' these tests share one data folder and one set of module globals.
    ''' </summary>
    Public Sub New()
        TestEnv.Init()
    End Sub

    ''' <summary>
    ''' The JPEG is looked up in the folder the test assembly runs from, so it has to be there at
    ''' run time.
    ''' </summary>
    Private ReadOnly Photo As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PhotoExif.jpg")

    <Fact>
    Public Sub PhotoViewListsTheDaysPhotoOfTheCrop()
        ' The photo view finds photos under IMAGE, then the day as yyyyMMdd, then the crop key, so
        ' a file placed here belongs to today's photo of crop 00002.
        Dim dir As String = IO.Path.Combine(MyGardenPath, "IMAGE", Today.ToString("yyyyMMdd"), "00002")
        IO.Directory.CreateDirectory(dir)
        IO.File.Copy(Photo, IO.Path.Combine(dir, "P001.jpg"), True)
        CurNodeKey = "00002"                                ' なす
        Mdi.Show()
        ' View 4 is the photo view, and DoEvents lets pending window messages run before the
        ' form's controls are read.
        Mdi.ViewOpenSub(4)
        Application.DoEvents()
        Dim f As frmPhotoView = BelneTo.NX.My.MyProject.Forms.frmPhotoView
        Assert.Equal("写真件数：1件", Mdi.ssLabel2.Text)
        Assert.Equal(Today.ToString("yyyy/MM/dd"), f.GroupBox1_000.Text)
        Assert.Equal("P001.jpg", f.PictureBox1_000.Tag)
        Assert.Equal("なすの花が咲いた", f.Label1_000.Text)
    End Sub

    <Fact>
    Public Sub PhotoPopupShowsTheExifLinesOfLittleAndBigEndianPhotos()
        ' PhotoExifMM.jpg holds the same EXIF values as PhotoExif.jpg in big-endian ("MM") order.
        For Each file As String In {Photo, Photo.Replace("PhotoExif.jpg", "PhotoExifMM.jpg")}
            Dim img As Image = Nothing
            ' NormalPicGetSub fills img through its second parameter, which is why img starts as
            ' Nothing.
            Call New TALNOREL_ClassLibrary.PictureReadAndDisp2().NormalPicGetSub(file, img)
            Using f As New frmPhotoPopup
                f.ImageLink = img
                f.fNameLink = "P001.jpg"
                f.Show()
                ' Both passes of the loop compare against this one string, so the little-endian
                ' and big-endian files must give identical lines.
                Assert.Equal("撮影日時：2024/05/03 10:20　カメラ：TestCam X100" & vbNewLine &
                             "露出時間：1/125　F値：F2.8　ISO感度：200　露出補正：無し", f.Label3.Text)
                Assert.Equal("なすの花が咲いた", f.Label2.Text)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub PhotoEnlargeViewZoomsDragsAndRunsItsSlideshow()
        Using f As New frmPhotoEnlargeView
            ' Two images give the slideshow a next picture, and at 2000×1500 they are larger than
            ' the panel.
            f.ImageLink = {New Bitmap(2000, 1500), New Bitmap(2000, 1500)}
            f.Show()
            Application.DoEvents()
            Dim zoom As String = f.ssLabel3.Text
            TestEnv.Raise(f.PictureBox6, "OnMouseWheel", New MouseEventArgs(MouseButtons.None, 0, 0, 0, 60))
            Assert.Equal(zoom, f.ssLabel3.Text)             ' a step finer than a wheel notch zooms nothing
            TestEnv.Raise(f.ToolStrip1, "OnItemClicked", New ToolStripItemClickedEventArgs(f.tsToOriginal))
            ' The press at y 20 and the move to y 10 drag the picture up by 20 − 10 = 10 pixels,
            ' so the panel scrolls down by 10.
            TestEnv.Raise(f.PictureBox6, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 20, 0))
            TestEnv.Raise(f.PictureBox6, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 10, 10, 0))
            Assert.Equal(10, f.Panel1.VerticalScroll.Value)
            ' From the press at y 20, this move is 3020 pixels, and the value stays at 10 instead
            ' of going to the end of the range.
            TestEnv.Raise(f.PictureBox6, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 10, -3000, 0))
            Assert.Equal(10, f.Panel1.VerticalScroll.Value) ' past the scroll range
            ' Releasing the button ends the drag, so the clicks after it scroll nothing.
            TestEnv.Raise(f.PictureBox6, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 10, -3000, 0))
            TestEnv.Raise(f.ToolStrip1, "OnItemClicked", New ToolStripItemClickedEventArgs(f.tsSlide))
            ' Three ticks of Timer2 count as the three seconds of slideshow time that the interval
            ' set below is compared with.
            For i As Integer = 1 To 3
                TestEnv.Raise(f.Timer2, "OnTick", EventArgs.Empty)
            Next
            TestEnv.Raise(f.ToolStrip1, "OnItemClicked", New ToolStripItemClickedEventArgs(f.tsSlideStop))
            f.tsComboBox1.Text = "2"                        ' shorter than the 3 seconds gone
            ' The second click on tsSlideStop starts the slideshow again, now with the 2-second
            ' interval.
            TestEnv.Raise(f.ToolStrip1, "OnItemClicked", New ToolStripItemClickedEventArgs(f.tsSlideStop))
            Assert.True(f.Timer1.Enabled)                   ' resumed
        End Using
    End Sub

    <Fact>
    Public Sub LayoutPageColumnsAreSavedAndReadBack()
        ' The views are MDI children of the main window, so it is shown before one is opened.
        Mdi.Show()
        Mdi.ViewOpenSub(5)
        Application.DoEvents()
        Dim f As frm菜園Layout = BelneTo.NX.My.MyProject.Forms.frm菜園Layout
        ' The child node is found by its key.
        Dim day As TreeNode = f.TreeView1.Nodes(0).Nodes("00001")  ' the date seeded by the start-up
        f.TreeView1.SelectedNode = day
        f.NumericUpDown1.Value = 12
        ' PerformClick on a button raises only Click, so the protected OnMouseClick is invoked to
        ' raise the MouseClick that a user's click also raises.
        GetType(Control).GetMethod("OnMouseClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f.ColSetBtn, {New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)})
        Assert.Equal(12, f.DataGridView1.ColumnCount)
        f.TreeView1.SelectedNode = f.TreeView1.Nodes(0)    ' leaving the date saves its page
        Dim doc As New Xml.XmlDocument
        doc.Load(IO.Path.Combine(MyGardenPath, "LayoutBodyXmlFile.xml"))
        ' The path reads the Cols attribute of page 00 of the layout body with key 00001.
        Assert.Equal("12", doc.SelectSingleNode("//LayoutBody[@key='00001']/LayoutPage[@key='00']/LayoutAttr[@key='Cols']").InnerText)
        ' The control is set to another value before the date is selected again, so the 12 that
        ' follows can only come from the saved page.
        f.NumericUpDown1.Value = 1
        f.TreeView1.SelectedNode = day
        Assert.Equal(12D, f.NumericUpDown1.Value)
        Assert.Equal(12, f.DataGridView1.ColumnCount)
    End Sub
End Class
