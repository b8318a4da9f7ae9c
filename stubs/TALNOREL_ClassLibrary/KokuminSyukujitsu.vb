' TALNOREL_ClassLibrary の代替：作者の TALNOREL クラスライブラリ（入手不可）の KokuminSyukujitsu クラスの代わり。
' 「国民の祝日に関する法律」（1948/7/20 施行）とその改正による祝日名を返す。
' ハッピーマンデー、春分・秋分の日（近似式）、振替休日、国民の休日（祝日に挟まれた日）を含む。
Imports System.Globalization

Namespace TALNOREL_ClassLibrary
    Public Class KokuminSyukujitsu
        Private holidayText As String = ""

        ' dateText：日付文字列。日付として成り立たない文字列（例 2025/02/29）なら祝日名は ""
        Public Sub New(ByVal dateText As String)
            Dim d As Date
            If Date.TryParse(dateText, d) OrElse
               Date.TryParseExact(dateText, "yyyy/M/d", CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then
                holidayText = HolidayName(d.Date)
            End If
        End Sub

        Public ReadOnly Property SyukujitsuPro As String
            Get
                Return holidayText
            End Get
        End Property

        ' 振替休日・国民の休日を含めた休日名
        Private Shared Function HolidayName(ByVal d As Date) As String
            Dim s As String = Syukujitsu(d)
            If s <> "" Then Return s
            ' 振替休日：日曜の祝日の翌日（2007年からは日曜の祝日以降の最初の祝日でない日）
            If d >= #4/12/1973# Then
                Dim p As Date = d.AddDays(-1)
                Do While Syukujitsu(p) <> ""
                    If p.DayOfWeek = DayOfWeek.Sunday Then Return "振替休日"
                    If d.Year < 2007 Then Exit Do
                    p = p.AddDays(-1)
                Loop
            End If
            ' 国民の休日：前日と翌日が祝日である日（2006年までは日曜を除く）
            If d >= #12/27/1985# AndAlso Syukujitsu(d.AddDays(-1)) <> "" AndAlso Syukujitsu(d.AddDays(1)) <> "" Then
                If d.Year >= 2007 OrElse d.DayOfWeek <> DayOfWeek.Sunday Then Return "国民の休日"
            End If
            Return ""
        End Function

        ' 国民の祝日（振替休日・国民の休日を除く）
        Private Shared Function Syukujitsu(ByVal d As Date) As String
            If d < #7/20/1948# Then Return ""
            Dim y As Integer = d.Year
            Dim nth As Integer = (d.Day - 1) \ 7 + 1                ' その月の第何週の曜日か
            Dim mon As Boolean = (d.DayOfWeek = DayOfWeek.Monday)
            Select Case d.Month
                Case 1
                    If d.Day = 1 Then Return "元日"
                    If IIf(y < 2000, d.Day = 15, mon AndAlso nth = 2) Then Return "成人の日"
                Case 2
                    If d.Day = 11 AndAlso y >= 1967 Then Return "建国記念の日"
                    If d.Day = 23 AndAlso y >= 2020 Then Return "天皇誕生日"
                    If y = 1989 AndAlso d.Day = 24 Then Return "昭和天皇の大喪の礼"
                Case 3
                    If d.Day = Equinox(y, True) Then Return "春分の日"
                Case 4
                    If d.Day = 29 Then Return IIf(y < 1989, "天皇誕生日", IIf(y < 2007, "みどりの日", "昭和の日"))
                    If y = 1959 AndAlso d.Day = 10 Then Return "皇太子明仁親王の結婚の儀"
                Case 5
                    If d.Day = 3 Then Return "憲法記念日"
                    If d.Day = 4 AndAlso y >= 2007 Then Return "みどりの日"
                    If d.Day = 5 Then Return "こどもの日"
                    If y = 2019 AndAlso d.Day = 1 Then Return "天皇の即位の日"
                Case 6
                    If y = 1993 AndAlso d.Day = 9 Then Return "皇太子徳仁親王の結婚の儀"
                Case 7
                    Select Case y
                        Case 2020
                            If d.Day = 23 Then Return "海の日"
                            If d.Day = 24 Then Return "スポーツの日"
                        Case 2021
                            If d.Day = 22 Then Return "海の日"
                            If d.Day = 23 Then Return "スポーツの日"
                        Case 1996 To 2002
                            If d.Day = 20 Then Return "海の日"
                        Case Is >= 2003
                            If mon AndAlso nth = 3 Then Return "海の日"
                    End Select
                Case 8
                    If d.Day = IIf(y = 2020, 10, IIf(y = 2021, 8, 11)) AndAlso y >= 2016 Then Return "山の日"
                Case 9
                    If d.Day = Equinox(y, False) Then Return "秋分の日"
                    If y >= 1966 AndAlso IIf(y < 2003, d.Day = 15, mon AndAlso nth = 3) Then Return "敬老の日"
                Case 10
                    If y >= 1966 AndAlso y < 2000 AndAlso d.Day = 10 Then Return "体育の日"
                    If y >= 2000 AndAlso y <> 2020 AndAlso y <> 2021 AndAlso mon AndAlso nth = 2 Then Return IIf(y < 2020, "体育の日", "スポーツの日")
                    If y = 2019 AndAlso d.Day = 22 Then Return "即位礼正殿の儀の行われる日"
                Case 11
                    If d.Day = 3 Then Return "文化の日"
                    If d.Day = 23 Then Return "勤労感謝の日"
                    If y = 1990 AndAlso d.Day = 12 Then Return "即位礼正殿の儀"
                Case 12
                    If d.Day = 23 AndAlso y >= 1989 AndAlso y <= 2018 Then Return "天皇誕生日"
            End Select
            Return ""
        End Function

        ' 春分・秋分の日（日）：よく使われる近似式（1900～2150年）
        Private Shared Function Equinox(ByVal y As Integer, ByVal spring As Boolean) As Integer
            Dim a As Double
            Dim b As Integer = 1980
            If y < 1980 Then
                a = IIf(spring, 20.8357, 23.2588) : b = 1983
            ElseIf y < 2100 Then
                a = IIf(spring, 20.8431, 23.2488)
            Else
                a = IIf(spring, 21.851, 24.2488)
            End If
            Return Int(a + 0.242194 * (y - 1980) - Int((y - b) / 4))
        End Function
    End Class
End Namespace
