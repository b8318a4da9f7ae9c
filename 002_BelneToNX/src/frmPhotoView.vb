' Shows a gallery of photos for the tree node currently selected, read from date-named subfolders
' of ImageFolder that fall inside a chosen date range. Selecting a node or changing either date
' bound calls PhotoEditSub, which disposes the previous cards and walks
' ImageFolder\<yyyyMMdd>\<CurNodeKey>\ files. For each file it gets one card (group box, photo,
' two edge boxes, label), cloned from the designer template by PicControlCreateSub. Five parallel
' arrays share one index per card, with index 0 the template. LoadSw keeps layout and hover
' handlers idle until Shown has restored the splitter and the tree.
Option Explicit On

Imports TALNOREL_ClassLibrary
Imports System.IO
Imports Microsoft.VisualBasic.FileIO

Public Class frmPhotoView
    ''' <summary>
    ''' Stays False until the end of Shown, so Resize, SplitterMoved, AfterExpand and the hover
    ''' handlers return early during startup and don't save the splitter width or expand nodes while
    ''' the form is still being set up.
    ''' </summary>
    Dim LoadSw As Boolean
    ''' <summary>
    ''' Inclusive date range, compared as yyyyMMdd strings against folder names; both date buttons
    ''' keep topDate no later than endDate.
    ''' </summary>
    Dim topDate As Date
    Dim endDate As Date
    ''' <summary>
    ''' GRPBox, PicBox1, PicBox2, PicBox3 and Label1 are indexed together, one entry per card; entry
    ''' 0 holds the designer controls, kept as the template for size, location and look.
    ''' </summary>
    Dim GRPBox(0) As GroupBox
    Dim PicBox1(0) As PictureBox
    Dim PicBox2(0) As PictureBox
    Dim PicBox3(0) As PictureBox
    Dim Label1(0) As Label

    ''' <summary>
    ''' One popup instance is reused for every left click on a photo.
    ''' </summary>
    Dim fmPhotoPopup As New frmPhotoPopup

    Private Sub frmPhotoView_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        LoadSw = False

        ControlBox = False

        WindowState = FormWindowState.Maximized  'フォームの状態を最大化する
        BackColor = Color.White

        SplitContainer1.BackColor = BaseMiddleColor2

        GroupBox1_000.Visible = False
        EnlargeBtn.Visible = False

        Label4.Text = ""

        frmMDIForm.ssLabel2.Text = ""
        frmMDIForm.ssLabel3.Text = ""
        frmMDIForm.ssLabel4.Text = ""

        ' Default range runs from one year before today through today.
        topDate = Today().AddYears(-1)
        endDate = Today()

        DateSelBtn1.Text = topDate.ToString("yyyy/M/d")
        DateSelBtn2.Text = endDate.ToString("yyyy/M/d")

        GRPBox(0) = GroupBox1_000
        PicBox1(0) = PictureBox1_000
        PicBox2(0) = PictureBox2_000
        PicBox3(0) = PictureBox3_000
        Label1(0) = Label1_000

        ' Only the template box is wired here; runtime copies get the same handlers in
        ' PicControlCreateSub.
        AddHandler PicBox1(0).MouseEnter, AddressOf PicBox1_MouseEnter
        AddHandler PicBox1(0).MouseLeave, AddressOf PicBox1_MouseLeave
        AddHandler PicBox1(0).MouseClick, AddressOf PicBox1_MouseClick
        AddHandler PicBox1(0).MouseUp, AddressOf PicBox1_MouseUp

    End Sub

    Private Sub frmPhotoView_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' The stored splitter width is restored in Shown, and LoadSw is still False, so
        ' SplitterMoved does not write it straight back.
        SplitContainer1.SplitterDistance = CInt(GetRegInfo("Startup", "Splitter1Panel1Width", CStr(SplitContainer1.SplitterDistance)))

        Label4.Width = TreeView1.Width

        ' Centres Panel2 horizontally inside Panel1; the division result is rounded when assigned
        ' to Left.
        Panel2.Left = (Panel1.Width - Panel2.Width) / 2

        frmDataInput.TreeViewInitDispSub(TreeView1, False)
        TreeView1.Nodes(0).Expand()

        ' Reselects the node for CurNodeKey, or the root when the key is empty; setting
        ' SelectedNode raises AfterSelect, which fills the gallery.
        TreeView1.SelectedNode = IIf(CurNodeKey <> "", NodeSearch(TreeView1, CurNodeKey), TreeView1.Nodes(0))

        TreeView1.Focus()

        ' Set last, after every startup change that raises layout or tree events.
        LoadSw = True

    End Sub

    Private Sub frmPhotoView_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize

        If LoadSw = False Then Exit Sub

        Panel2.Left = (Panel1.Width - Panel2.Width) / 2

        ' Resizing the form can move the splitter, so its distance is saved here as well.
        SaveRegInfo("Startup", "Splitter1Panel1Width", CStr(SplitContainer1.SplitterDistance))

    End Sub

    Public Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

        Dim GG As New Gradation

        GG.ControlGradation(Panel1, e.Graphics, BaseMiddleColor, BaseLightColor, SystemColors.Control, 3)

    End Sub

    Private Sub SplitContainer1_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles SplitContainer1.SplitterMoved

        If LoadSw = False Then Exit Sub

        SaveRegInfo("Startup", "Splitter1Panel1Width", CStr(SplitContainer1.SplitterDistance))

        Label4.Width = TreeView1.Width

    End Sub

    Private Sub TreeView1_AfterExpand(sender As Object, e As TreeViewEventArgs) Handles TreeView1.AfterExpand

        If LoadSw = False Then Exit Sub

        ' Node expansion uses the same shared routine as the data-input form's tree.
        frmDataInput.TreeViewAfterExpandSub(TreeView1, e)

    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect

        frmDataInput.TreeViewSelectSub(TreeView1, e.Node, Label4)

        ' Rebuilds the whole gallery from CurNodeKey and the current date range.
        PhotoEditSub()

    End Sub

    ''' <summary>
    ''' Clears the previous result, then creates one card per file found; the status bar shows the
    ''' count or a no-photos message.
    ''' </summary>
    Private Sub PhotoEditSub()

        Cursor.Current = Cursors.WaitCursor

        ' The photos loaded by the previous fill are released, the template's included.
        For ii = PicBox1.GetUpperBound(0) To 0 Step -1
            ' A non-null Tag marks a box that got a photo in the last fill; Image and InitialImage
            ' point to the same object, so Image is cleared first and the object is disposed once.
            If PicBox1(ii).Tag IsNot Nothing Then
                Dim oldImage As Image = PicBox1(ii).InitialImage
                PicBox1(ii).Image = Nothing
                PicBox1(ii).InitialImage = Nothing
                PicBox1(ii).Tag = Nothing
                If oldImage IsNot Nothing Then oldImage.Dispose()
            End If
        Next

        ' Runtime cards are disposed from the top index down to 1; entry 0 stays as the template.
        For ii = GRPBox.GetUpperBound(0) To 1 Step -1
            GRPBox(ii).Dispose()
            PicBox1(ii).Dispose()
            PicBox2(ii).Dispose()
            PicBox3(ii).Dispose()
            Label1(ii).Dispose()
        Next

        ' Arrays shrink back to the template alone, so the next PicControlCreateSub(1) grows them
        ' from one entry.
        ReDim Preserve GRPBox(0)
        ReDim Preserve PicBox1(0)
        ReDim Preserve PicBox2(0)
        ReDim Preserve PicBox3(0)
        ReDim Preserve Label1(0)

        GRPBox(0).Visible = False

        ' Index of the last card filled; -1 means none, which is the result when CurNodeKey is
        ' empty or ImageFolder does not exist.
        Dim kk As Integer = -1

        If CurNodeKey <> "" Then

            If System.IO.Directory.Exists(ImageFolder) = True Then

                Dim Root1() As String = System.IO.Directory.GetDirectories(ImageFolder)
                ' Sorted so cards appear in folder-name order, and within a folder in file-name
                ' order.
                Array.Sort(Root1)
                For Each pass2 As String In Root1

                    ' Eight-digit yyyyMMdd names sort as text in the same order as dates, so
                    ' string comparison applies the inclusive range.
                    If Path.GetFileName(pass2) >= topDate.ToString("yyyyMMdd") And Path.GetFileName(pass2) <= endDate.ToString("yyyyMMdd") Then

                        Dim Root2() As String = System.IO.Directory.GetDirectories(pass2)
                        For Each SakuRoot As String In Root2
                            ' Only the subfolder whose name equals CurNodeKey is read in each date
                            ' folder.
                            If Path.GetFileName(SakuRoot) = CurNodeKey Then
                                Dim Root3() As String = System.IO.Directory.GetFiles(SakuRoot)
                                Array.Sort(Root3)
                                ' Every file in that folder becomes a card; no extension is
                                ' checked.
                                For Each pass3 As String In Root3
                                    kk += 1
                                    ' For kk = 0 nothing is created and the template card itself
                                    ' is filled.
                                    PicControlCreateSub(kk)
                                    Dim xx As String = Path.GetFileName(pass2)
                                    ' Folder name yyyyMMdd becomes the title yyyy/MM/dd, which
                                    ' PicBox1_MouseUp later converts back to a Date.
                                    GRPBox(kk).Text = xx.Substring(0, 4) + "/" + xx.Substring(4, 2) + "/" + xx.Substring(6, 2)
                                    Dim csImage As Image = Nothing
                                    Dim PhProc As New PictureReadAndDisp2
                                    PhProc.NormalPicGetSub(pass3, csImage)
                                    ' Fitting area is a square of group-box width minus 32 scaled
                                    ' pixels. With width 300 and perDPIX 1 it is 268; a photo
                                    ' fitted 200 wide gets Left = (268 - 200) / 2 + 16 = 50.
                                    Dim PhotoWide As Integer = GroupBox1_000.Width - 32 * perDPIX
                                    Dim PhotoSizeFit As New PhotoSizeFit
                                    PhotoSizeFit.PhotoSizeFit(csImage, PicBox1(kk), PhotoWide, PhotoWide)
                                    Dim LeftWide As Integer = (PhotoWide - PicBox1(kk).Width) / 2 + 16 * perDPIX
                                    PicBox1(kk).Left = LeftWide
                                    ' Edge boxes follow the fitted size: PicBox2 runs down the
                                    ' photo's right edge starting 2 px lower, PicBox3 along its
                                    ' bottom starting 2 px to the right.
                                    PicBox2(kk).Height = PicBox1(kk).Height
                                    PicBox3(kk).Width = PicBox1(kk).Width
                                    PicBox2(kk).Location = New Point(PicBox1(kk).Right, PicBox1(kk).Top + 2)
                                    PicBox3(kk).Location = New Point(PicBox1(kk).Left + 2, PicBox1(kk).Bottom)
                                    PicBox1(kk).Image = csImage
                                    ' InitialImage keeps the loaded image so MouseLeave can
                                    ' restore it after hover; Tag keeps the file name and marks
                                    ' the box for release in the next fill.
                                    PicBox1(kk).InitialImage = csImage
                                    PicBox1(kk).Tag = Path.GetFileName(pass3)
                                    PicBox1(kk).Visible = True
                                    Dim Exif As New ExifInfo
                                    ' The EXIF user comment goes into the label and also its
                                    ' tooltip, so text cut off by the label width can still be
                                    ' read.
                                    Exif.GetExifInfo(csImage, "")
                                    Label1(kk).Text = Exif.UserComment
                                    ToolTip1.SetToolTip(Label1(kk), Exif.UserComment)
                                    Exif = Nothing
                                Next
                            End If
                        Next

                    End If

                Next

            End If

        End If

        ' New cards are created hidden and shown together after the loop; the template hidden
        ' above is shown again only when at least one photo was found.
        If kk >= 0 Then
            For ii = 0 To GRPBox.GetUpperBound(0)
                GRPBox(ii).Visible = True
                PicBox1(ii).Visible = True
                PicBox2(ii).Visible = True
                PicBox3(ii).Visible = True
                Label1(ii).Visible = True
            Next

        End If

        EnlargeBtn.Visible = IIf(kk = -1, False, True)

        ' Count is kk + 1 because kk is a zero-based index.
        frmMDIForm.ssLabel2.Text = IIf(kk = -1, "写真なし", "写真件数：" & kk + 1 & "件")

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Index 0 is left as is; for ii &gt; 0 the arrays grow to ii, so calls must come in
    ''' consecutive order. The new controls copy the template's size, location and look and are
    ''' added to FlowLayoutPanel1, which places them in creation order.
    ''' </summary>
    Private Sub PicControlCreateSub(ii As Integer)

        If ii > 0 Then

            ReDim Preserve GRPBox(ii)
            ReDim Preserve PicBox1(ii)
            ReDim Preserve PicBox2(ii)
            ReDim Preserve PicBox3(ii)
            ReDim Preserve Label1(ii)

            GRPBox(ii) = New GroupBox
            ' The three-digit suffix equals the array index; PicBox1_MouseUp parses it back from
            ' PicBox1 names.
            GRPBox(ii).Name = "GroupBox1_" & ii.ToString("000")
            GRPBox(ii).Size = GRPBox(0).Size
            GRPBox(ii).ForeColor = Color.White
            GRPBox(ii).Visible = False

            PicBox1(ii) = New PictureBox
            PicBox1(ii).Name = "PictureBox1_" & ii.ToString("000")
            ' StretchImage makes the image fill the size PhotoSizeFit later sets on the box.
            PicBox1(ii).SizeMode = PictureBoxSizeMode.StretchImage
            PicBox1(ii).Size = PicBox1(0).Size
            PicBox1(ii).Location = PicBox1(0).Location
            PicBox1(ii).BorderStyle = PicBox1(0).BorderStyle
            PicBox1(ii).Cursor = PicBox1(0).Cursor

            AddHandler PicBox1(ii).MouseEnter, AddressOf PicBox1_MouseEnter
            AddHandler PicBox1(ii).MouseLeave, AddressOf PicBox1_MouseLeave
            AddHandler PicBox1(ii).MouseClick, AddressOf PicBox1_MouseClick
            AddHandler PicBox1(ii).MouseUp, AddressOf PicBox1_MouseUp

            PicBox2(ii) = New PictureBox
            PicBox2(ii).Name = "PictureBox2_" & ii.ToString("000")
            PicBox2(ii).Size = PicBox2(0).Size
            PicBox2(ii).Location = PicBox2(0).Location
            PicBox2(ii).BackgroundImage = PicBox2(0).BackgroundImage
            PicBox2(ii).BackgroundImageLayout = ImageLayout.Stretch

            PicBox3(ii) = New PictureBox
            PicBox3(ii).Name = "PictureBox3_" & ii.ToString("000")
            PicBox3(ii).Size = PicBox3(0).Size
            PicBox3(ii).Location = PicBox3(0).Location
            PicBox3(ii).BackgroundImage = PicBox3(0).BackgroundImage
            PicBox3(ii).BackgroundImageLayout = ImageLayout.Stretch

            Label1(ii) = New Label
            ' Label names use a different prefix; only PicBox1 names are parsed for the index.
            Label1(ii).Name = "TextBox1_" & ii.ToString("000")
            Label1(ii).Size = Label1(0).Size
            Label1(ii).Location = Label1(0).Location
            Label1(ii).BackColor = Color.Gray
            Label1(ii).ForeColor = Color.White
            Label1(ii).BorderStyle = BorderStyle.None
            Label1(ii).TextAlign = Label1(0).TextAlign

            Label1(ii).Font = Label1(0).Font
            Label1(ii).AutoEllipsis = Label1(0).AutoEllipsis

            FlowLayoutPanel1.Controls.Add(GRPBox(ii))
            GRPBox(ii).Controls.Add(PicBox1(ii))
            GRPBox(ii).Controls.Add(PicBox2(ii))
            GRPBox(ii).Controls.Add(PicBox3(ii))
            GRPBox(ii).Controls.Add(Label1(ii))

        End If

    End Sub

    Private Sub DateSelBtn1_Click(sender As Object, e As EventArgs) Handles DateSelBtn1.Click

        Dim frmDate As New frmDateSelect

        frmDate.PointLink = DateSelBtn1.PointToScreen(New Point(0, 0))
        frmDate.DateLink = topDate

        frmDate.ShowDialog()

        ' A result equal to the default Date value is taken as no selection and leaves the range
        ' and gallery unchanged.
        If frmDate.DateLink <> Nothing Then

            topDate = frmDate.DateLink
            ' Moving the start past the end drags the end along, keeping the range non-empty.
            If topDate > endDate Then
                endDate = topDate
            End If

            DateSelBtn1.Text = topDate.ToString("yyyy/M/d")

            DateSelBtn2.Text = endDate.ToString("yyyy/M/d")

            PhotoEditSub()

        End If
        frmDate.Dispose()

    End Sub

    Private Sub DateSelBtn2_Click(sender As Object, e As EventArgs) Handles DateSelBtn2.Click

        Dim frmDate As New frmDateSelect

        frmDate.PointLink = DateSelBtn2.PointToScreen(New Point(0, 0))
        frmDate.DateLink = endDate

        frmDate.ShowDialog()

        If frmDate.DateLink <> Nothing Then

            endDate = frmDate.DateLink
            ' Mirror of the start button: moving the end before the start pulls the start back.
            If topDate > endDate Then
                topDate = endDate
            End If

            DateSelBtn1.Text = topDate.ToString("yyyy/M/d")

            DateSelBtn2.Text = endDate.ToString("yyyy/M/d")

            PhotoEditSub()

        End If
        frmDate.Dispose()

    End Sub

    Public Sub PicBox1_MouseEnter(sender As Object, e As EventArgs)

        If LoadSw = False Then Exit Sub
        ' Empty boxes are skipped; PicAlphaDispSub is given the box and 0.7.
        If CType(sender, PictureBox).Image Is Nothing Then Exit Sub

        PicAlphaDispSub(CType(sender, PictureBox), 0.7)

    End Sub

    Private Sub PicBox1_MouseLeave(sender As Object, e As EventArgs)

        If LoadSw = False Then Exit Sub

        ' Puts back the image saved at load time, undoing the hover change.
        CType(sender, PictureBox).Image = CType(sender, PictureBox).InitialImage

    End Sub

    Private Sub PicBox1_MouseClick(sender As Object, e As MouseEventArgs)

        If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
            ' The popup receives the file name and the loaded image from InitialImage, not the
            ' hover-altered Image.
            fmPhotoPopup.fNameLink = CType(sender, PictureBox).Tag
            fmPhotoPopup.ImageLink = CType(sender, PictureBox).InitialImage
            fmPhotoPopup.Text = "この画面は画面上をクリックすると閉じます"
            fmPhotoPopup.ShowDialog()
            Exit Sub
        End If

    End Sub

    Private Sub EnlargeBtn_Click(sender As Object, e As EventArgs) Handles EnlargeBtn.Click

        ' GRPBox(0) is visible only after a fill that found photos.
        If GRPBox(0).Visible = True Then

            Dim ImageLast As Integer = PicBox1.GetUpperBound(0) + 1

            Dim fmPath As New frmPhotoEnlargeView
            Dim csImage(PicBox1.GetUpperBound(0)) As Image
            For ii = 0 To PicBox1.GetUpperBound(0)
                csImage(ii) = PicBox1(ii).Image
                ' Each image carries its file name in its own Tag, since the enlarge view receives
                ' images only.
                csImage(ii).Tag = PicBox1(ii).Tag 'ファイル名を戻す
            Next

            fmPath.ImageLink = csImage

            fmPath.ShowDialog()

            fmPath.Dispose()

        End If

    End Sub

    ''' <summary>
    ''' Date of the right-clicked card, kept from MouseUp until a context-menu item is clicked.
    ''' </summary>
    Dim csSelDate As Date

    Private Sub PicBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        If (e.Button And MouseButtons.Right) = MouseButtons.Right Then

            ' The array index comes from the digits after the last underscore of the control name,
            ' for example "PictureBox1_012" gives 12. Names built in PicControlCreateSub must keep
            ' this numeric suffix so that it matches the index.
            Dim p As Integer = CInt(CType(sender, PictureBox).Name.Substring(CType(sender, PictureBox).Name.LastIndexOf("_") + 1))

            ' The yyyy/MM/dd group-box title is converted implicitly to a Date.
            csSelDate = GRPBox(p).Text

            ' Substring(2, 8) takes eight characters after the first two of the date text; with a
            ' culture format beginning yyyy/MM/dd this gives yy/MM/dd.
            csInput.Text = csSelDate.ToString.Substring(2, 8) + "の" + SakuNameGetFunc(CurNodeKey) + "の入力画面に切り替える"

            ContextMenuStrip1.Show(CType(sender, Control), New Point(e.X, e.Y))

        End If

    End Sub

    Private Sub ContextMenuStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ContextMenuStrip1.ItemClicked

        ' csInput makes the selected card's date current and asks the MDI form to open view 0;
        ' csCancel does nothing, and the menu simply closes.
        Select Case e.ClickedItem.Name
            Case "csInput"
                CurDate = csSelDate
                frmMDIForm.ViewOpenSub(0)
            Case "csCancel"
        End Select

    End Sub

End Class
