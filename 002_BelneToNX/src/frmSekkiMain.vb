' Lets the user view and set, for one chosen year, the dates of 二十四節季 and 雑節 entries stored as
' elements under a shared XML root, and saves that document on close if anything changed. Each
' entry has a button showing its MM/dd date or the "日付選択" placeholder. Pressing one enters a pick
' mode: most controls are disabled and a twelve-row month calendar grid appears. Clicking a day
' cell then replaces that entry's element and leaves pick mode, with SelIdx1 and SelIdx2 telling
' which button is being picked. The set button instead computes all 二十四節季 dates at once through
' SekkiDayCompFunc and rewrites that year's elements.
Imports System.Xml
Imports TALNOREL_ClassLibrary
Imports DalmeVo.NX

Public Class frmSekkiMain

    ''' <summary>
    ''' Year whose entries and calendar are shown. It is taken from today on load and from the combo
    ''' box afterwards, and is concatenated into date strings and XPath text.
    ''' </summary>
    Private Nendo As Integer
    ''' <summary>
    ''' Set after any change to the XML document; the closing handler saves only when it is True.
    ''' </summary>
    Private updateFlag As Boolean

    Private Sub frmSekkiMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Must run first: the label and button arrays hold nothing until it fills them, and it
        ' also attaches the button click handlers.
        Call ControlDefineSub()

        Dim idx As Integer

        For idx = 0 To Label2.GetUpperBound(0)
            Label2(idx).Text = SekkiName(idx)
        Next

        For idx = 0 To Label3.GetUpperBound(0)
            Label3(idx).Text = ZasetuName(idx)
        Next

        ' The four-digit year string is converted implicitly to Integer, e.g. "2024" becomes 2024.
        Nendo = Today.ToString("yyyy")

        With ComboBox1
            .Items.Clear()
            Dim yyyy As Integer
            For yyyy = 2000 To 2050
                .Items.Add(yyyy.ToString)
            Next
            .Text = Nendo
        End With

        ' Starts outside pick mode, so there is nothing for cancel to undo.
        CancelBtn.Enabled = False

        updateFlag = False

    End Sub

    Public Sub frmSekkiMain_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint

        Dim TALNOREL_Gradation As New Gradation()

        TALNOREL_Gradation.ControlGradation(Me, e.Graphics, BaseMiddleColor, BaseLightColor, SystemColors.Control, 3)

    End Sub

    Private Sub frmSekkiMain_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' Builds and fills the grid for the current year, then hides it until a date button starts
        ' pick mode.
        Call DataGridViewInitSub()

        Call CalendarDrawSub()

        With DataGridView1
            .Visible = False
            .ClearSelection()
        End With

    End Sub

    Private Sub frmSekkiMain_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        ' closeBtn is disabled only during pick mode, so this also blocks closing from the
        ' window's own close box until a date is picked or the pick is cancelled.
        If closeBtn.Enabled = False Then
            e.Cancel = True
            Exit Sub
        End If

        ' The file is written only when something changed. An XML, I/O or access error is shown,
        ' and the dialog still closes after the message.
        If updateFlag = True Then
            Try
                xmlSekDoc.Save(SekkiXmlFile)
            Catch ex As Exception When TypeOf ex Is XmlException OrElse TypeOf ex Is IO.IOException OrElse TypeOf ex Is UnauthorizedAccessException
                MsgBox("二十四節季XMLファイルの更新の際エラーが発生しました。" & vbCrLf & vbCrLf & ex.ToString, MsgBoxStyle.Question Or MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Despite its name, this handles selection changes. Empty text is ignored, so the previous
    ''' year stays in effect.
    ''' </summary>
    Private Sub ComboBox1_TextChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.Text = "" Then
            Exit Sub
        End If

        Nendo = ComboBox1.Text

        ' Rebuilds the grid and calendar for the new year, then reloads the button dates from the
        ' XML.
        Call DataGridViewInitSub()
        Call CalendarDrawSub()

        Call SekkiDrawSub()

    End Sub

    ''' <summary>
    ''' Leaves pick mode without changing anything: it re-enables every date button and the controls
    ''' the SelBtn click handlers disabled, and hides the grid.
    ''' </summary>
    Private Sub CancelBtn_Click(sender As Object, e As EventArgs) Handles CancelBtn.Click

        Dim idx As Integer

        For idx = 0 To SelBtn1.GetUpperBound(0)
            SelBtn1(idx).Enabled = True
        Next

        For idx = 0 To SelBtn2.GetUpperBound(0)
            SelBtn2(idx).Enabled = True
        Next

        GroupBox3.Text = "日付の選択"

        DataGridView1.Visible = False

        CancelBtn.Enabled = False
        setBtn.Enabled = True
        closeBtn.Enabled = True
        ComboBox1.Enabled = True

    End Sub

    Private Sub setBtn_Click(sender As Object, e As EventArgs) Handles setBtn.Click

        Dim idx As Integer

        Dim haveData As Boolean = False

        ' Any button not showing the placeholder counts as existing data, which triggers the
        ' confirmation.
        For idx = 0 To SelBtn1.GetUpperBound(0)
            If SelBtn1(idx).Text <> "日付選択" Then
                haveData = True
            End If
        Next

        If haveData Then
            Dim ret As MsgBoxResult
            ret = MsgBox("登録済みの二十四節季情報はリセットされます。宜しいですか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
            If ret = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        Dim day As Integer

        ' Entries are placed two per month, with month = Int(idx / 2) + 1. So idx 0 and 1 give
        ' "01", idx 5 gives Int(2.5) + 1 = "03", and idx 23 gives "12". The day comes from
        ' SekkiDayCompFunc with the one-based entry number and the year.
        For idx = 0 To 23

            day = SekkiDayCompFunc(idx + 1, Nendo)

            SelBtn1(idx).Text = (Int(idx / 2) + 1).ToString("00") & "/" & day.ToString("00")

        Next


        ' Selects every 二十四節季 element whose date attribute contains the year text; 雑節 elements are
        ' left untouched.
        Dim Node As XmlNodeList = xmlSekDoc.SelectNodes("//二十四節季[contains(@date,'" & Nendo & "')]")

        ' The matches are copied first: a SelectNodes list is not kept valid while the document
        ' changes.
        For Each targetNode As XmlNode In Node.Cast(Of XmlNode).ToList()
            xmlSekRoot.RemoveChild(targetNode)
        Next

        ' Each button text is now MM/dd, so prefixing the year gives a parsable date such as
        ' "2024/03/20". One element is appended per entry.
        For idx = 0 To SelBtn1.GetUpperBound(0)

            Dim selDate As String = Nendo & "/" & SelBtn1(idx).Text

            SekkiElementWriteSub1(CDate(selDate), SekkiName(idx))

        Next

        updateFlag = True

    End Sub

    Private Sub closeBtn_Click(sender As Object, e As EventArgs) Handles closeBtn.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' The index comes from the last two characters of the button's name, e.g. SelBtn1_07 gives 7.
    ''' Setting SelIdx2 to -1 makes the grid click handler treat this as a 二十四節季 pick.
    ''' </summary>
    Private Sub SelBtn1_Click(sender As Object, e As EventArgs)
        SelIdx1 = CType(Microsoft.VisualBasic.Right(CType(sender, Button).Name, 2), System.Int32)
        SelIdx2 = -1

        Dim idx As Integer

        ' Enters pick mode: all date buttons, set, close and the year combo are disabled, so only
        ' a day cell or cancel can end it.
        For idx = 0 To SelBtn1.GetUpperBound(0)
            SelBtn1(idx).Enabled = False
        Next

        For idx = 0 To SelBtn2.GetUpperBound(0)
            SelBtn2(idx).Enabled = False
        Next

        GroupBox3.Text = "日付の選択（" & Label2(SelIdx1).Text & "）"

        DataGridView1.Visible = True

        CancelBtn.Enabled = True
        setBtn.Enabled = False
        closeBtn.Enabled = False
        ComboBox1.Enabled = False

    End Sub

    Private Sub SelBtn2_Click(sender As Object, e As EventArgs)

        ' Mirrors SelBtn1_Click for the 雑節 buttons; SelIdx1 = -1 sends the grid click to its
        ' second branch.
        SelIdx1 = -1
        SelIdx2 = CType(Microsoft.VisualBasic.Right(CType(sender, Button).Name, 2), System.Int32)

        Dim idx As Integer

        For idx = 0 To SelBtn1.GetUpperBound(0)
            SelBtn1(idx).Enabled = False
        Next

        For idx = 0 To SelBtn2.GetUpperBound(0)
            SelBtn2(idx).Enabled = False
        Next

        GroupBox3.Text = "日付の選択（" & Label3(SelIdx2).Text & "）"

        DataGridView1.Visible = True

        CancelBtn.Enabled = True
        setBtn.Enabled = False
        closeBtn.Enabled = False
        ComboBox1.Enabled = False

    End Sub

    ''' <summary>
    ''' Highlights a non-blank day cell under the pointer with a larger bold font and a hand cursor.
    ''' The leave handler restores the 8-point regular font that matches the rows' default style.
    ''' </summary>
    Private Sub DataGridView1_CellMouseEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellMouseEnter

        If e.ColumnIndex >= 0 And e.RowIndex >= 0 Then

            If CStr(DataGridView1(e.ColumnIndex, e.RowIndex).Value) = "" Then Exit Sub      '空白セルの場合

            With DataGridView1(e.ColumnIndex, e.RowIndex)
                .Style.Font = New Font("Arial", 9, FontStyle.Bold)
            End With
            DataGridView1.Cursor = Cursors.Hand

        End If

    End Sub

    Private Sub DataGridView1_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellMouseLeave

        If e.ColumnIndex >= 0 And e.RowIndex >= 0 Then

            If CStr(DataGridView1(e.ColumnIndex, e.RowIndex).Value) = "" Then Exit Sub


            With DataGridView1(e.ColumnIndex, e.RowIndex)
                .Style.Font = New Font("Arial", 8, FontStyle.Regular)
            End With
            DataGridView1.Cursor = Cursors.Default

        End If

    End Sub

    Private Sub DataGridView1_MouseClick(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseClick

        ' HitTest only checks that the click landed on a cell; the date values themselves are read
        ' from CurrentCell.
        Dim ht As DataGridView.HitTestInfo = DataGridView1.HitTest(e.X, e.Y)

        If ht.ColumnIndex >= 0 And ht.RowIndex >= 0 Then

            '空白セルは無視する
            If CStr(DataGridView1.CurrentCell.Value) = "" Then Exit Sub

            Dim Row As Integer = DataGridView1.CurrentCell.RowIndex
            Dim Col As Integer = DataGridView1.CurrentCell.ColumnIndex
            ' The row index is the month minus one and the cell value is the day, e.g. row 2
            ' holding 20 in 2024 gives 2024/3/20.
            Dim SelDate As Date = Nendo & "/" & (Row + 1) & "/" & DataGridView1.CurrentCell.Value

            If SelIdx1 >= 0 Then

                ' The previous text is kept so the old element can be found by its date and
                ' removed before the new one is added; the placeholder means there is nothing to
                ' remove.
                Dim strDate As String = SelBtn1(SelIdx1).Text

                SelBtn1(SelIdx1).Text = SelDate.ToString("MM/dd")

                Dim xmlNode As XmlNode

                If strDate <> "日付選択" Then
                    ' The old date is reformatted with the same yyyy/MM/dd pattern the write
                    ' methods use, so the attribute comparison matches their output.
                    xmlNode = xmlSekDoc.SelectSingleNode("//二十四節季[@date='" & CDate(Nendo & "/" & strDate).ToString("yyyy/MM/dd") & "']")
                    If xmlNode IsNot Nothing Then
                        xmlSekRoot.RemoveChild(xmlNode)
                    End If
                End If

                Call SekkiElementWriteSub1(SelDate, SekkiName(SelIdx1))

            Else

                Dim strDate As String = SelBtn2(SelIdx2).Text

                SelBtn2(SelIdx2).Text = SelDate.ToString("MM/dd")

                Dim xmlNode As XmlNode

                If strDate <> "日付選択" Then
                    xmlNode = xmlSekDoc.SelectSingleNode("//雑節[@date='" & CDate(Nendo & "/" & strDate).ToString("yyyy/MM/dd") & "']")
                    If xmlNode IsNot Nothing Then
                        xmlSekRoot.RemoveChild(xmlNode)
                    End If
                End If

                Call SekkiElementWriteSub2(SelDate, ZasetuName(SelIdx2))

            End If

            ' Leaves pick mode the same way CancelBtn_Click does, but also marks the document as
            ' changed.
            Dim idx As Integer

            For idx = 0 To SelBtn1.GetUpperBound(0)
                SelBtn1(idx).Enabled = True
            Next

            For idx = 0 To SelBtn2.GetUpperBound(0)
                SelBtn2(idx).Enabled = True
            Next

            GroupBox3.Text = "日付の選択"

            DataGridView1.Visible = False

            CancelBtn.Enabled = False

            closeBtn.Enabled = True
            setBtn.Enabled = True
            ComboBox1.Enabled = True

            updateFlag = True

        End If

        ' Clears the selection left by the click, including when the click missed a cell.
        DataGridView1.ClearSelection()

    End Sub

    ''' <summary>
    ''' Lays out a 12-row by 37-column grid, one row per month. Thirty-seven columns cover the
    ''' widest case: a month starting on a Saturday (offset 6) with 31 days needs 6 + 31 = 37.
    ''' </summary>
    Private Sub DataGridViewInitSub()

        Dim idx1 As Integer
        Dim idx2 As Integer

        With DataGridView1

            .RowsDefaultCellStyle.Font = New Font("Arial", 8.0!)
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            .ColumnCount = 37
            .RowCount = 6 * 2


            For idx1 = 0 To .RowCount - 1                                               '行の設定
                ' Row height and column width are scaled by the DPI factors.
                .Rows(idx1).Height = CInt(24 * perDPIY)
            Next

            ' The height fits the header plus all rows exactly, and the row header takes whatever
            ' width the 37 columns leave.
            .Height = .ColumnHeadersHeight + (.Rows(0).Height * .RowCount)

            For idx1 = 0 To .Columns.Count - 1
                .Columns(idx1).Width = CInt(22 * perDPIX)
            Next

            .RowHeadersWidth = .Width - (.Columns(0).Width * .Columns.Count)

            '-----ヘッダセルの見出しと、日付セルの設定-----
            For idx1 = 0 To .RowCount - 1
                .Rows(idx1).HeaderCell.Value = (idx1 + 1).ToString
            Next

            For idx1 = 0 To .ColumnCount - 1
                ' idx2 is the column's weekday from 1 to 7 with Sunday first, i.e. idx1 mod 7 + 1.
                ' Column 13 gives 13 - 7 + 1 = 7, Saturday, shown in blue; 1 is Sunday, shown in
                ' red. The header shows the weekday name's first character.
                idx2 = CInt(Int(idx1 / 7))
                idx2 = idx1 - (idx2 * 7) + 1

                .Columns(idx1).HeaderText = WeekdayName(idx2, False, FirstDayOfWeek.Sunday).Substring(0, 1)

                .Columns(idx1).HeaderCell.Style.ForeColor = Color.Black
                If idx2 = 7 Then .Columns(idx1).HeaderCell.Style.ForeColor = Color.Blue
                If idx2 = 1 Then .Columns(idx1).HeaderCell.Style.ForeColor = Color.Red
            Next

            '-----ソートモードの設定-----
            For idx1 = 0 To .ColumnCount - 1
                .Columns(idx1).SortMode = DataGridViewColumnSortMode.NotSortable
            Next

        End With

    End Sub

    ''' <summary>
    ''' Fills each month row with day numbers under their weekday columns and blanks every other
    ''' cell, so the mouse handlers ignore those cells.
    ''' </summary>
    Private Sub CalendarDrawSub()

        Dim Month As Integer
        For Month = 0 To 11

            With DataGridView1

                Dim Row As Integer
                Dim Col As Integer
                For Col = 0 To .ColumnCount - 1
                    .Item(Col, Month).Value = ""
                    .Item(Col, Month).Style.ForeColor = Color.Black
                    .Item(Col, Month).Style.BackColor = Color.White
                Next

                ' The last day is the first day plus one month minus one day, e.g. 2024/2/1 gives
                ' 2024/2/29.
                Dim targetDateFirstDay As Date = CDate(Nendo & "/" & (Month + 1) & "/1")
                Dim targetDateLastDay As Date = targetDateFirstDay.AddMonths(1).AddDays(-1)

                Dim intFrom As Integer
                Dim intTo As Integer

                ' Weekday with Sunday first, minus one, gives the starting column. For example,
                ' 2024/2/1 is a Thursday, Weekday 5, so days 1 to 29 fill columns 4 through 32.
                intFrom = Weekday(targetDateFirstDay, FirstDayOfWeek.Sunday) - 1
                intTo = intFrom + targetDateLastDay.Day - 1

                .Rows(Month).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                Row = 0
                For Col = intFrom To intTo
                    Row += 1
                    .Item(Col, Month).Value = Row
                    ' Each day number takes its column header's red, blue or black color.
                    .Item(Col, Month).Style.ForeColor = .Columns(Col).HeaderCell.Style.ForeColor
                    .Item(Col, Month).Style.BackColor = Color.White
                Next

            End With

        Next

    End Sub


    ''' <summary>
    ''' Resets every button to the placeholder, then shows each current-year element's MM/dd date on
    ''' the button whose index matches the element text in SekkiName or ZasetuName. Elements are
    ''' visited in document order, so if one name has several elements in a year, the last one wins.
    ''' Names found in neither list are ignored.
    ''' </summary>
    Private Sub SekkiDrawSub()


        Dim idx As Integer

        For idx = 0 To SelBtn1.GetUpperBound(0)
            SelBtn1(idx).Text = "日付選択"
        Next

        For Each Element As XmlElement In xmlSekRoot.ChildNodes

            If Element.Name = "二十四節季" Then
                Dim strDate As String = Element.GetAttribute("date")
                Dim strSekki As String = Element.InnerText
                Dim wkDate As Date = CDate(strDate)
                ' The year text is converted to a number and compared numerically with Nendo.
                Dim year As Double = wkDate.ToString("yyyy")

                If year = Nendo Then
                    For idx = 0 To SekkiName.GetUpperBound(0)
                        If SekkiName(idx) = strSekki Then
                            SelBtn1(idx).Text = CDate(strDate).ToString("MM/dd")
                            Exit For
                        End If
                    Next
                End If
            End If
        Next

        For idx = 0 To SelBtn2.GetUpperBound(0)
            SelBtn2(idx).Text = "日付選択"
        Next

        For Each Element As XmlElement In xmlSekRoot.ChildNodes

            If Element.Name = "雑節" Then
                Dim strDate As String = Element.GetAttribute("date")
                Dim strZasetu As String = Element.InnerText
                Dim wkDate As Date = CDate(strDate)
                Dim year As Double = wkDate.ToString("yyyy")

                If year = Nendo Then
                    For idx = 0 To ZasetuName.GetUpperBound(0)
                        If ZasetuName(idx) = strZasetu Then
                            SelBtn2(idx).Text = CDate(strDate).ToString("MM/dd")
                            Exit For
                        End If
                    Next
                End If
            End If
        Next

    End Sub


    ''' <summary>
    ''' Appends &lt;二十四節季 date="yyyy/MM/dd"&gt;name&lt;/二十四節季&gt; at the end of the root. It does
    ''' not look for an existing element, so callers remove the old one first. Inside this method,
    ''' the parameter hides the outer SekkiName.
    ''' </summary>
    Public Sub SekkiElementWriteSub1(Hizuke As Date, SekkiName As String)

        Dim newElement As Object = xmlSekDoc.CreateElement("二十四節季")

        Dim newAttr1 As XmlAttribute = xmlSekDoc.CreateAttribute("date")
        newAttr1.Value = Hizuke.ToString("yyyy/MM/dd")

        Dim txtNode As XmlText = xmlSekDoc.CreateTextNode(SekkiName)

        newElement.Attributes.Append(newAttr1)
        newElement.AppendChild(txtNode)

        xmlSekRoot.AppendChild(newElement)

    End Sub

    ''' <summary>
    ''' Works like SekkiElementWriteSub1 but appends a 雑節 element; the parameter hides the outer
    ''' ZasetuName.
    ''' </summary>
    Public Sub SekkiElementWriteSub2(Hizuke As Date, ZasetuName As String)

        Dim newElement As Object = xmlSekDoc.CreateElement("雑節")

        Dim newAttr1 As XmlAttribute = xmlSekDoc.CreateAttribute("date")
        newAttr1.Value = Hizuke.ToString("yyyy/MM/dd")

        Dim txtNode As XmlText = xmlSekDoc.CreateTextNode(ZasetuName)

        newElement.Attributes.Append(newAttr1)
        newElement.AppendChild(txtNode)

        xmlSekRoot.AppendChild(newElement)

    End Sub

    ''' <summary>
    ''' Gathers the designer controls into arrays so they can be addressed by index: 24 labels and
    ''' buttons for 二十四節季 and 9 for 雑節. Index i must match entry i of SekkiName or ZasetuName and
    ''' the two-digit name suffix that the click handlers parse.
    ''' </summary>
    Private Sub ControlDefineSub()

        Label2(0) = Label2_00
        Label2(1) = Label2_01
        Label2(2) = Label2_02
        Label2(3) = Label2_03
        Label2(4) = Label2_04
        Label2(5) = Label2_05
        Label2(6) = Label2_06
        Label2(7) = Label2_07
        Label2(8) = Label2_08
        Label2(9) = Label2_09
        Label2(10) = Label2_10
        Label2(11) = Label2_11
        Label2(12) = Label2_12
        Label2(13) = Label2_13
        Label2(14) = Label2_14
        Label2(15) = Label2_15
        Label2(16) = Label2_16
        Label2(17) = Label2_17
        Label2(18) = Label2_18
        Label2(19) = Label2_19
        Label2(20) = Label2_20
        Label2(21) = Label2_21
        Label2(22) = Label2_22
        Label2(23) = Label2_23

        SelBtn1(0) = SelBtn1_00
        SelBtn1(1) = SelBtn1_01
        SelBtn1(2) = SelBtn1_02
        SelBtn1(3) = SelBtn1_03
        SelBtn1(4) = SelBtn1_04
        SelBtn1(5) = SelBtn1_05
        SelBtn1(6) = SelBtn1_06
        SelBtn1(7) = SelBtn1_07
        SelBtn1(8) = SelBtn1_08
        SelBtn1(9) = SelBtn1_09
        SelBtn1(10) = SelBtn1_10
        SelBtn1(11) = SelBtn1_11
        SelBtn1(12) = SelBtn1_12
        SelBtn1(13) = SelBtn1_13
        SelBtn1(14) = SelBtn1_14
        SelBtn1(15) = SelBtn1_15
        SelBtn1(16) = SelBtn1_16
        SelBtn1(17) = SelBtn1_17
        SelBtn1(18) = SelBtn1_18
        SelBtn1(19) = SelBtn1_19
        SelBtn1(20) = SelBtn1_20
        SelBtn1(21) = SelBtn1_21
        SelBtn1(22) = SelBtn1_22
        SelBtn1(23) = SelBtn1_23

        Dim idx As Integer
        For idx = 0 To SelBtn1.GetUpperBound(0)
            AddHandler SelBtn1(idx).Click, AddressOf SelBtn1_Click
        Next

        Label3(0) = Label3_00
        Label3(1) = Label3_01
        Label3(2) = Label3_02
        Label3(3) = Label3_03
        Label3(4) = Label3_04
        Label3(5) = Label3_05
        Label3(6) = Label3_06
        Label3(7) = Label3_07
        Label3(8) = Label3_08

        SelBtn2(0) = SelBtn2_00
        SelBtn2(1) = SelBtn2_01
        SelBtn2(2) = SelBtn2_02
        SelBtn2(3) = SelBtn2_03
        SelBtn2(4) = SelBtn2_04
        SelBtn2(5) = SelBtn2_05
        SelBtn2(6) = SelBtn2_06
        SelBtn2(7) = SelBtn2_07
        SelBtn2(8) = SelBtn2_08

        For idx = 0 To SelBtn2.GetUpperBound(0)
            AddHandler SelBtn2(idx).Click, AddressOf SelBtn2_Click
        Next

    End Sub

    ''' <summary>
    ''' The declared bound is the upper index, so each array holds 24 elements; ControlDefineSub
    ''' fills them.
    ''' </summary>
    Private Label2(23) As Label
    Private SelBtn1(23) As Button
    ''' <summary>
    ''' Index of the 二十四節季 button being picked, or -1 while a 雑節 button is being picked.
    ''' </summary>
    Private SelIdx1 As Integer

    ''' <summary>
    ''' Each array holds 9 elements, one per 雑節 entry.
    ''' </summary>
    Private Label3(8) As Label
    Private SelBtn2(8) As Button
    ''' <summary>
    ''' Index of the 雑節 button being picked, or -1 while a 二十四節季 button is being picked.
    ''' </summary>
    Private SelIdx2 As Integer

End Class
