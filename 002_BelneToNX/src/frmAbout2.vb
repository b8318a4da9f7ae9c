''' <summary>
''' Shows the About box: on load it writes the application version into Label2 and moves the window
''' to the point set beforehand through the write-only LocationXLink and LocationYLink properties,
''' so both must be set before the form loads.
''' </summary>
Public Class frmAbout2
    Private LocationX As Integer
    Private LocationY As Integer
    Public WriteOnly Property LocationXLink() As Integer
        Set(ByVal Value As Integer)
            LocationX = Value
        End Set
    End Property
    Public WriteOnly Property LocationYLink() As Integer
        Set(ByVal Value As Integer)
            LocationY = Value
        End Set
    End Property

    Private Sub frmAbout2_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Label2.Text = "Version " & My.Application.Info.Version.ToString

        ' frmAbout1 と同じく、メニューの位置から開く
        Me.Location = New Point(LocationX, LocationY)
    End Sub

    Private Sub closeBtn_Click(sender As Object, e As EventArgs) Handles closeBtn.Click
        Me.Close()
    End Sub

End Class
