' TALNOREL_ClassLibrary の代替：作者の TALNOREL クラスライブラリ（入手不可）の写真関係クラス
' （ExifInfo / PhotoSizeFit / PictureReadAndDisp2）の代わり。
Imports System.Drawing.Imaging
Imports System.Text

Namespace TALNOREL_ClassLibrary
    ' 写真の Exif 情報（PropertyItems）の取得と設定。無いタグは ""
    Public Class ExifInfo
        Public ReadOnly Property DateTimeOriginal As String = ""  ' 撮影日時 "YYYY:MM:DD hh:mm:ss"
        Public ReadOnly Property CameraType As String = ""        ' 機種名
        Public ReadOnly Property Exposure As String = ""          ' 露出時間 "1/125"
        Public ReadOnly Property FNumber As String = ""           ' F値 "F2.8"
        Public ReadOnly Property ISOSpeedRate As String = ""      ' ISO感度 "100"
        Public ReadOnly Property ExposureBias As String = ""      ' 露出補正 "0" / "+0.7EV"
        Public ReadOnly Property UserComment As String = ""       ' ユーザーコメント（タグ 37510）

        ' img の Exif 情報を読む（s は未使用）
        Public Sub GetExifInfo(ByVal img As Image, ByVal s As String)
            If img Is Nothing Then Exit Sub
            Dim ids As Integer() = img.PropertyIdList
            Dim tag = Function(id As Integer) As PropertyItem
                          Return If(Array.IndexOf(ids, id) >= 0, img.GetPropertyItem(id), Nothing)
                      End Function
            ' 値は libgdiplus ではファイルのバイト順（"MM" / "II"）のまま、Windows の GDI+ ではマシンの順で渡される。
            ' どちらかは小さな SHORT 値の ResolutionUnit か Orientation で分かる
            Dim big As Boolean = {tag(&H128), tag(&H112)}.Any(Function(q) q IsNot Nothing AndAlso q.Value(0) = 0)
            Dim bytes = Function(b As Byte(), o As Integer, n As Integer) As Byte()
                            Dim x As Byte() = b.Skip(o).Take(n).ToArray
                            If big = BitConverter.IsLittleEndian Then Array.Reverse(x)
                            Return x
                        End Function
            Dim u32 = Function(b As Byte(), o As Integer) BitConverter.ToUInt32(bytes(b, o, 4), 0)
            Dim i32 = Function(b As Byte(), o As Integer) BitConverter.ToInt32(bytes(b, o, 4), 0)
            Dim p As PropertyItem
            p = tag(36867) : If p IsNot Nothing Then _DateTimeOriginal = AsciiOf(p)
            p = tag(272) : If p IsNot Nothing Then _CameraType = AsciiOf(p)
            p = tag(33434)
            If p IsNot Nothing Then
                Dim n As Double = u32(p.Value, 0), dn As Double = u32(p.Value, 4)
                If n > 0 AndAlso dn > 0 Then _Exposure = IIf(n < dn, "1/" & Math.Round(dn / n), (n / dn).ToString("0.#"))
            End If
            p = tag(33437)
            If p IsNot Nothing AndAlso u32(p.Value, 4) > 0 Then
                _FNumber = "F" & (u32(p.Value, 0) / u32(p.Value, 4)).ToString("0.0")
            End If
            p = tag(34855) : If p IsNot Nothing Then _ISOSpeedRate = BitConverter.ToUInt16(bytes(p.Value, 0, 2), 0).ToString
            p = tag(37380)
            If p IsNot Nothing AndAlso i32(p.Value, 4) <> 0 Then
                Dim v As Double = i32(p.Value, 0) / i32(p.Value, 4)
                _ExposureBias = IIf(v = 0, "0", v.ToString("+0.0;-0.0") & "EV")
            End If
            p = tag(37510) : If p IsNot Nothing Then _UserComment = CommentOf(p.Value)
        End Sub

        ' src の Exif 情報をすべて dest に写す（設定できない画像では写せた分だけ）
        Public Sub SetAllExifInfo(ByVal src As Image, ByVal dest As Image)
            For Each p As PropertyItem In src.PropertyItems
                Try
                    dest.SetPropertyItem(p)
                Catch ex As Exception
                End Try
            Next
        End Sub

        ' img のタグ tagId に文字列を設定する（37510 ユーザーコメントは UNICODE 形式、他は ASCII）
        Public Sub UpdateExifInfo1(ByVal img As Image, ByVal tagId As Integer, ByVal text As String)
            Dim p As PropertyItem = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(PropertyItem)), PropertyItem)
            p.Id = tagId
            If tagId = 37510 Then
                p.Type = 7
                p.Value = Encoding.ASCII.GetBytes("UNICODE" & vbNullChar).Concat(Encoding.Unicode.GetBytes(text)).ToArray
            Else
                p.Type = 2
                p.Value = Encoding.UTF8.GetBytes(text & vbNullChar)
            End If
            p.Len = p.Value.Length
            img.SetPropertyItem(p)
        End Sub

        Private Shared Function AsciiOf(ByVal p As PropertyItem) As String
            Return Encoding.UTF8.GetString(p.Value).TrimEnd(vbNullChar, " "c)
        End Function

        ' ユーザーコメント：先頭8バイトが文字コード（ASCII / UNICODE / JIS / 未定義）
        Private Shared Function CommentOf(ByVal b As Byte()) As String
            If b.Length <= 8 Then Return ""
            Dim code As String = Encoding.ASCII.GetString(b, 0, 8).TrimEnd(vbNullChar, " "c)
            Dim enc As Encoding = Encoding.UTF8
            If code = "UNICODE" Then
                enc = IIf(b.Length > 9 AndAlso b(8) = 0 AndAlso b(9) <> 0, Encoding.BigEndianUnicode, Encoding.Unicode)
            ElseIf code = "JIS" Then
                enc = Encoding.GetEncoding(932)
            End If
            Return enc.GetString(b, 8, b.Length - 8).TrimEnd(vbNullChar, " "c)
        End Function
    End Class

    ' PictureBox を写真の縦横比のまま最大 maxW × maxH に収まる大きさにする
    Public Class PhotoSizeFit
        Public Sub PhotoSizeFit(ByVal img As Image, ByVal box As PictureBox, ByVal maxW As Integer, ByVal maxH As Integer)
            Dim r As Double = Math.Min(maxW / img.Width, maxH / img.Height)
            box.Size = New Size(CInt(img.Width * r), CInt(img.Height * r))
        End Sub
    End Class

    ' 写真をパスから読み込む（Exif 情報付き）
    Public Class PictureReadAndDisp2
        Public Sub NormalPicGetSub(ByVal fileName As String, ByRef img As Image)
            img = Image.FromFile(NormPath(fileName))
        End Sub
    End Class
End Namespace
