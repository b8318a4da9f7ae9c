' Shows a licence and payment dialog at a caller-given screen position, lets the user copy both
' text blocks to the clipboard, and closes by fading out. Callers set LocationXLink and
' LocationYLink before showing the form, because Load reads them once to place the window. The
' close button starts Timer1, and each tick lowers Opacity one step until the form closes.
Imports System.Windows.Forms.Clipboard

Public Class frmAbout1
    ''' <summary>
    ''' Countdown of remaining fade steps, shared by closeBtn_Click and Timer1_Tick; it is a plain
    ''' counter, separate from the Timer1 component.
    ''' </summary>
    Private Timer As Integer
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

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Starts fully opaque; the fade on close lowers this value.
        Me.Opacity = 1

        Label1.Text = "【ライセンスについて】" & vbCrLf &
                      "徒然MyGarden.NXはシェアウェアです｡" & vbCrLf &
                      "継続利用される場合は､ベクターのシェアレジサービスによりライセンスを取得して下さい。 " & vbCrLf &
                      "シェアレジを利用されない場合は作者宛に直接お申し込みいただくこともできます。" & vbCrLf &
                      "ライセンスの適用範囲は１名のユーザ様です。" & vbCrLf &
                      "但し、インストールするパソコンの台数に制限はありません。"


        Label2.Text = "【お支払いについて】" & vbCrLf &
                      "シェアレジサービスをご利用いただく場合はベクター宛にお支払い下さい。" & vbCrLf &
                      "シェアレジを利用されない場合は作者の銀行口座に直接お振込みいただくことができます。 " & vbCrLf &
                      "     ◆ 振込金額      １，２００円（税込み）" & vbCrLf &
                      "     ◆ 振込先　　    八十二銀行 須坂支店 普通 1234567 山田花子（ヤマダハナコ）" & vbCrLf &
                      "　　　　　　　　　または" & vbCrLf &
                      "　　　　　　　　　ゆうちょ銀行 10000-12345678 山田花子" & vbCrLf &
                      "お振込みいただきましたらその旨をメールにより作者までご連絡下さい。" &
                      "mailto:author@mail.example" & vbCrLf &
                      "     ①ソフト名（徒然MyGarden.NX）" & vbCrLf &
                      "     ②振込先金融機関（八十二銀行、またはゆうちょ銀行）" & vbCrLf &
                      "     ③振込名義人" & vbCrLf &
                      "     ④振込金額" & vbCrLf &
                      "     ⑤振込日" & vbCrLf &
                      "入金を確認後すみやかに返信メールにてライセンスキーをお送り致します。 " & vbCrLf &
                      "尚､振込手数料は各自のご負担とさせていただきたくお願い致します。"

        ' Placed after the labels are filled; if neither Link property was set, both fields stay
        ' 0, giving point (0, 0).
        Me.Location = New Point(LocationX, LocationY)
    End Sub

    Private Sub RichTextBox1_LinkClicked(sender As Object, e As System.Windows.Forms.LinkClickedEventArgs)
        Dim Inet As New TALNOREL_ClassLibrary.HtmlLinkClicked

        Call Inet.HtmlLinkClicked(e.LinkText)
    End Sub

    Private Sub copyBtn_Click(sender As Object, e As EventArgs) Handles copyBtn.Click

        ' Passing False means the copied text is not kept on the clipboard after the application
        ' exits; the blank line separates the two sections.
        SetDataObject(Label1.Text + vbCrLf + vbCrLf + Label2.Text, False)
        MsgBox("このダイアログの内容をクリップボードにコピーしました", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxSetForeground,
               "徒然MyGarden.NX")

    End Sub

    Private Sub closeBtn_Click(sender As Object, e As EventArgs) Handles closeBtn.Click
        Timer1.Interval = 50
        Timer1.Enabled = True
        ' 20 steps at 50 ms each give a fade of about one second.
        Timer = 20
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Opacity runs 20*0.05=1.0, then 0.95 and so on, down to 0.05 on the twentieth tick, when
        ' Timer reaches 0 and the form closes.
        Me.Opacity = Timer * 0.05
        Timer -= 1
        If Timer = 0 Then
            Timer1.Enabled = False
            Me.Close()
        End If
    End Sub

End Class
