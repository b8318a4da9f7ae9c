' Derives a license key from a setup date, stores it in the current user's registry as Unicode
' bytes, and later validates it. Validation recomputes the key from setupYmd and compares the
' result with the stored value. LicensekeyWriteSub must have stored a key before
' LicensekeyCheckFunction can return True.
Option Explicit On
Option Strict On

Imports System.Text
Imports Microsoft.Win32

Module MdLicenseKey

    ' ライセンスキーチェック関数
    ' 戻り値： True    ライセンスキーチェック成功
    '          False   ライセンスキーエラー
    Friend Function LicensekeyCheckFunction() As Boolean

        Dim ret As Boolean = False

        Dim regkey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\SYTATIA\Application\Option", False)
        If regkey Is Nothing Then
            ' A missing key or value jumps to the shared exit, which returns False.
            GoTo dispmsg
        End If

        ' レジストリより、キー値を取得
        Dim value As Byte() = CType(regkey.GetValue("BelneTo.NX"), Byte())
        If value Is Nothing Then
            GoTo dispmsg
        End If

        ' レジストリより取得したキー値をバイト配列から文字列に変換
        Dim retkey As String = Encoding.Unicode.GetString(value)

        ' セットアップ日付をキー値変換、比較
        If LicensekeyComputeFunction(setupYmd) = retkey Then
            ret = True
        End If

dispmsg:
        Return ret

    End Function

    ' ライセンスキー計算関数
    '------------------------------------------------------------------------------------------
    '　①C = ( 8桁の数値の n 桁目 + n ) mod 10
    '　②C と n を順に並べて出来る数値が正式キー
    '------------------------------------------------------------------------------------------
    Friend Function LicensekeyComputeFunction(ByVal today As String) As String
        '入力された値を数値変換
        Dim strDate As String = Format(CDate(today), "yyyyMMdd")

        '剰余（あまり）を計算し保存
        Dim retStr As String = ""
        For n1 As Integer = 1 To 8
            ' For each digit of the yyyyMMdd string, add its 1-based position and take the result
            ' mod 10. The position is then appended after the result. A digit 7 in position 5
            ' gives (7+5) mod 10 = 2, appended as "25". The key is therefore always 16 digits.
            Dim liSance As Integer = (CInt(strDate.Substring(n1 - 1, 1)) + n1) Mod 10
            retStr &= CStr(liSance) & CStr(n1)
        Next
        Return retStr
    End Function

    ' レジストリにライセンスキーを設定
    Friend Sub LicensekeyWriteSub(ByVal setupYmd As String)
        ' ライセンスキー計算
        Dim key As String = LicensekeyComputeFunction(setupYmd)
        Dim preByte() As Byte = Encoding.Unicode.GetBytes(key)
        ' レジストリへ登録
        Dim regkey As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\SYTATIA\Application\Option")
        ' The key is stored as a binary value, which matches the Byte() cast in the check.
        regkey.SetValue("BelneTo.NX", preByte)

    End Sub

End Module
