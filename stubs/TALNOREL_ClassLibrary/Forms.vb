' TALNOREL_ClassLibrary の代替：作者の TALNOREL クラスライブラリ（入手不可）の画面まわりのクラス
' （Gradation / BaseColorComp / ColorDialogClass / CompactPath / HtmlLinkClicked / SendMessageAPI）の代わり。
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices

Namespace TALNOREL_ClassLibrary
    ' コントロールのクライアント領域を c1→c2→c3 のグラデーションで塗る（mode 3：下向き、それ以外：右向き）
    Public Class Gradation
        Public Sub ControlGradation(ByVal ctrl As Control, ByVal g As Graphics, ByVal c1 As Color, ByVal c2 As Color, ByVal c3 As Color, ByVal mode As Integer)
            Dim rc As Rectangle = ctrl.ClientRectangle
            If rc.Width <= 0 OrElse rc.Height <= 0 Then Exit Sub  ' 最小化中など
            Using br As New LinearGradientBrush(rc, c1, c3, If(mode = 3, LinearGradientMode.Vertical, LinearGradientMode.Horizontal))
                Dim cb As New ColorBlend(3)
                cb.Colors = {c1, c2, c3}
                cb.Positions = {0.0F, 0.5F, 1.0F}
                br.InterpolationColors = cb
                g.FillRectangle(br, rc)
            End Using
        End Sub
    End Class

    ' 基本色から、基本色と3段階の淡い色（中間色・中間色2・淡色の順に白に近づく）を作る
    Public Class BaseColorComp
        Public ReadOnly Property BaseColorPro As Color
        Public ReadOnly Property BaseMiddleColorPro As Color
        Public ReadOnly Property BaseMiddleColor2Pro As Color
        Public ReadOnly Property BaseLightColorPro As Color

        ' mode は描画用（"render"）のみ
        Public Sub New(ByVal base As Color, ByVal mode As String)
            BaseColorPro = base
            BaseMiddleColorPro = ToWhite(base, 0.4)
            BaseMiddleColor2Pro = ToWhite(base, 0.6)
            BaseLightColorPro = ToWhite(base, 0.8)
        End Sub

        Private Shared Function ToWhite(ByVal c As Color, ByVal r As Double) As Color
            Return Color.FromArgb(c.R + (255 - c.R) * r, c.G + (255 - c.G) * r, c.B + (255 - c.B) * r)
        End Function
    End Class

    ' 色の設定ダイアログを表示する
    Public Class ColorDialogClass
        Public ReadOnly Property ResultPro As DialogResult
        Public ReadOnly Property newColorPro As Color

        Public Sub New(ByVal initColor As Color)
            Using cd As New ColorDialog
                cd.Color = initColor
                cd.FullOpen = True
                ResultPro = cd.ShowDialog()
                newColorPro = cd.Color
            End Using
        End Sub
    End Class

    ' パスを途中を "..." にしてコントロールの幅に収める
    Public Class CompactPath
        Public ReadOnly Property CompactPathStringPro As String

        Public Sub New(ByVal pathStr As String, ByVal ctrl As Control, ByVal owner As Form)
            Dim fits = Function(s As String) TextRenderer.MeasureText(s, ctrl.Font).Width <= ctrl.ClientSize.Width - 4
            CompactPathStringPro = pathStr
            If fits(pathStr) Then Exit Sub
            Dim sep As Char = IIf(pathStr.Contains("\"), "\"c, "/"c)
            Dim p() As String = pathStr.Split(sep)
            For k As Integer = 1 To p.Length - 2                  ' 先頭の次から k 個を省く
                CompactPathStringPro = p(0) & sep & "..." & sep & String.Join(sep, p, k + 1, p.Length - k - 1)
                If fits(CompactPathStringPro) Then Exit Sub
            Next
            CompactPathStringPro = "..." & sep & p(p.Length - 1)
        End Sub
    End Class

    ' リンク先を既定のブラウザなどで開く
    Public Class HtmlLinkClicked
        Public Sub HtmlLinkClicked(ByVal url As String)
            Process.Start(url)
        End Sub
    End Class

    ' RichTextBox の段落書式（箇条書きの番号設定）の受け渡し。Win32 の SendMessage は使えないため、
    ' EM_SETPARAFORMAT で設定された内容をウィンドウハンドルごとに覚え、EM_GETPARAFORMAT で返す。
    ' 表示は RichTextBox で出来る範囲（行頭記号とそのインデント）だけ反映する。
    Public Class SendMessageAPI
        <StructLayout(LayoutKind.Sequential)>
        Public Structure PARAFORMAT2
            Public cbSize As Integer
            Public dwMask As Integer
            Public wNumbering As Short
            Public wEffects As Short
            Public dxStartIndent As Integer
            Public dxRightIndent As Integer
            Public dxOffset As Integer
            Public wAlignment As Short
            Public cTabCount As Short
            <VBFixedArray(31), MarshalAs(UnmanagedType.ByValArray, SizeConst:=32)> Public rgxTabs() As Integer
            Public dySpaceBefore As Integer
            Public dySpaceAfter As Integer
            Public dyLineSpacing As Integer
            Public sStyle As Short
            Public bLineSpacingRule As Byte
            Public bOutlineLevel As Byte
            Public wShadingWeight As Short
            Public wShadingStyle As Short
            Public wNumberingStart As Short
            Public wNumberingStyle As Short
            Public wNumberingTab As Short
            Public wBorderSpace As Short
            Public wBorderWidth As Short
            Public wBorders As Short
        End Structure

        Public ParaFormat As PARAFORMAT2
        Private Shared store As New Dictionary(Of Integer, PARAFORMAT2)

        Public Function SendMessageAPI(ByVal hWnd As Integer, ByVal msg As Integer, ByVal wParam As Integer) As Integer
            Dim rtb As RichTextBox = TryCast(Control.FromHandle(New IntPtr(hWnd)), RichTextBox)
            Select Case msg
                Case 1095   ' EM_SETPARAFORMAT
                    ' The stub keeps one whole PARAFORMAT2 per window handle and ignores dwMask
                    ' when storing it. Win32's EM_SETPARAFORMAT sets only the members that dwMask
                    ' names, and only for the paragraphs in the current selection. When nothing
                    ' has been stored for a handle, EM_GETPARAFORMAT here fills in only
                    ' wNumbering, taken from SelectionBullet. Win32 reports the format of the
                    ' selected paragraphs instead.
                    store(hWnd) = ParaFormat
                    If rtb IsNot Nothing Then
                        rtb.SelectionBullet = (ParaFormat.wNumbering <> 0)
                        rtb.BulletIndent = ParaFormat.dxOffset \ 15    ' twip → ピクセル
                    End If
                    Return 1
                Case 1085   ' EM_GETPARAFORMAT
                    If store.ContainsKey(hWnd) Then
                        ParaFormat = store(hWnd)
                    ElseIf rtb IsNot Nothing Then
                        ParaFormat.wNumbering = IIf(rtb.SelectionBullet, 1, 0)
                    End If
                    Return ParaFormat.dwMask
            End Select
            Return 0
        End Function
    End Class
End Namespace
