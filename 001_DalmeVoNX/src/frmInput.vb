' Edits up to five comma-separated entries for one month and day, stored as the text of a 記念日
' element in a shared XML document, keyed by its date attribute. Tuki and Hi must be set before
' the form loads, because Load builds the key from them. Load fills the five text boxes from any
' existing entry. Any edit enables the register button and sets updateSw. The register button then
' creates, replaces or removes the element and recolours the matching day cell in frm1's grid.
Imports Microsoft.VisualBasic.ControlChars
Imports System.Xml
Imports TALNOREL_ClassLibrary
Public Class frmInput
    ''' <summary>
    ''' Date key in the form "MM/DD", e.g. month 3 day 7 gives "03/07", used by every XPath lookup
    ''' below.
    ''' </summary>
    Private MMDD As String
    Private Text1(4) As TextBox
    Private clearBtn(4) As Button
    Private tukiSave As Integer
    Private hiSave As Integer
    Public WriteOnly Property Tuki() As Integer
        Set
            tukiSave = Value
        End Set
    End Property
    Public WriteOnly Property Hi() As Integer
        Set
            hiSave = Value
        End Set
    End Property
    Private Sub frmInput_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'タイトル設定
        MMDD = tukiSave.ToString("00") & "/" & hiSave.ToString("00")
        Label1.Text = CStr(tukiSave) & " / " & CStr(hiSave)
        'コントロール配列にコントロール名を定義
        controlArrayDefineSub()
        'XMLから既存記録を取り出す
        xmlNode = xmlDoc.SelectSingleNode("//記念日[@date='" & MMDD & "']")
        ' The handlers are attached before the boxes are filled, so filling them fires
        ' Text1_TextChanged. Setting okBtn.Enabled to False afterwards means the button reflects
        ' only the user's own edits.
        If xmlNode IsNot Nothing Then
            Dim str1 As String = xmlNode.FirstChild.Value
            ' Each comma-separated piece goes to the box with the same index, in stored order.
            Dim elements As String() = str1.Split(New Char() {","c})
            For i As Integer = 0 To UBound(elements)
                Text1(i).Text = elements(i).Trim
            Next
        End If
        '既存記録があっても登録ボタンはdisabled
        okBtn.Enabled = False
    End Sub
    'グラデーション描画の為のPaintイベント
    Public Sub frmInput_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        With New Gradation
            .ControlGradation(Me, e.Graphics, BaseMiddleColor2, SystemColors.Control, SystemColors.Control, 3)
        End With
    End Sub

    Private Sub frmInput_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        'フォーカスを1番目のテキストへセット
        Text1(0).Focus()
    End Sub
    Private Sub Text1_TextChanged(sender As Object, e As EventArgs)
        okBtn.Enabled = True
        updateSw = True
    End Sub
    Private Sub clearBtn_Click(sender As Object, e As EventArgs)
        ' The slot number is the last character of the button's name, so clearBtn_3 clears
        ' Text1(3). Names must end in a single matching digit.
        Dim clkNO As Integer = CInt(Microsoft.VisualBasic.Right(sender.name, 1))
        Text1(clkNO).Text = ""
        okBtn.Enabled = True
        updateSw = True
    End Sub
    Private Sub okBtn_Click(sender As Object, e As EventArgs) Handles okBtn.Click
        Dim xmlKinem As String = ""
        ' Commas become periods because the comma is the separator. The characters &, < and >
        ' become full-width forms. Blank boxes are skipped, so boxes holding "a", "" and "b" store
        ' "a,b".
        For ix As Integer = 0 To 4
            Text1(ix).Text = Text1(ix).Text.Replace(",", ".")
            Text1(ix).Text = Text1(ix).Text.Replace("&", "＆")
            Text1(ix).Text = Text1(ix).Text.Replace("<", "＜")
            Text1(ix).Text = Text1(ix).Text.Replace(">", "＞").Trim()
            If Len(Text1(ix).Text) > 0 Then
                Dim wk As String = Text1(ix).Text
                xmlKinem = IIf(xmlKinem = "", wk, xmlKinem & "," & wk)
            End If
        Next
        xmlNode = xmlDoc.SelectSingleNode("//記念日[@date='" & MMDD & "']")
        ' A non-empty result creates or overwrites the element. An all-blank result removes it, so
        ' a date with no text has no element at all.
        If xmlKinem <> "" Then
            If xmlNode Is Nothing Then
                'XML新規作成
                xmlNode = xmlDoc.CreateElement("記念日")
                Dim xmlAttr As XmlAttribute = xmlDoc.CreateAttribute("date")
                xmlAttr.Value = MMDD
                xmlText = xmlDoc.CreateTextNode(xmlKinem)
                xmlNode.AppendChild(xmlText)
                xmlNode.Attributes.Append(xmlAttr)
                xmlRoot.AppendChild(xmlNode)
            Else
                'XMLノードの差し替え
                xmlNode.InnerText = xmlKinem
            End If
        Else
            If Not IsNothing(xmlNode) Then
                'XMLノードの削除
                xmlRoot.RemoveChild(xmlNode)
            End If
        End If
        '色付け処理
        xmlNode = xmlDoc.SelectSingleNode("//記念日[@date='" & MMDD & "']")
        If xmlNode IsNot Nothing Then
            ' The grid for the month is picked by tukiSave - 1, and days fill seven columns per
            ' row. Day 10 gives row 9 \ 7 = 1 and column 9 Mod 7 = 2. The cell is pink when an
            ' entry exists and white otherwise.
            frm1.DataGridView1(tukiSave - 1).Rows((hiSave - 1) \ 7).Cells((hiSave - 1) Mod 7).Style.BackColor = ColorTranslator.FromHtml("#FFAAAA")
        Else
            frm1.DataGridView1(tukiSave - 1).Rows((hiSave - 1) \ 7).Cells((hiSave - 1) Mod 7).Style.BackColor = Color.White
        End If
        ' The shared node fields are cleared so no later lookup sees this form's node.
        xmlNode = Nothing
        xmlText = Nothing
        Me.Close()
    End Sub
    Private Sub cancelBtn_Click(sender As Object, e As EventArgs) Handles cancelBtn.Click
        ' The form asks for confirmation only when okBtn is enabled, which means there are unsaved
        ' edits.
        If okBtn.Enabled Then
            If MsgBox("入力したデータを無視して続けますか？", vbYesNo) = vbNo Then Exit Sub
        End If
        Me.Close()
    End Sub
    ''' <summary>
    ''' Gathers the designer controls into arrays so that one handler can serve each slot by index.
    ''' </summary>
    Private Sub controlArrayDefineSub()
        '------------------------------------------------------------------------ 
        ' コントロール配列にコントロール名を定義(セットの際の順序は影響なし)
        '------------------------------------------------------------------------ 
        Text1(0) = Text1_0
        Text1(1) = Text1_1
        Text1(2) = Text1_2
        Text1(3) = Text1_3
        Text1(4) = Text1_4
        AddHandler Text1(0).TextChanged, AddressOf Text1_TextChanged
        AddHandler Text1(1).TextChanged, AddressOf Text1_TextChanged
        AddHandler Text1(2).TextChanged, AddressOf Text1_TextChanged
        AddHandler Text1(3).TextChanged, AddressOf Text1_TextChanged
        AddHandler Text1(4).TextChanged, AddressOf Text1_TextChanged
        clearBtn(0) = clearBtn_0
        clearBtn(1) = clearBtn_1
        clearBtn(2) = clearBtn_2
        clearBtn(3) = clearBtn_3
        clearBtn(4) = clearBtn_4
        AddHandler clearBtn(0).Click, AddressOf clearBtn_Click
        AddHandler clearBtn(1).Click, AddressOf clearBtn_Click
        AddHandler clearBtn(2).Click, AddressOf clearBtn_Click
        AddHandler clearBtn(3).Click, AddressOf clearBtn_Click
        AddHandler clearBtn(4).Click, AddressOf clearBtn_Click
    End Sub
End Class
