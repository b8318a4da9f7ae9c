' Shows an image in a popup form with its file name, its embedded comment and a summary of its
' Exif shooting data. The caller sets ImageLink and fNameLink before the form is shown, because
' the Load handler reads both to lay out the form. Load reads the Exif fields, sizes and centres
' the picture box, and then builds the text of the two labels under it. Paint draws a gradient
' background, and a click on the form, the picture or any label closes the popup.
Imports TALNOREL_ClassLibrary

Public Class frmPhotoPopup

#Region "写真表示処理"
    ''' <summary>
    ''' Holds the name given through fNameLink. Load copies it into Label1.
    ''' </summary>
    Private fNameSave As String
    ''' <summary>
    ''' Holds the image given through ImageLink. Load uses it for both the Exif read and the
    ''' display, so it must be set before Load runs.
    ''' </summary>
    Private ImageSave As System.Drawing.Image
    Private LocationSave As Point

    Public WriteOnly Property ImageLink() As Image
        Set(ByVal value As Image)
            ImageSave = value
        End Set
    End Property
    Public WriteOnly Property fNameLink() As String
        Set(ByVal value As String)
            fNameSave = value
        End Set
    End Property
    Private Sub frmPhotoPopup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                                            Handles MyBase.Load
        Dim ExifInfoInst As New TALNOREL_ClassLibrary.ExifInfo
        Call ExifInfoInst.GetExifInfo(ImageSave, "")
        Dim DateTimeOriginal As String = ExifInfoInst.DateTimeOriginal '日時
        Dim CameraType As String = ExifInfoInst.CameraType               '機種名
        Dim Exposure As String = ExifInfoInst.Exposure                   '露出時間
        Dim FNumber As String = ExifInfoInst.FNumber                     'F値
        Dim ISOSpeedRate As String = ExifInfoInst.ISOSpeedRate           'ISO感度
        Dim ExposureBias As String = ExifInfoInst.ExposureBias           '露出補正
        Dim sTmp As String = ExifInfoInst.UserComment                    'コメント文字列
        Dim sSrc As String
        '****************************************************************************************
        '   　レイアウトの設定
        '****************************************************************************************
        Me.Label1.Text = fNameSave
        Me.Label1.ForeColor = picPopFrColor

        Dim EXIFcheck = New TALNOREL_ClassLibrary.PhotoSizeFit
        ' UserComment is left out of this test. An image whose only Exif data is a comment
        ' therefore gets the layout without Label3, although its comment still shows in Label2.
        If DateTimeOriginal <> "" Or CameraType <> "" Or Exposure <> "" Or
            FNumber <> "" Or ISOSpeedRate <> "" Or ExposureBias <> "" Then   ' exifを持っていないときはスルー
            ' Fits the image into the form width less 50 DPI-scaled pixels. The height limit also
            ' reserves room for all three labels and a 4-pixel gap.
            Call EXIFcheck.PhotoSizeFit(ImageSave, PictureBox1, Me.Width - 50 * perDPIX,
                Me.Height - Me.Label1.Height - Me.Label2.Height - Me.Label3.Height - 4 * perDPIY)
            ' Centres the picture across the client width. Vertically it is centred in the form
            ' height less Label3, so the picture sits above the Exif text.
            PictureBox1.Location = New Point((ClientSize.Width - PictureBox1.Width) / 2, (Me.Height - Me.Label3.Height - PictureBox1.Height) / 2)
            Me.Label3.Visible = True
        Else
            ' Without Exif data, Label3 stays hidden, so a fixed 8 scaled pixels takes the place
            ' of its height.
            Call EXIFcheck.PhotoSizeFit(ImageSave, PictureBox1, Me.Width - 50 * perDPIX,
                Me.Height - Me.Label1.Height - Me.Label2.Height - 8 * perDPIY - 4 * perDPIY)
            PictureBox1.Location = New Point((ClientSize.Width - PictureBox1.Width) / 2, (Me.Height - 8 * perDPIY - PictureBox1.Height) / 2)
            Me.Label3.Visible = False
        End If
        EXIFcheck = Nothing
        'Label2とLabel3は最後に表示したいところに出す

        PictureBox1.Image = ImageSave

        ' Label2 is placed 4 scaled pixels below the picture, which is why this step runs after
        ' the picture box has been sized and moved.
        Me.Label2.Top = Me.PictureBox1.Bottom + 4 * perDPIY
        ' Tabs in the comment are turned into spaces so that they do not spread out the label
        ' text.
        sSrc = Replace(sTmp, vbTab, " ")
        Me.Label2.Text = sSrc
        Me.Label2.ForeColor = picPopFrColor

        Me.Label3.Text = ""
        Me.Label3.ForeColor = picPopFrColor

        If DateTimeOriginal <> "" Or CameraType <> "" Or Exposure <> "" Or
        FNumber <> "" Or ISOSpeedRate <> "" Or ExposureBias <> "" Then   ' exifを持っていないときはスルー
            If DateTimeOriginal <> "" Then
                ' Exif dates have the form YYYY:MM:DD HH:MM:SS. Dropping the last three characters
                ' removes the seconds. The two Mid calls then replace the date colons at positions
                ' 5 and 8, which gives YYYY/MM/DD HH:MM.
                DateTimeOriginal = DateTimeOriginal.Substring(0, DateTimeOriginal.Length - 3)
                Mid(DateTimeOriginal, 5, 1) = "/"
                Mid(DateTimeOriginal, 8, 1) = "/"
                Me.Label3.Text = "撮影日時：" & DateTimeOriginal
            End If

            If CameraType <> "" Then Me.Label3.Text = Me.Label3.Text & "　カメラ：" & CameraType
            ' The exposure details start on a second line of Label3, under the date and camera.
            If Exposure <> "" Then Me.Label3.Text = Me.Label3.Text & vbNewLine & "露出時間：" & Exposure
            If FNumber <> "" Then Me.Label3.Text = Me.Label3.Text & "　F値：" & FNumber
            If ISOSpeedRate <> "" Then Me.Label3.Text = Me.Label3.Text & "　ISO感度：" & ISOSpeedRate
            ' A bias of exactly "0" is shown as 無し (none) rather than as a number.
            If ExposureBias <> "" Then Me.Label3.Text = Me.Label3.Text & "　露出補正：" & IIf(ExposureBias = "0", "無し", ExposureBias)
        End If

    End Sub
    Public Sub frmPhotoPopup_Paint(ByVal sender As Object, ByVal e As    _
                                                      System.Windows.Forms.PaintEventArgs) _
                                                                    Handles MyBase.Paint
        '   グラデーション処理
        Dim GradationInst As New TALNOREL_ClassLibrary.Gradation
        ' Repaints the whole form background as a gradient from BaseMiddleColor to the system
        ' control colour.
        Call GradationInst.ControlGradation(Me, e.Graphics, BaseMiddleColor,
                                            System.Drawing.SystemColors.Control,
                                            System.Drawing.SystemColors.Control, 3)   '下向き
    End Sub
    Private Sub frmPhotoPopup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                                        Handles MyBase.Click
        ' Clicking the form background closes the popup, the same as clicking the picture or a
        ' label.
        Me.Close()
    End Sub
    Private Sub PictureBox1_Click(ByVal sender As System.Object,
           ByVal e As System.EventArgs) Handles PictureBox1.Click
        Me.Close()
    End Sub
    Private Sub Label1_Label2_Label3_Click(ByVal sender As System.Object,
           ByVal e As System.EventArgs) Handles Label1.Click,
           Label2.Click, Label3.Click
        Me.Close()
    End Sub
#End Region
End Class
