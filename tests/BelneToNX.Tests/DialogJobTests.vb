Imports System.Reflection
Imports System.Text
Imports BelneTo.NX

''' <summary>
''' The dialogs of the menus: backup, export, solar terms, anniversaries and settings, through
''' their own code; and the calendar's holiday names through kinenFileReadEnginefunction.
''' </summary>
Public Class DialogJobTests
    ''' <summary>
    ''' xUnit builds a new instance for every test, so TestEnv.Init runs again before each test in
    ''' this class.
    ''' </summary>
    Public Sub New()
        TestEnv.Init()
    End Sub

    <Fact>
    Public Sub BackupCopiesTheDataFolderAndDropsTheOldestOverTheCount()
        ' A GUID in the folder name keeps each run's backup target apart from other runs and from
        ' earlier ones.
        Dim target As String = IO.Path.Combine(IO.Path.GetTempPath(), "MyGardenBkTest_" & Guid.NewGuid().ToString("N"))
        Dim oldest As String = IO.Path.Combine(target, "MyGardenBackup20000101_000000")
        IO.Directory.CreateDirectory(oldest)
        ' The pause gives the two folders different creation times as well as different names, so
        ' 20000101 comes first whether folders are ordered by time or by name.
        Threading.Thread.Sleep(20)
        IO.Directory.CreateDirectory(IO.Path.Combine(target, "MyGardenBackup20000102_000000"))
        Threading.Thread.Sleep(20)
        SaveRegInfo("Backup", "TarFolder", target)
        ' Two backups are kept and two already exist, so the one made by the click makes three and
        ' one must go; the assertions expect the 20000101 folder to be dropped and two to remain.
        SaveRegInfo("Startup", "BkupLoop", "2")
        ' The form is shown first because Button.PerformClick raises Click only when the button
        ' can be selected, and a button on a hidden form cannot be.
        Using f As New frmBackup
            f.Show()
            f.GoBtn.PerformClick()
        End Using
        Dim folders() As String = IO.Directory.GetDirectories(target)
        Assert.Equal(2, folders.Length)
        Assert.DoesNotContain(oldest, folders)
        ' Single fails unless exactly one folder other than the 20000102 one remains, so this
        ' finds the new backup and shows that the dropped folder is not it.
        Dim made As String = folders.Single(Function(d) Not d.EndsWith("20000102_000000"))
        Assert.True(IO.File.Exists(IO.Path.Combine(made, "MyGardenCatXmlFile.xml")))
    End Sub

    <Fact>
    Public Sub ExportWritesEachDiaryDayWithItsCropNameInDateOrder()
        ' Made out of date order, so neither the order of making nor its reverse is date order.
        For Each d As Date In {New Date(2025, 6, 14), New Date(2025, 6, 3), New Date(2025, 6, 20), New Date(2025, 5, 9)}
            DiaryAddSub("00002", d, "支柱立て" & d.ToString("MMdd"), 0)
        Next
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "export_" & Guid.NewGuid().ToString("N") & ".txt")
        Using f As New frmExport
            f.Show()
            ' The file is chosen in a save dialog; the test gives the path the dialog would return.
            GetType(frmExport).GetField("filePath", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(f, file)
            ' ExportEngine is private and returns a Boolean; the test takes True as a finished
            ' export.
            Assert.True(CBool(GetType(frmExport).GetMethod("ExportEngine", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, Nothing)))
        End Using
        Dim text As String = IO.File.ReadAllText(file, Encoding.GetEncoding("shift_jis"))
        ' Each diary line is expected as the crop name, the key and the text, separated by tabs.
        Assert.Contains(SakuNameGetFunc("00002") & vbTab & "00002" & vbTab & "支柱立て0614", text)
        ' The entries were made in the order 0614, 0603, 0620, 0509. The positions of the four
        ' texts must rise in the order 0509, 0603, 0614, 0620, and none may be -1, which means
        ' missing.
        Dim at() As Integer = {"0509", "0603", "0614", "0620"}.Select(Function(md) text.IndexOf("支柱立て" & md)).ToArray()
        Assert.DoesNotContain(-1, at)
        Assert.Equal(at.OrderBy(Function(i) i), at)
    End Sub

    <Fact>
    Public Sub SolarTermsSetForTheYearAreKeptAfterAYearSwitchAndShownWhenTheDialogOpensAgain()
        Dim first As String
        Using f As New frmSekkiMain
            f.Show()
            ' The 37 column indexes of row 0 are grouped by whether the cell is blank, so
            ' blank(False) gives a day cell and blank(True) a blank one; row 0 must hold both
            ' kinds.
            Dim blank = Enumerable.Range(0, 37).ToLookup(Function(c) CStr(f.DataGridView1(c, 0).Value) = "")
            TestEnv.Raise(f.DataGridView1, "OnCellMouseLeave", New DataGridViewCellEventArgs(blank(False).First, 0))
            TestEnv.Raise(f.DataGridView1, "OnCellMouseEnter", New DataGridViewCellEventArgs(blank(True).First, 0))
            Assert.Equal(Cursors.Default, f.DataGridView1.Cursor)    ' from a day onto a blank cell, no day to pick
            ' The first button's text is read after setting and before the year moves on, so the
            ' second opening has to restore it from saved data.
            f.setBtn.PerformClick()
            first = f.SelBtn1_00.Text
            f.ComboBox1.SelectedIndex += 1
            f.Close()
        End Using
        ' The first term's button is expected to show a January date from the 4th to the 7th.
        Assert.Matches("^01/0[4-7]$", first)
        Using f As New frmSekkiMain
            f.Show()
            Assert.Equal(first, f.SelBtn1_00.Text)
        End Using
        Dim saved As New Xml.XmlDocument
        saved.LoadXml(IO.File.ReadAllText(SekkiXmlFile, Encoding.GetEncoding("shift_jis")))
        ' Only this year's entries are counted: exactly 24 elements whose date attribute starts
        ' with the year.
        Assert.Equal(24, saved.SelectNodes("//二十四節季[starts-with(@date,'" & Today.Year & "')]").Count)
    End Sub

    <Fact>
    Public Sub AnniversaryEnteredInTheDialogShowsInTheCalendar()
        Using m As New DalmeVo.NX.frmMain
            m.BgColor = BaseColor
            m.KinenbiXMLPath = kinenbiXmlFile
            m.Show()
            Using f As New DalmeVo.NX.frmInput With {.Tuki = 3, .Hi = 15}
                f.Show()
                f.Text1_0.Text = "植樹記念日"
                f.okBtn.PerformClick()
            End Using
            ' Entering March 15 is expected to colour this calendar cell #FFAAAA while the main
            ' form is still open.
            Assert.Equal(ColorTranslator.FromHtml("#FFAAAA"), m.DataGridView1(2).Rows(2).Cells(0).Style.BackColor)
            ' Closing saves the document and then shows a message box, so the test saves it as Closing does.
            DalmeVo.NX.Module1.xmlDoc.Save(kinenbiXmlFile)
            DalmeVo.NX.Module1.updateSw = False
        End Using
        ' The application's own setup re-reads the anniversary file. Asking for 2030 shows that
        ' the entry, entered with only a month and a day, is matched regardless of year.
        Call New BelneTo.NX.My.MyApplication().KinenbiFileInitializeSub()
        Assert.Equal("植樹記念日", CStr(kinenFileReadEnginefunction(New Date(2030, 3, 15))))
    End Sub

    <Fact>
    Public Sub CalendarNamesHolidaysSubstituteDaysAndAnniversaries()
        ' The entry is added only to the in-memory document, with a month/day date. It is removed
        ' in Finally so other tests never see it.
        Dim e As Xml.XmlElement = xmlKiDoc.CreateElement("記念日")
        e.SetAttribute("date", "05/06")
        e.InnerText = "誕生日"
        xmlKiDoc.DocumentElement.AppendChild(e)
        Try
            Assert.Equal("文化の日", CStr(kinenFileReadEnginefunction(New Date(2026, 11, 3))))
            ' 2026/9/21 is the third Monday (敬老の日) and 9/23 the autumnal equinox, so 9/22 lies
            ' between two holidays and becomes 国民の休日.
            Assert.Equal("国民の休日", CStr(kinenFileReadEnginefunction(New Date(2026, 9, 22))))
            ' 2026/5/3 is a Sunday and 5/4 and 5/5 are holidays, so 5/6 is the first non-holiday
            ' after it and becomes 振替休日. The anniversary on that day follows after "、".
            Assert.Equal("振替休日、誕生日", CStr(kinenFileReadEnginefunction(New Date(2026, 5, 6))))
            ' A day with no holiday and no anniversary gives an empty string.
            Assert.Equal("", CStr(kinenFileReadEnginefunction(New Date(2026, 11, 4))))
        Finally
            xmlKiDoc.DocumentElement.RemoveChild(e)
        End Try
    End Sub

    <Fact>
    Public Sub LoginSettingIsSavedAndReadBack()
        Using f As New frmConfiguration
            f.Show()
            f.TabControl1.SelectedIndex = 1
            f.CheckBox8.Checked = True
            f.TextBox4.Text = "hatake"
            f.TextBox5.Text = "hatake"
            f.tekiBtn.PerformClick()
            ' After the settings are applied, tekiBtn is expected to be disabled again.
            Assert.False(f.tekiBtn.Enabled)
        End Using
        Try
            ' RegInfoGetSub re-reads the stored settings into loginFlag and Password, so the
            ' assertions check what was saved rather than the form's fields.
            RegInfoGetSub()
            Assert.True(loginFlag)
            Assert.Equal("hatake", Password)
        Finally
            ' Login is set back to off and the password to empty, then read back, so the globals
            ' match the stored settings for later tests.
            SaveRegInfo("Startup", "loginFlag", "False")
            SaveRegInfo("Startup", "Password", "")
            RegInfoGetSub()
        End Try
    End Sub
End Class
