''' <summary>
''' Shareware licence dialog whose Load shows instructions and the setupYmd start date. The Register
''' button passes the text box to LicensekeyEntryFunction, which trims it and compares it with
''' LicensekeyComputeFunction(setupYmd). Only on a match does it call LicensekeyWriteSub and return
''' True, so empty or blank input always fails. Success thanks the user and closes the form; failure
''' reports the error and reselects the text, while Close leaves the program unregistered.
''' </summary>
Public Class frmLicense

    Private Sub frmLicense_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Label1.Text = "徒然MyGarden.NXはシェアウェアです｡" & vbCrLf &
                      "ライセンスキーをお持ちの場合は入力して「登録」をクリックして下さい。" & vbCrLf &
                      "お持ちでない場合は「閉じる」をクリックして下さい。" & vbCrLf & vbCrLf &
                      "運用開始日：" & setupYmd
    End Sub

    ' 入力されたライセンスキーを判定し、正しければレジストリに登録する
    ' 戻り値： True    登録成功
    '          False   キーの誤り
    Friend Function LicensekeyEntryFunction(ByVal keyText As String) As Boolean
        If keyText.Trim = "" OrElse keyText.Trim <> LicensekeyComputeFunction(setupYmd) Then Return False
        LicensekeyWriteSub(setupYmd)
        Return True
    End Function

    Private Sub entryBtn_Click(sender As Object, e As EventArgs) Handles entryBtn.Click
        If LicensekeyEntryFunction(TextBox1.Text) Then
            MsgBox("ライセンスキーを登録しました。" & vbCrLf & "ご購入いただきありがとうございます。",
                   MsgBoxStyle.Information + MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
            Me.Close()
        Else
            MsgBox("ライセンスキーに誤りがあります", MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
            TextBox1.Focus()
            TextBox1.SelectAll()
        End If
    End Sub

    Private Sub closeBtn_Click(sender As Object, e As EventArgs) Handles closeBtn.Click
        ' 未登録のまま起動を続ける
        Me.Close()
    End Sub

End Class
