' Holds the names of the 24 solar terms, starting from 小寒, and of nine seasonal days, plus
' per-term coefficients for estimating a term's day of the month. SekkiZasetuInitSub must run
' before the day calculation, which reads DataD and DataA by a one-based term number. Finding the
' term or seasonal day for a given date does not use these tables; it searches the shared
' XmlSekDoc document instead.
Option Explicit On
Module Md二十四節気
    Public SekkiName() As String = New String(23) {}    '２４節気名称
    Public ZasetuName() As String = New String(8) {}    '雑節名称

    ''' <summary>
    ''' Index i in DataA and DataD belongs to SekkiName(i); the calculation below reads both with
    ''' Sekki minus one.
    ''' </summary>
    Public DataA() As Double = New Double(23) {}          '減分（日）
    Public DataD() As Double = New Double(23) {}          '平均（日）

    Public Sub SekkiZasetuInitSub()
        '２４節気の設定
        SekkiName(0) = "小寒"
        SekkiName(1) = "大寒"
        SekkiName(2) = "立春"
        SekkiName(3) = "雨水"
        SekkiName(4) = "啓蟄"
        SekkiName(5) = "春分"
        SekkiName(6) = "清明"
        SekkiName(7) = "穀雨"
        SekkiName(8) = "立夏"
        SekkiName(9) = "小満"
        SekkiName(10) = "芒種"
        SekkiName(11) = "夏至"
        SekkiName(12) = "小暑"
        SekkiName(13) = "大暑"
        SekkiName(14) = "立秋"
        SekkiName(15) = "処暑"
        SekkiName(16) = "白露"
        SekkiName(17) = "秋分"
        SekkiName(18) = "寒露"
        SekkiName(19) = "霜降"
        SekkiName(20) = "立冬"
        SekkiName(21) = "小雪"
        SekkiName(22) = "大雪"
        SekkiName(23) = "冬至"

        DataD(0) = 6.3811
        DataD(1) = 21.1046
        DataD(2) = 4.8693
        DataD(3) = 19.7062
        DataD(4) = 6.3968
        DataD(5) = 21.4471
        DataD(6) = 5.628
        DataD(7) = 20.9375
        DataD(8) = 6.3771
        DataD(9) = 21.93
        DataD(10) = 6.5733
        DataD(11) = 22.2747
        DataD(12) = 8.0091
        DataD(13) = 23.7317
        DataD(14) = 8.4102
        DataD(15) = 24.0125
        DataD(16) = 8.5186
        DataD(17) = 23.8896
        DataD(18) = 9.1414
        DataD(19) = 24.2487
        DataD(20) = 8.2396
        DataD(21) = 23.1189
        DataD(22) = 7.9152
        DataD(23) = 22.6587

        DataA(0) = 0.242778
        DataA(1) = 0.242765
        DataA(2) = 0.242713
        DataA(3) = 0.242627
        DataA(4) = 0.242512
        DataA(5) = 0.242377
        DataA(6) = 0.242231
        DataA(7) = 0.242083
        DataA(8) = 0.241945
        DataA(9) = 0.241825
        DataA(10) = 0.241731
        DataA(11) = 0.241669
        DataA(12) = 0.241642
        DataA(13) = 0.241654
        DataA(14) = 0.241703
        DataA(15) = 0.241786
        DataA(16) = 0.241898
        DataA(17) = 0.242032
        DataA(18) = 0.242179
        DataA(19) = 0.242328
        DataA(20) = 0.242469
        DataA(21) = 0.242592
        DataA(22) = 0.242689
        DataA(23) = 0.242752

        '雑節の設定
        ZasetuName(0) = "節分"
        ZasetuName(1) = "彼岸"
        ZasetuName(2) = "社日"
        ZasetuName(3) = "八十八夜"
        ZasetuName(4) = "入梅"
        ZasetuName(5) = "半夏生"
        ZasetuName(6) = "土用"
        ZasetuName(7) = "二百十日"
        ZasetuName(8) = "二百二十日"
    End Sub

    Public Function SekkiDayCompFunc(ByVal Sekki As Integer, ByVal YYYY As Integer) As Integer
        '--ユリウス日での計算は1900年3月1日起点だが、うるう年周期に合わせて1900年起点にしている
        '2010.01.04
        If Sekki < 5 Then
            YYYY = YYYY - 1
        End If

        ' Base value plus per-year drift times years since 1900, minus leap days so far, floored.
        ' For example, Sekki 6 (春分) in 2024 gives 21.4471 + 0.242377 × 124 = 51.50, and Int(124 /
        ' 4) = 31, so 20.50 floors to day 20. Sekki 1 in 2024 uses 2023: 6.3811 + 0.242778 × 123 −
        ' 30 = 6.24, giving day 6. Sekki must be 1 to 24, or the array index goes out of range.
        Dim X As Integer = CInt(Int(DataD(Sekki - 1) + DataA(Sekki - 1) * (YYYY - 1900) - Int((YYYY - 1900) / 4)))
        Return X
    End Function

    Public Function SekkiZasetuGetFunc(ByVal Hizuke As Date)
        '２４節気又は雑節取得関数
        Dim toHit As String = ""

        ' The key uses the "yyyy/MM/dd" format, where "/" is the current culture's date separator,
        ' so the document's date attributes must match that text. A solar term is tried first and
        ' wins over a seasonal day on the same date.
        Dim wMode As Xml.XmlNode = XmlSekDoc.SelectSingleNode("//二十四節季[@date='" & Hizuke.ToString("yyyy/MM/dd") & "']")
        If wMode IsNot Nothing Then
            toHit = wMode.InnerText
        Else
            wMode = XmlSekDoc.SelectSingleNode("//雑節[@date='" & Hizuke.ToString("yyyy/MM/dd") & "']")
            If wMode IsNot Nothing Then
                toHit = wMode.InnerText
            End If
        End If
        ' Returns an empty string when neither element exists. With no As clause, the function's
        ' declared return type is Object.
        Return toHit
    End Function
End Module
