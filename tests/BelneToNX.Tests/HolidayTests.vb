Imports System.Reflection
Imports System.Xml
Imports BelneTo.NX

''' <summary>
''' Holiday registration (frmHolidayMain): days marked and unmarked through the dialog's own code,
''' checked with YasumiFunc and in the holiday file written when the dialog closes.
''' </summary>
Public Class HolidayTests
    Public Sub New()
        TestEnv.Init()
        ' The main window sets these in its Load; the dialog's grid sizes use them.
        If perDPIX = 0 Then perDPIX = 1 : perDPIY = 1
    End Sub

    Private Shared Function InFile(d As String) As Boolean
        Dim doc As New XmlDocument
        doc.Load(holidayXmlFile)
        Return doc.SelectSingleNode("//休日[@date='" & d & "']") IsNot Nothing
    End Function

    <Fact>
    Public Sub MarkedDaysAreSavedAndUnmarkedDaysRemoved()
        Dim d1 As New Date(Today.Year, 5, 3), d2 As New Date(Today.Year, 12, 29)
        Using f As New frmHolidayMain
            f.Show()
            f.HolidaySetSub(d1, True)
            f.HolidaySetSub(d1, True)
            f.HolidaySetSub(d2, True)
            Assert.Equal(1, YasumiFunc(d1))
            Assert.Equal(1, YasumiFunc(d2))
            Assert.Equal(1, xmlHoDoc.SelectNodes("//休日[@date='" & d1.ToString("yyyy/M/d") & "']").Count)
            f.Close()
        End Using
        Assert.True(InFile(d1.ToString("yyyy/M/d")))
        Assert.True(InFile(d2.ToString("yyyy/M/d")))
        Assert.Contains("shift_jis", IO.File.ReadAllText(holidayXmlFile), StringComparison.OrdinalIgnoreCase)

        Using f As New frmHolidayMain
            f.Show()
            f.HolidaySetSub(d2, False)
            Assert.Equal(0, YasumiFunc(d2))
            f.Close()
        End Using
        Assert.False(InFile(d2.ToString("yyyy/M/d")))

        ' A restart reads the file again: this year's holiday is there, so the start-up message is not shown.
        GetType(BelneTo.NX.My.MyApplication).GetMethod("holidayFileInitializeSub", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(New BelneTo.NX.My.MyApplication(), Nothing)
        Assert.Equal(1, YasumiFunc(d1))
        Assert.Equal(0, YasumiFunc(d2))
        Assert.NotNull(xmlHoDoc.SelectSingleNode("//休日[starts-with(@date,'" & Today.ToString("yyyy") & "')]"))
    End Sub

    <Fact>
    Public Sub ClickingDayCellsToggles()
        ' 2032/1/1 is a Thursday: row 0 (January), column 4.
        Dim d As New Date(2032, 1, 1), col As Integer = d.DayOfWeek
        Using f As New frmHolidayMain
            f.Show()
            f.ComboBox1.Text = "2032"
            Assert.Equal(1, CInt(f.DataGridView1(col, 0).Value))
            f.DayClickSub(col, 0)
            Assert.Equal(1, YasumiFunc(d))
            Assert.Equal(Color.Red, f.DataGridView1(col, 0).Style.ForeColor)
            f.DayClickSub(col, 0)
            Assert.Equal(0, YasumiFunc(d))
            f.DayClickSub(col - 1, 0)          ' the blank cell before the 1st does nothing
            Assert.Equal(0, YasumiFunc(d.AddDays(-1)))
            f.Close()
        End Using
    End Sub
End Class
