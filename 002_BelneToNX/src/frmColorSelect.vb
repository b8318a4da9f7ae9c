''' <summary>
''' Lets the user pick a class colour in a small dialog: the form places itself beside a given
''' context menu, or at a given point when no menu is set, fills six buttons from classIdColor, and
''' after closing reports the choice through colorNo.
''' </summary>
Friend Class frmColorSelect

    Private CMenuStrip As ContextMenuStrip = Nothing
    Private meLocation As Point = New Point(0,0)
    Private colorIdx As Integer

    Public WriteOnly Property ContextMenuStripPro() As ContextMenuStrip
        Set(ByVal value As ContextMenuStrip)
            CMenuStrip = value
        End Set
    End Property

    Public WriteOnly Property meLoc() As Point
        Set(ByVal Value As Point)
            meLocation = Value
        End Set
    End Property

    ReadOnly Property colorNo As Integer
        Get
            colorNo = colorIdx
        End Get
    End Property

    Private Sub frmColorSelect_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If CMenuStrip Is Nothing Then
            Me.Location = meLocation
        Else
            Dim lx As Integer = CMenuStrip.Right
            ' If the form would run past the right edge of the primary screen, it opens on the
            ' left side of the menu instead.
            If lx + Me.Width > Screen.PrimaryScreen.Bounds.Width Then lx = CMenuStrip.Left - Me.Width
            Me.Location = New Point(lx, CInt(CMenuStrip.Top + (50 * perDPIY)))
        End If
        Button1_0.BackColor = classIdColor(0)
        Button1_1.BackColor = classIdColor(1)
        Button1_2.BackColor = classIdColor(2)
        Button1_3.BackColor = classIdColor(3)
        Button1_4.BackColor = classIdColor(4)
        Button1_5.BackColor = classIdColor(5)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1_0.Click, Button1_1.Click, Button1_2.Click, Button1_3.Click, Button1_4.Click, Button1_5.Click, Button1_6.Click
        ' The index is the last character of the button's name, so this depends on every handled
        ' button's name ending in a single digit.
        Dim lNo As Integer = CInt(Strings.Right(CType(sender, Button).Name.ToString, 1))
        ' Buttons 0 to 5 give 1 to 6 (Button1_3 gives 4), while Button1_6 gives 0.
        colorIdx = CInt(IIf(lNo = 6, 0, lNo + 1))
        Me.Close()
    End Sub

    Private Sub cancelBtn_Click(sender As Object, e As EventArgs) Handles cancelBtn.Click
        ' -1 marks a cancel and cannot clash with any button result, which is always 0 to 6.
        colorIdx = -1
        Me.Close()
    End Sub
End Class
