' TALNOREL_ClassLibrary の代替：作者の TALNOREL クラスライブラリ（入手不可）の Weather / KionInfo クラスの代わり。
' ファイル形式は独自のテキスト（UTF-8、1行1日）：
'   天気ファイル  yyyyMMdd<TAB>天気マーク番号(1～30)
'   気温ファイル  yyyyMMdd<TAB>最低気温<TAB>最高気温<TAB>コメント
Imports System.IO

Namespace TALNOREL_ClassLibrary
    Public Class Weather
        Private wFile As String
        Private imgFolder As String = ""
        Private markIdx As Integer

        Public Sub New(ByVal fileName As String)
            wFile = fileName
        End Sub
        Public Sub New(ByVal fileName As String, ByVal imageFolder As String)
            wFile = fileName
            imgFolder = imageFolder
        End Sub

        ' 指定日の天気マーク番号を読む（無ければ 0）
        Public Sub weatherDataRead(ByVal hizuke As Date)
            Dim v As String = Nothing
            markIdx = 0
            If DayFileRead(wFile).TryGetValue(hizuke.ToString("yyyyMMdd"), v) Then markIdx = Val(v)
        End Sub

        ' 指定日（yyyyMMdd）の天気マーク番号を書く（0 で削除）
        Public Sub weatherDataWrite(ByVal yyyymmdd As String, ByVal idx As Integer)
            DayFileWrite(wFile, yyyymmdd, IIf(idx > 0, CStr(idx), ""))
        End Sub

        Public ReadOnly Property WeatherMarkIdxPro As Integer
            Get
                Return markIdx
            End Get
        End Property

        ' 天気マークの画像（imageFolder\Ann.png、nn = 番号-1）。ファイルをロックしないようメモリから作る
        Public ReadOnly Property WeatherMarkPro As Image
            Get
                If markIdx = 0 Then Return Nothing
                Dim f As String = NormPath(imgFolder & "\A" & (markIdx - 1).ToString("00") & ".png")
                Using ms As New MemoryStream(File.ReadAllBytes(f)), img As Image = Image.FromStream(ms)
                    Return New Bitmap(img)
                End Using
            End Get
        End Property
    End Class

    Public Class KionInfo
        Private kFile As String
        Private kionL, kionH, comm As String

        Public Sub New(ByVal fileName As String)
            kFile = fileName
        End Sub

        ' 指定日の最低・最高気温とコメントを読む（無ければ ""）
        Public Sub KionDataRead(ByVal hizuke As Date)
            Dim v As String = Nothing
            kionL = "" : kionH = "" : comm = ""
            If DayFileRead(kFile).TryGetValue(hizuke.ToString("yyyyMMdd"), v) Then
                Dim s() As String = (v & vbTab & vbTab).Split(vbTab)
                kionL = s(0) : kionH = s(1) : comm = s(2)
            End If
        End Sub

        ' 指定日の最低・最高気温とコメントを書く（すべて空ならその日を削除）
        Public Sub KionDataWrite(ByVal hizuke As Date, ByVal low As String, ByVal high As String, ByVal comment As String)
            comment = Replace(Replace(Replace(comment, vbCrLf, " "), vbLf, " "), vbTab, " ")
            DayFileWrite(kFile, hizuke.ToString("yyyyMMdd"),
                         IIf(low & high & comment = "", "", low & vbTab & high & vbTab & comment))
        End Sub

        Public ReadOnly Property KionLStrLink As String
            Get
                Return kionL
            End Get
        End Property
        Public ReadOnly Property KionHStrLink As String
            Get
                Return kionH
            End Get
        End Property
        Public ReadOnly Property CommentLink As String
            Get
                Return comm
            End Get
        End Property
    End Class
End Namespace
