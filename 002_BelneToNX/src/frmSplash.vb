''' <summary>
''' Splash screen whose Load sets Label2 to the running assembly's version string.
''' </summary>
Public Class frmSplash

    Private Sub frmSplash_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' 起動中に表示するだけ。閉じるのは frmMDIForm.MDIForm_Shown
        Label2.Text = "Version " & My.Application.Info.Version.ToString
    End Sub

End Class
