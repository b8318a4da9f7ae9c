''' <summary>
''' Pops up a month calendar below a caller-given point with a caller-given date preselected, and
''' closes as soon as a date is picked. Callers set PointLink and DateLink before showing it, then
''' read DateLink for the picked date.
''' </summary>
Public Class frmDateSelect
    Private PointSave As Point
    Private IniDate As DateTime
    Private SelDate As DateTime

    Public WriteOnly Property PointLink() As Point
        Set(ByVal Value As Point)
            PointSave = Value
        End Set
    End Property

    Public Property DateLink() As DateTime
        Get
            Return SelDate
        End Get
        Set(ByVal Value As DateTime)
            ' The setter only seeds the calendar; the getter returns SelDate, so reading back
            ' gives the picked date, not this value.
            IniDate = Value

        End Set
    End Property

    Private Sub frmDateSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = New Point(PointSave.X, PointSave.Y + 40 * perDPIY)

        If Me.Right > frmMDIForm.Right Then
            Me.Left = frmMDIForm.Right - Me.Width - 20 * perDPIX
        End If
        Me.BackColor = BaseMiddleColor2

        MonthCalendar1.SelectionStart = IniDate
        ' Cleared so that closing with the button yields DateTime's default value instead of a
        ' date.
        SelDate = Nothing

    End Sub

    Private Sub MonthCalendar1_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateSelected
        SelDate = MonthCalendar1.SelectionStart
        Me.Close()
    End Sub

    Private Sub CloseBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseBtn.Click
        Me.Close()

    End Sub
End Class
