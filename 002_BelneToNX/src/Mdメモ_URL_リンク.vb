' Attaches click handlers to the module-level UrlLabel and fLinkLabel arrays of link labels. Each
' handler passes the clicked label's Tag to the operating system, so a left click opens a web
' page, or a file or folder, with its associated program. A failure becomes an exclamation message
' showing the Tag. The module also opens the memo viewer form with the keys and rich text box it
' is to show.
Option Explicit On
Module Mdメモ_URL_リンク
    '''' <summary>
    '''' クリック処理・サブ
    '''' </summary>
    Public Sub MemoViewerSub(ByRef frm As Form, ByRef RTBox As RichTextBox, ByVal BunruiKey As String, ByVal SakuKey As String)
        '''' メモビュワー
        frmMemoViewer.BunruiKeyLink = BunruiKey
        frmMemoViewer.SakuKeyLink = SakuKey
        frmMemoViewer.RtfLink = RTBox
        frmMemoViewer.Owner = frm
        frmMemoViewer.Show()
    End Sub

    Public Sub UrlAddHandleSub()
        If UrlLabel IsNot Nothing Then
            ' AddHandler stacks, so running this twice on the same labels makes one click start
            ' the target twice. When the array is Nothing, nothing is attached.
            For idx As Integer = 0 To UrlLabel.GetUpperBound(0)
                AddHandler UrlLabel(idx).LinkClicked, AddressOf UrlLabel_LinkClicked
            Next
        End If
    End Sub
    Private Sub UrlLabel_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
        ' 左クリックされた時以外は、処理を行わない
        If (e.Button And Windows.Forms.MouseButtons.Left) <> Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If

        ''LinkLabelの設定
        Dim lbl As LinkLabel = DirectCast(sender, LinkLabel)

        ' Tag is an Object passed late-bound to Process.Start, so it must hold the URL string. A
        ' target that cannot be opened throws and ends in the Catch.
        Try
            'Webブラウザを起動
            System.Diagnostics.Process.Start(lbl.Tag)
        Catch ex As Exception
            MsgBox("Webページを開くことができません" & vbCrLf & vbCrLf & CStr(DirectCast(sender, LinkLabel).Tag), CType(MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxSetForeground, MsgBoxStyle), "徒然Mygarden.NX")
        End Try
    End Sub

    Public Sub fLinkAddHandleSub()
        If fLinkLabel IsNot Nothing Then
            For idx As Integer = 0 To fLinkLabel.GetUpperBound(0)
                AddHandler fLinkLabel(idx).LinkClicked, AddressOf fLinkLabel_LinkClicked
            Next
        End If
    End Sub
    Private Sub fLinkLabel_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
        ' 左クリックされた時以外は、処理を行わない
        If (e.Button And Windows.Forms.MouseButtons.Left) <> Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If

        'LinkLabelの設定
        Dim lbl As LinkLabel = DirectCast(sender, LinkLabel)

        ' Same pattern as the URL handler: Tag must hold a file or folder path string, and a path
        ' that cannot be opened throws into the Catch.
        Try
            'ファイルを開く
            System.Diagnostics.Process.Start(lbl.Tag)
        Catch ex As Exception
            MsgBox("該当するフォルダ、またはファイルが見つかりません。" & vbCrLf & vbCrLf & CStr(DirectCast(sender, LinkLabel).Tag), CType(MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxSetForeground, MsgBoxStyle), "徒然Mygarden.NX")
        End Try
    End Sub
End Module
