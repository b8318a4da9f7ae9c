''' <summary>
''' Startup password prompt. OK compares the text, untrimmed, with Password and on a match sets
''' LoginOK and closes the form. FormClosing executes End whenever the form closes without LoginOK,
''' so cancelling or the close box stops the whole application.
''' </summary>
Public Class frmLogin
    Private LoginOK As Boolean

    ' 入力されたパスワードが設定画面で登録したパスワードと一致するか
    Friend Function PasswordCheckFunction(ByVal pwText As String) As Boolean
        Return pwText = Password
    End Function

    Private Sub okBtn_Click(sender As Object, e As EventArgs) Handles okBtn.Click
        If PasswordCheckFunction(TextBox1.Text) Then
            LoginOK = True
            Me.Close()
        Else
            MsgBox("パスワードに誤りがあります", MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
            TextBox1.Focus()
            TextBox1.SelectAll()
        End If
    End Sub

    ' キャンセル・×ボタンなど、ログインせずに閉じたときは起動を中止する
    Private Sub frmLogin_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Not LoginOK Then End
    End Sub

End Class
