' TALNOREL_ClassLibrary の代替：作者の TALNOREL クラスライブラリ（入手不可）の Basic モジュールの代わり。
' 呼び出し側は Imports するだけ。ここにはライブラリ内部で使う共通処理だけを置く。
Imports System.IO
Imports System.Text

Namespace TALNOREL_ClassLibrary
    Public Module Basic
        ' コードの「\」区切りのパスを実行環境の区切り文字に直す
        Friend Function NormPath(ByVal p As String) As String
            Return p.Replace("\"c, Path.DirectorySeparatorChar)
        End Function

        ' 日付ファイル（1行1日「yyyyMMdd<TAB>値…」）を読む。ファイルが無ければ空
        Friend Function DayFileRead(ByVal fileName As String) As SortedDictionary(Of String, String)
            Dim dic As New SortedDictionary(Of String, String)
            Dim f As String = NormPath(fileName)
            If File.Exists(f) Then
                For Each s As String In File.ReadAllLines(f, Encoding.UTF8)
                    Dim p As Integer = s.IndexOf(vbTab)
                    If p = 8 Then dic(s.Substring(0, 8)) = s.Substring(9)
                Next
            End If
            Return dic
        End Function

        ' 日付ファイルの1日分を書き換える（値が "" ならその日を消す）
        Friend Sub DayFileWrite(ByVal fileName As String, ByVal key As String, ByVal value As String)
            Dim dic As SortedDictionary(Of String, String) = DayFileRead(fileName)
            If value = "" Then dic.Remove(key) Else dic(key) = value
            Dim lines As New List(Of String)
            For Each kv In dic
                lines.Add(kv.Key & vbTab & kv.Value)
            Next
            File.WriteAllLines(NormPath(fileName), lines, Encoding.UTF8)
        End Sub
    End Module
End Namespace
