Imports System.Xml
Imports TALNOREL_ClassLibrary

Public Class frmHolidayMain

    ''' <summary>
    ''' Year shown in the grid; CellDateFunc and CalendarDrawSub build every date from it, so it
    ''' must equal the combo selection whenever cells are read.
    ''' </summary>
    Private Nendo As Integer
    ''' <summary>
    ''' True once HolidaySetSub has added or removed a 休日 node; FormClosing saves xmlHoDoc only in
    ''' that case.
    ''' </summary>
    Private updateFlag As Boolean

    Private Sub frmHolidayMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Must run first, because the drawing that the selection below triggers writes into the
        ' 12-row by 37-column grid set up here.
        Call DataGridViewInitSub()

        Nendo = Today.Year

        With ComboBox1
            .Items.Clear()
            For yyyy As Integer = 2000 To 2050
                .Items.Add(yyyy.ToString)
            Next
            ' 選択で ComboBox1_SelectedIndexChanged が走り、その年のカレンダーを描く
            .SelectedItem = Nendo.ToString
        End With

        updateFlag = False

    End Sub

    Public Sub frmHolidayMain_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint

        Dim TALNOREL_Gradation As New Gradation()

        TALNOREL_Gradation.ControlGradation(Me, e.Graphics, BaseMiddleColor, BaseLightColor, SystemColors.Control, 3)

    End Sub

    Private Sub frmHolidayMain_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Clears the cell the grid selects by default when it is first shown.
        DataGridView1.ClearSelection()
    End Sub

    Private Sub frmHolidayMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' 変更があった時だけファイルを書き換える（宣言どおり Shift_JIS で保存される）
        If updateFlag = True Then
            Try
                ' The whole document is rewritten. If this fails, the catch shows the error but
                ' does not cancel the close, so the form still closes with updateFlag left True.
                ' Other exception types are not caught here.
                xmlHoDoc.Save(holidayXmlFile)
                updateFlag = False
            Catch ex As Exception When TypeOf ex Is XmlException OrElse TypeOf ex Is IO.IOException OrElse TypeOf ex Is UnauthorizedAccessException
                MsgBox("休日XMLファイルの更新の際エラーが発生しました。" & vbCrLf & vbCrLf & ex.ToString, MsgBoxStyle.Question Or MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
            End Try
        End If

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Nendo = ComboBox1.SelectedItem

        Call CalendarDrawSub()

    End Sub

    Private Sub closeBtn_Click(sender As Object, e As EventArgs) Handles closeBtn.Click

        Me.Close()

    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick

        ' ヘッダセルは -1 なので対象外
        If e.ColumnIndex >= 0 And e.RowIndex >= 0 Then
            Call DayClickSub(e.ColumnIndex, e.RowIndex)
            Call DataGridView1_CellMouseEnter(sender, e)        ' 上の日付表示も書き直す
        End If

        DataGridView1.ClearSelection()

    End Sub

    Private Sub DataGridView1_CellMouseEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellMouseEnter

        ' Cleared first so that header cells and empty cells leave the label blank.
        Label2.Text = ""

        If e.ColumnIndex >= 0 And e.RowIndex >= 0 Then

            If DataGridView1(e.ColumnIndex, e.RowIndex).Value Is Nothing Then Exit Sub      '空白セルの場合

            ' 日付と国民の祝日名を出す
            Dim wkDate As Date = CellDateFunc(e.ColumnIndex, e.RowIndex)
            ' For 2024/3/15 this shows "2024/3/15" and a full-width space, then the holiday name
            ' from SyukujitsuFunc (empty if none), then （休日） when the date is registered.
            Label2.Text = wkDate.ToString("yyyy/M/d") & "　" & SyukujitsuFunc(wkDate) & IIf(YasumiFunc(wkDate) = 1, "（休日）", "")

        End If

    End Sub

    ' 日付セルのクリックで休日の登録と解除を切り替える
    Public Sub DayClickSub(Col As Integer, Row As Integer)

        If DataGridView1(Col, Row).Value Is Nothing Then Exit Sub      '空白セルの場合

        Dim wkDate As Date = CellDateFunc(Col, Row)

        ' YasumiFunc returning 0 means the date is not registered, so True adds it; any other
        ' result removes it, which makes each click a toggle.
        Call HolidaySetSub(wkDate, YasumiFunc(wkDate) = 0)
        Call CellColorSub(Col, Row)

    End Sub

    ' 休日の登録（flag = True）と解除（flag = False）
    ' 　date 属性は YasumiFunc が探す yyyy/M/d 形式
    Public Sub HolidaySetSub(Hizuke As Date, flag As Boolean)

        ' The date string must match exactly: 2024/3/5 is found but 2024/03/05 is not.
        Dim xmlNode As XmlNode = xmlHoDoc.SelectSingleNode("//休日[@date='" & Hizuke.ToString("yyyy/M/d") & "']")

        ' Adding an existing date or removing an absent one does nothing and leaves updateFlag
        ' unchanged, so no duplicate nodes arise.
        If flag And xmlNode Is Nothing Then
            Dim newElement As XmlElement = xmlHoDoc.CreateElement("休日")
            newElement.SetAttribute("date", Hizuke.ToString("yyyy/M/d"))
            xmlHoRoot.AppendChild(newElement)
            updateFlag = True
        ElseIf Not flag And xmlNode IsNot Nothing Then
            xmlNode.ParentNode.RemoveChild(xmlNode)
            updateFlag = True
        End If

    End Sub

    Private Function SyukujitsuFunc(Hizuke As Date) As String
        ' KokuminSyukujitsu receives the zero-padded yyyy/MM/dd form, unlike the yyyy/M/d form
        ' used in the XML.
        Return New KokuminSyukujitsu(Hizuke.ToString("yyyy/MM/dd")).SyukujitsuPro
    End Function

    ' 行が月、セルの値が日（例：Nendo 2024、行 2、値 15 → 2024/3/15）
    Private Function CellDateFunc(Col As Integer, Row As Integer) As Date
        ' The value is the Integer day written by CalendarDrawSub. An empty cell would give day 0
        ' and make the Date constructor throw, so callers check for Nothing first, as DayClickSub
        ' and CellMouseEnter do.
        Return New Date(Nendo, Row + 1, CInt(DataGridView1(Col, Row).Value))
    End Function

    ' 休日は赤、休日でない国民の祝日は緑
    Private Sub CellColorSub(Col As Integer, Row As Integer)

        Dim wkDate As Date = CellDateFunc(Col, Row)

        With DataGridView1(Col, Row).Style
            ' A registered 休日 takes precedence over a national holiday's green.
            If YasumiFunc(wkDate) = 1 Then
                .BackColor = ColorTranslator.FromHtml("#FFAAAA")
                .ForeColor = Color.Red
            Else
                .BackColor = IIf(SyukujitsuFunc(wkDate) <> "", ColorTranslator.FromHtml("#AAFFAA"), Color.White)
                ' Other days take the column header colour: red for Sunday, blue for Saturday,
                ' black otherwise.
                .ForeColor = DataGridView1.Columns(Col).HeaderCell.Style.ForeColor
            End If
            ' 選択表示で色が隠れないようにする
            .SelectionBackColor = .BackColor
            .SelectionForeColor = .ForeColor
        End With

    End Sub

    Private Sub DataGridViewInitSub()

        Dim week() As String = {"日", "月", "火", "水", "木", "金", "土"}

        With DataGridView1

            .RowsDefaultCellStyle.Font = New Font("Arial", 8.0!)
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            ' 1日が土曜日（6列目）の31日の月で 37 列、行は 1 月から 12 月
            .ColumnCount = 37
            .RowCount = 12

            For idx As Integer = 0 To .RowCount - 1
                .Rows(idx).Height = CInt(24 * perDPIY)
                .Rows(idx).HeaderCell.Value = (idx + 1).ToString
            Next

            .Height = .ColumnHeadersHeight + (.Rows(0).Height * .RowCount)

            For idx As Integer = 0 To .ColumnCount - 1
                .Columns(idx).Width = CInt(22 * perDPIX)
                ' Headers repeat every 7 columns, so a column's index Mod 7 equals the DayOfWeek
                ' value of any date placed in it.
                .Columns(idx).HeaderText = week(idx Mod 7)
                .Columns(idx).HeaderCell.Style.ForeColor = IIf(idx Mod 7 = 0, Color.Red, IIf(idx Mod 7 = 6, Color.Blue, Color.Black))
                .Columns(idx).SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            ' 行ヘッダは 37 列の残りの幅
            .RowHeadersWidth = .Width - (.Columns(0).Width * .ColumnCount)

        End With

    End Sub

    Private Sub CalendarDrawSub()

        With DataGridView1

            For Month As Integer = 0 To 11

                ' 前の年の配置が残らないように全セルを空にする
                For Col As Integer = 0 To .ColumnCount - 1
                    .Item(Col, Month).Value = Nothing
                    ' Colours are reset as well, because CellColorSub below recolours only the
                    ' cells that hold a day.
                    .Item(Col, Month).Style.BackColor = Color.White
                    .Item(Col, Month).Style.SelectionBackColor = Color.White
                Next

                ' 1日の列（日曜 = 0）から月末まで
                Dim intFrom As Integer = New Date(Nendo, Month + 1, 1).DayOfWeek

                ' Example: 2024/3/1 is a Friday (DayOfWeek 5), so day 1 goes to column 5 and day
                ' 31 to column 35, within the 37 columns.
                For Day As Integer = 1 To Date.DaysInMonth(Nendo, Month + 1)
                    .Item(intFrom + Day - 1, Month).Value = Day
                    Call CellColorSub(intFrom + Day - 1, Month)
                Next

            Next

            .ClearSelection()

        End With

    End Sub

End Class
