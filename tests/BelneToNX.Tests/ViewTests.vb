Imports BelneTo.NX

''' <summary>
''' The main window's view switching, the Excel output of an open view, and the backup dialog's count.
''' </summary>
Public Class ViewTests
    Public Sub New()
        TestEnv.Init()
    End Sub

    <Fact>
    Public Sub ViewOpenSubOpensTheTableAndSummaryViews()
        ' The saved setting names view 2, but CurrentView must become 1, so the argument of
        ' ViewOpenSub decides the view.
        SaveRegInfo("Startup", "CurrentView", "2")
        Mdi.Show()
        ' View 1 opens frmScheduleView, which the Excel output titles テーブルビュー.
        Mdi.ViewOpenSub(1)
        Assert.Equal(1, CurrentView)
        Assert.Contains(Mdi.MdiChildren, Function(f) TypeOf f Is frmScheduleView AndAlso f.Visible)
        Assert.True(Mdi.mnSummaryView.Available)
        Mdi.ViewOpenSub(6)
        Assert.Equal(6, CurrentView)
        Assert.Contains(Mdi.MdiChildren, Function(f) TypeOf f Is frmSummaryView AndAlso f.Visible)
        ' After the switch to view 6, no undisposed schedule view is left among the children.
        Assert.DoesNotContain(Mdi.MdiChildren, Function(f) TypeOf f Is frmScheduleView AndAlso Not f.IsDisposed)
    End Sub

    <Fact>
    Public Sub ExcelOutputOfTheTableViewWritesItsGrid()
        Dim file As String = IO.Path.GetTempPath() & "徒然MyGarden.xls"
        ' The output has a fixed name in the temp folder, so the old file is deleted first and the
        ' text read is from this run only.
        IO.File.Delete(file)
        Mdi.Show()
        Mdi.ViewOpenSub(1)
        Dim grid As DataGridView = BelneTo.NX.My.MyProject.Forms.frmScheduleView.DataGridView1
        ' The toolbar's click, as a user's click raises it.
        Raise(Mdi.ToolStrip1, "OnItemClicked", New ToolStripItemClickedEventArgs(Mdi.tsExcel))
        Dim text As String = IO.File.ReadAllText(file)
        Assert.Contains(grid.Columns(0).HeaderCell.Value.ToString, text)
        ' A leading U+FEFF is trimmed, so the title check holds whether or not a byte order mark
        ' is left in the text.
        Assert.StartsWith("【　テーブルビュー　】", text.TrimStart(ChrW(&HFEFF)))
    End Sub

    <Fact>
    Public Sub BackupCountIsShownAgainAndRead()
        Using f As New frmBackup
            f.Show()
            ' Index 7 of the list is stored as "8", and the default "5" would come back if nothing
            ' had been saved.
            f.ComboBox1.SelectedIndex = 7
        End Using
        Assert.Equal("8", GetRegInfo("Startup", "BkupLoop", "5"))
        Using f As New frmBackup
            f.Show()
            ' A new dialog shows the saved count, so the value is read back from the settings.
            Assert.Equal("8", f.ComboBox1.Text)
        End Using
    End Sub
End Class
