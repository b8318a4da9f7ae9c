' Edits dated colour layouts kept in three XML documents: a tree lists the date entries (a root
' named "Root" with children keyed by five-digit numbers), each entry's pages appear as tabs, and
' the shown page is painted cell by cell in DataGridView1 with colours from the 40-row palette in
' DataGridView2, whose rows also carry names. The date list and the name list are rebuilt from the
' tree and from the palette grid and written to disk at once. Page sizes, page names and painted
' cells go to the body document as LayoutBody, LayoutPage, LayoutAttr and LayoutColor elements.
' Painting and resizing only set UpdateFlag, and the grid is written back for LayoutCurNodeKey and
' CurTabIndex just before either of them changes or the form closes, so that order must be kept.
' Selecting a node rebuilds the tabs and then loads the page, and LoadSw keeps the guarded
' handlers quiet until Shown has finished.
Imports System.Xml
Imports TALNOREL_ClassLibrary

Public Class frm菜園Layout
    ''' <summary>
    ''' Stays False until the end of the Shown handler, so the splitter, tab-change, scroll, click,
    ''' cursor and editor-visibility handlers ignore the events raised while the form is being
    ''' filled in.
    ''' </summary>
    Private LoadSw As Boolean = False
    ''' <summary>
    ''' Key of the tree node being created, copied or renamed through the tree menu; new keys come
    ''' from MaxKeyGetFunction as five-digit strings.
    ''' </summary>
    Private newKey As String
    ''' <summary>
    ''' Set by DragOver and read by DragDrop: 0 means no drop, 1 appends the dragged node as the
    ''' last child of the root, 2 inserts it right after the node under the cursor.
    ''' </summary>
    Private dragType As Integer

    ''' <summary>
    ''' Node picked up by the last ItemDrag; DragLeave uses it to clear the LightBlue highlight.
    ''' </summary>
    Private nodeSave As TreeNode
    ''' <summary>
    ''' Two-pixel label parented to TreeView1 that DragOver places under a node to show where a
    ''' dragged entry would land.
    ''' </summary>
    Private hBar As New Label

    ''' <summary>
    ''' Node that Timer1_Tick expands once before clearing this field.
    ''' </summary>
    Private dropTargetNode As TreeNode
    ''' <summary>
    ''' Key of the selected date entry, or "" while the root is selected; every XPath lookup of the
    ''' current LayoutBody and the saved CurNodeKey setting use it.
    ''' </summary>
    Private LayoutCurNodeKey As String = ""
    Public LayoutCurNodeText As String = ""
    ''' <summary>
    ''' Palette row chosen in DataGridView2 for painting, or -1 when none is chosen; painted cells
    ''' store it as a two-digit Tag.
    ''' </summary>
    Private CurBgIdx As Integer = -1
    ''' <summary>
    ''' Colour and name text of the palette row in CurBgIdx, copied when that row is chosen so
    ''' painting does not have to read DataGridView2.
    ''' </summary>
    Private CurBgColor As Color = Nothing
    Private CurSakuName As String = ""


    ''' <summary>
    ''' Overlay editor for the name column of DataGridView2; it is handed to InputAreaReadySub in
    ''' the Shown handler before any handler here uses it.
    ''' </summary>
    Private WithEvents TextBox1 As TextBox

    Private Sub frm菜園Layout_Load(sender As Object, e As EventArgs) Handles Me.Load
        ControlBox = False  'システムメニューを無効化
        WindowState = FormWindowState.Maximized
        Me.BackColor = BaseMiddleColor2

        DataGridView1.ReadOnly = True
        DataGridView1.Visible = False
        ' No unsaved grid edits exist yet, so closing or switching entries now writes nothing
        ' back.
        UpdateFlag = False

        frmMDIForm.ssLabel1.Text = ""
        frmMDIForm.ssLabel2.Text = ""
        frmMDIForm.ssLabel3.Text = ""
        frmMDIForm.ssLabel4.Text = ""

        ' The palette must be filled before any layout is loaded, because loading colours reads
        ' DataGridView2 column 1 by palette row.
        DataGridView2InitSub()

        hBar.BackColor = Color.LightSlateGray
        ' The bar stops 20 DPI-scaled pixels short of the tree width; DragOver shifts its X left
        ' by the same amount so it starts left of the node's indent.
        hBar.Width = TreeView1.Width - 20 * perDPIX
        hBar.Height = 2
        hBar.Parent = TreeView1
        hBar.Visible = False

    End Sub

    Private Sub frm菜園Layout_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        'Splitterの位置を設定する
        SplitContainer1.SplitterDistance = MdRegInfo.GetRegInfo("Startup", "MDISplitter1",
                                                            CStr(SplitContainer1.SplitterDistance))

        'TreeViewを表示する
        TreeViewInitDispSub()
        ' Expanding the root shows every entry; all lookups below treat the entries as direct
        ' children of Nodes(0).
        TreeView1.Nodes.Item(0).ExpandAll()
        LayoutCurNodeKey = MdRegInfo.GetRegInfo("Layout", "CurNodeKey", "")
        ' An empty saved key selects the root, which hides the tabs; otherwise the child whose
        ' Name equals the key is selected, which raises AfterSelect and builds the tabs and the
        ' grid before the grid is made visible.
        TreeView1.SelectedNode = IIf(LayoutCurNodeKey = "", TreeView1.Nodes(0), TreeView1.Nodes(0).Nodes(LayoutCurNodeKey))

        InputAreaReadySub(TextBox1)

        DataGridView1.Visible = True
        ' Set last, so every event raised by the setup above was ignored by the LoadSw-guarded
        ' handlers.
        LoadSw = True
    End Sub

    ''' <summary>
    ''' Saves the splitter position under the same setting Shown reads; positions applied while
    ''' loading are not saved because LoadSw is still False.
    ''' </summary>
    Private Sub SplitContainer1_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles SplitContainer1.SplitterMoved
        If LoadSw Then
            MdRegInfo.SaveRegInfo("Startup", "MDISplitter1", CStr(SplitContainer1.SplitterDistance))
        End If
    End Sub

    ''' <summary>
    ''' Writes pending grid edits of the current page before the form closes; without this, cells
    ''' painted since the last page or entry switch would be lost.
    ''' </summary>
    Private Sub frm菜園Layout_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing


        If UpdateFlag Then
            LayoutPageDataXmlUpdateSub()
            UpdateFlag = False
        End If
    End Sub

#Region "Panel1(Splitter1.Panel1)"
    ''' <summary>
    ''' Paints Panel1 with the shared Gradation helper using the base colours.
    ''' </summary>
    Public Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint
        Dim g1 As New Gradation
        Call g1.ControlGradation(Panel1, e.Graphics, BaseMiddleColor, BaseLightColor, SystemColors.Control, 3)
    End Sub
#End Region

#Region "TreeView"

    ''' <summary>
    ''' Rebuilds the tree from the date XML: one root named "Root" and one child per element of
    ''' xmlLayoutDateRoot, whose key attribute becomes the node Name and whose text becomes the
    ''' label. The order of the XML elements becomes the order of the entries.
    ''' </summary>
    Sub TreeViewInitDispSub()

        TreeView1.AllowDrop = True  ' ドラッグアンドドロップを有効化
        ' Sorting stays off because the child order is the user's drag order, which
        ' LayoutDateXmlSaveSub writes back to the XML as it stands.
        TreeView1.Sorted = False    ' ソートしない
        TreeView1.ImageList = ImageList1    'アイコン
        TreeView1.HotTracking = True
        TreeView1.Indent = 15


        '一旦クリアする
        TreeView1.Nodes.Clear()

        Dim rootNode As New TreeNode
        rootNode.ImageIndex = 0
        rootNode.SelectedImageIndex = 1
        ' Handlers tell the root apart by this Name or by it being Nodes(0).
        rootNode.Name = "Root"
        rootNode.Text = "日付･時期"
        TreeView1.Nodes.Add(rootNode)

        Dim eleMember As XmlElement
        For Each eleMember In xmlLayoutDateRoot.ChildNodes

            Dim Node As New TreeNode
            Node.ImageIndex = 2
            Node.SelectedImageIndex = 3
            ' GetAttributeNode gives Nothing for an element without a key attribute, so every date
            ' element needs one for Value to be read.
            Node.Name = eleMember.GetAttributeNode("key").Value
            Node.Text = eleMember.InnerText
            rootNode.Nodes.Add(Node)

            Node = Nothing

        Next

        rootNode = Nothing

    End Sub

    Private Sub TreeView1_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeView1.AfterSelect

        'body:e.Noce.nameをPrimary Keyとして情報を更新
        If UpdateFlag Then
            ' The pending edits belong to the entry and tab that were showing, so they are written
            ' while LayoutCurNodeKey and CurTabIndex still hold the old values; moving this below
            ' the key change would store them under the new entry.
            LayoutPageDataXmlUpdateSub()
            UpdateFlag = False
        End If
        ' Selecting the root clears the current key and hides the tabs, so no page is open and
        ' later page saves find no LayoutBody.
        If e.Node Is TreeView1.Nodes(0) Then
            LayoutCurNodeKey = ""
            LayoutCurNodeText = ""
            MdRegInfo.SaveRegInfo("Layout", "CurNodeKey", LayoutCurNodeKey)
            TabControl1.Visible = False
            Exit Sub
        End If
        LayoutCurNodeKey = e.Node.Name
        LayoutCurNodeText = e.Node.Text
        MdRegInfo.SaveRegInfo("Layout", "CurNodeKey", LayoutCurNodeKey)

        TabControl1.Visible = True
        ' Returning to tab 0 before the rebuild means the removal loop in LayoutBodyTabEditSub,
        ' which keeps only tab 0, does not remove the selected page; once LoadSw is set, the
        ' change handler also moves Panel2 onto tab 0.
        TabControl1.SelectedIndex = 0
        CurTabIndex = 0
        ' The grid is disabled here; DataGridView1LayoutSetSub, reached when the loaded page has
        ' Cols or Rows entries, enables it again.
        DataGridView1.Enabled = False

        ' Tabs are rebuilt before the chart, because the chart loader reads the page whose key
        ' matches CurTabIndex.
        LayoutBodyTabEditSub()
        LayoutBodyChartEditSub()

    End Sub

#Region "ContextMenuStrip1"
    ''' <summary>
    ''' A right-click selects the node under the cursor, which raises AfterSelect, then enables the
    ''' menu items that fit it: the root only offers adding an entry, a child offers rename, copy
    ''' and delete.
    ''' </summary>
    Private Sub TreeView1_MouseUp(sender As Object, e As MouseEventArgs) Handles TreeView1.MouseUp

        If (e.Button And MouseButtons.Right) = MouseButtons.Right Then
            TreeView1.SelectedNode = TreeView1.GetNodeAt(e.X, e.Y)
            ' Clicking empty space gives Nothing, and no menu is shown.
            If Not TreeView1.SelectedNode Is Nothing Then
                If TreeView1.SelectedNode.Name = "Root" Then
                    csDateAdd.Enabled = True
                    csHenko.Enabled = False
                    csDateCopy.Enabled = False
                    csDelete.Enabled = False
                Else
                    csDateAdd.Enabled = False
                    csHenko.Enabled = True
                    csDateCopy.Enabled = True
                    csDelete.Enabled = True
                End If
                ContextMenuStrip1.Show(TreeView1, New Point(e.X, e.Y))
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs the tree menu commands against TreeView1.SelectedNode, which the right-click has just
    ''' set.
    ''' </summary>
    Private Sub ContextMenuStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ContextMenuStrip1.ItemClicked
        Select Case e.ClickedItem.Name

            Case "csDateAdd"

                ' Example: with children 00002 and 00007 the new key is 00008; with no children it
                ' is 00001.
                newKey = MaxKeyGetFunction()
                Dim newNode As New TreeNode
                newNode.ImageIndex = 2
                newNode.SelectedImageIndex = 3
                newNode.Text = "新しい日付･時期"
                newNode.Name = newKey
                TreeView1.Nodes(0).Nodes.Add(newNode)
                ' Clearing the selection keeps AfterSelect from loading the node before it has a
                ' LayoutBody; AfterLabelEdit creates the body and selects the node once editing
                ' ends.
                TreeView1.SelectedNode = Nothing
                TreeView1.Nodes(0).Expand()
                ' LabelEdit is switched on only around an edit started from this menu, and
                ' AfterLabelEdit switches it off after a valid rename.
                TreeView1.LabelEdit = True
                newNode.BeginEdit()

            Case "csHenko"

                Dim editTargetNode As TreeNode = TreeView1.SelectedNode
                ' BeginEdit is skipped when the node is already being edited.
                If Not editTargetNode.IsEditing Then
                    newKey = TreeView1.SelectedNode.Name
                    TreeView1.LabelEdit = True
                    editTargetNode.BeginEdit()
                End If

            Case "csDateCopy"

                ' moto holds the key of the entry being copied; the copy gets a fresh key.
                Dim moto As String = TreeView1.SelectedNode.Name
                newKey = MaxKeyGetFunction()

                Dim newNode As New TreeNode
                newNode.ImageIndex = 2
                newNode.SelectedImageIndex = 3
                newNode.Text = "新しい日付･時期"
                newNode.Name = newKey
                TreeView1.Nodes(0).Nodes.Add(newNode)
                TreeView1.SelectedNode = Nothing
                TreeView1.Nodes(0).Expand()

                ' The new LayoutBody is created under the body root with only its key; the
                ' source's pages are then cloned into it.
                Dim childNode As XmlElement = LayoutBodyNodeCreateFunc("LayoutBody", newKey, "", "", xmlLayoutBodyRoot)

                '旧ノードで子ノードを検索する
                Dim pasteChildNodeList As XmlNodeList = xmlLayoutBodyRoot.SelectSingleNode("//LayoutBody[@key='" &
                                                                   moto & "']").ChildNodes

                Dim i As Integer
                ' Clone copies each page with all its children, so Cols, Rows and LayoutColor
                ' entries carry over, and the page keys stay the same since they are indexes
                ' within a body.
                For i = 0 To pasteChildNodeList.Count - 1
                    '子ノードのクローンを作成
                    childNode.AppendChild(pasteChildNodeList.Item(i).Clone)
                Next
                ' The body is saved before the rename starts, so AfterLabelEdit finds it and does
                ' not add a sample page.
                LayoutBodyXmlSaveSub()

                ' False selects the ResetIni branch, so only cells with an empty Tag are reset
                ' here.
                DataGridView1LayoutSetSub(False)
                TreeView1.LabelEdit = True
                newNode.BeginEdit()

            Case "csDelete"

                If MsgBox("「" & TreeView1.SelectedNode.Text & "」を削除してもいいですか？削除したら復元することはできません。",
                           MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.MsgBoxSetForeground,
                           "徒然MyGarden.NX") = MsgBoxResult.Yes Then
                    ' The body is removed from the XML first, using the node's key, and only then
                    ' is the tree node removed; the date list is rebuilt from the tree afterwards,
                    ' so it no longer contains the entry.
                    LayoutBodyNodeDeleteSub(TreeView1.SelectedNode.Name)
                    TreeView1.SelectedNode.Remove()
                    LayoutDateXmlSaveSub()
                    ' Selecting the root raises AfterSelect, which clears the current key and
                    ' hides the tabs.
                    TreeView1.SelectedNode = TreeView1.Nodes(0)

                End If

        End Select

    End Sub
#End Region


    ''' <summary>
    ''' Validates the edited label, then saves the date list and makes sure the entry has a
    ''' LayoutBody.
    ''' </summary>
    Private Sub treeView1_AfterLabelEdit(sender As Object, e As NodeLabelEditEventArgs) Handles TreeView1.AfterLabelEdit
        ' A label the user did not change arrives as Nothing, which VB's = treats as equal to "",
        ' so that case and an emptied label both cancel.
        If e.Label = "" Then
            e.CancelEdit = True
        ElseIf e.Node.Text = e.Label Then
            e.CancelEdit = True
        Else
            ' NodeNameCheck returns True for an invalid name, so the Not accepts the label only
            ' when the check finds nothing wrong.
            If Not NodeNameCheck(e.Label) Then
                e.Node.Text = e.Label
                e.Node.EndEdit(False)
                TreeView1.LabelEdit = False
            Else
                e.CancelEdit = True
            End If

        End If

        '新規作成の場合はDataGridView1をクリアしてレイアウトをセットする

        CurNodeKey = e.Node.Name
        ' The code from here on runs for cancelled edits too: a new entry is still saved under its
        ' default label and still gets a body.
        CurNodeText = e.Node.Text

        ' The date list is rebuilt from the tree, so the label just set is written along with the
        ' current order.
        LayoutDateXmlSaveSub()

        ' A new entry has no LayoutBody yet while a renamed or copied one already has, so only new
        ' entries get the sample page.
        If xmlLayoutBodyDoc.SelectSingleNode("//LayoutBody[@key='" &
                                             CurNodeKey &
                                             "']") Is Nothing Then
            LayoutBodyXmlAddSub(CurNodeKey)
            ' True selects SetIni, clearing every cell to white with Tag "00" for the new, empty
            ' page.
            DataGridView1LayoutSetSub(True)
        End If
        ' Selecting the node raises AfterSelect, which loads the entry's tabs and grid.
        TreeView1.SelectedNode = e.Node

    End Sub

    ''' <summary>
    ''' Starts a move drag for any node but the root, tinting the node LightBlue while it travels.
    ''' </summary>
    Private Sub TreeView1_ItemDrag(sender As Object, e As ItemDragEventArgs) Handles TreeView1.ItemDrag
        If CType(e.Item, TreeNode).Name <> "Root" Then
            nodeSave = CType(e.Item, TreeNode)
            e.Item.BackColor = Color.LightBlue
            ' DoDragDrop returns only when the drag ends, so the bar below is hidden after the
            ' drop or cancel.
            TreeView1.DoDragDrop(e.Item, DragDropEffects.Move)
        End If

        hBar.Visible = False
    End Sub

    ''' <summary>
    ''' Decides on each mouse move whether and where the dragged entry may land, shows hBar there
    ''' and records the kind of drop in dragType.
    ''' </summary>
    Private Sub TreeView1_DragOver(sender As Object, e As DragEventArgs) Handles TreeView1.DragOver


        ' Reset first so a position that allows no drop leaves 0, which makes DragDrop move
        ' nothing.
        dragType = 0
        If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", False) Then
            ' The drag point arrives in screen coordinates and is converted to client coordinates
            ' before hit-testing the tree.
            Dim sourceNode As TreeNode = CType(e.Data.GetData("System.Windows.Forms.TreeNode"), TreeNode),
                pos As Point = sender.PointToClient(New Point(e.X, e.Y)),
                targetNode As TreeNode = sender.GetNodeAt(pos.X, pos.Y)

            ' No node under the cursor means the area below the last entry: the drop appends,
            ' unless the dragged node already is the last child.
            If targetNode Is Nothing Then
                '行き先が無い場合は最終行を目的にする
                If sourceNode.Name <> TreeView1.Nodes(0).LastNode.Name Then

                    ' The bar goes under the last entry, or under the root when it has no
                    ' children, as getLastNode returns.
                    hBar.Location = New Point(sourceNode.Bounds.X - 20 * perDPIX, getLastNode(TreeView1).Bounds.Bottom)
                    hBar.Visible = True
                    e.Effect = DragDropEffects.Move
                    dragType = 1
                Else
                    hBar.Visible = False
                    e.Effect = DragDropEffects.None
                End If
            ElseIf Not sourceNode Is targetNode AndAlso Not targetNode.Parent Is Nothing Then
                ' Dropping onto the node just above the source would leave it where it is, so no
                ' drop is offered.
                If Not targetNode Is sourceNode.PrevNode Then
                    hBar.Location = New Point(targetNode.Bounds.X - 20 * perDPIX, targetNode.Bounds.Bottom)
                    hBar.Visible = True
                    e.Effect = DragDropEffects.Move
                    dragType = 2
                Else
                    hBar.Visible = False
                    e.Effect = DragDropEffects.None
                End If

            Else
                hBar.Visible = False
                e.Effect = DragDropEffects.None

            End If
        Else
            hBar.Visible = False
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Moves the dragged entry as DragOver decided and then rewrites the date list in the new
    ''' order.
    ''' </summary>
    Private Sub TreeView1_DragDrop(sender As Object, e As DragEventArgs) Handles TreeView1.DragDrop
        Dim sourceNode As TreeNode = CType(e.Data.GetData("System.Windows.Forms.TreeNode"), TreeNode),
            pos As Point = sender.PointToClient(New Point(e.X, e.Y)),
            targetNode As TreeNode = sender.GetNodeAt(pos.X, pos.Y)

        Select Case dragType
            Case 1
                ' The node is taken out and appended again, so it becomes the last child; Add
                ' returns its new index.
                sourceNode.Remove()
                Dim i As Integer = TreeView1.Nodes(0).Nodes.Add(sourceNode)
                TreeView1.Nodes(0).Nodes(i).BackColor = Color.White
                TreeView1.SelectedNode = TreeView1.Nodes(0).Nodes(i)

            Case 2
                ' A copy is inserted after the target before the source is removed, and the
                ' indexes still line up: with A,B,C,D and A dropped on C, the copy goes to 3
                ' (A,B,C,A',D), A is removed, C moves to 1 and index 2 holds the copy; with D
                ' dropped on A, the copy goes to 1 and A stays at 0.
                targetNode.Parent.Nodes.Insert(targetNode.Index + 1, sourceNode.Clone)
                sourceNode.Remove()
                ' The copy carries the source's LightBlue highlight, so it is reset to white.
                targetNode.Parent.Nodes.Item(targetNode.Index + 1).BackColor = Color.White
                ' Selecting the moved node raises AfterSelect, which loads it.
                TreeView1.SelectedNode = targetNode.Parent.Nodes(targetNode.Index + 1)
        End Select

        'ラインを消す
        hBar.Visible = False

        ' Saved for every drop, including dragType 0, since the file is rebuilt from whatever the
        ' tree holds.
        LayoutDateXmlSaveSub()

    End Sub

    ''' <summary>
    ''' Leaving the tree mid-drag removes the highlight and the bar.
    ''' </summary>
    Private Sub TreeView1_DragLeave(sender As Object, e As EventArgs) Handles TreeView1.DragLeave

        If Not nodeSave Is Nothing Then nodeSave.BackColor = Color.White

        hBar.Visible = False
    End Sub
    ''' <summary>
    ''' Stopping the timer first makes this a one-shot: the node is expanded once and the field
    ''' cleared.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        dropTargetNode.Expand()
        dropTargetNode = Nothing

    End Sub
#Region "関数"
    ''' <summary>
    ''' Rebuilds the date document from the tree and writes it to LayoutDateXmlFile; the tree
    ''' decides keys, labels and order.
    ''' </summary>
    Private Overloads Sub LayoutDateXmlSaveSub()

        'レイアウト名の定義ファイルを更新{
        xmlLayoutDateRoot.RemoveAll()

        '日付ファイルの再構築
        For Each layoutDateNode As TreeNode In TreeView1.Nodes(0).Nodes
            ' Each child becomes a LayoutDate element with the node Name as key attribute and the
            ' label as text, the shape TreeViewInitDispSub reads back; RemoveAll above also strips
            ' the root element's own attributes.
            Dim xmlNode As XmlElement = xmlLayoutDateDoc.CreateElement("LayoutDate")
            Dim xmlAttr As XmlAttribute = xmlLayoutDateDoc.CreateAttribute("key")
            xmlAttr.Value = layoutDateNode.Name
            Dim xmlText As XmlText = xmlLayoutDateDoc.CreateTextNode(layoutDateNode.Text)
            xmlNode.AppendChild(xmlText)
            xmlNode.Attributes.Append(xmlAttr)
            xmlLayoutDateRoot.AppendChild(xmlNode)
        Next

        Try
            ' Setting Normal and then Archive clears flags such as read-only on the existing file
            ' before Save overwrites it.
            IO.File.SetAttributes(LayoutDateXmlFile, IO.FileAttributes.Normal)
            IO.File.SetAttributes(LayoutDateXmlFile, IO.FileAttributes.Archive)
            xmlLayoutDateDoc.Save(LayoutDateXmlFile)

        Catch ex As Xml.XmlException

            ' Only XmlException is handled here; any other exception from SetAttributes or Save
            ' passes to the caller.
            MsgBox("LayoutDateXmlファイルの更新の際エラーが発生しました。" & vbCrLf & ex.ToString, MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Returns one more than the largest child key, as five digits; each child Name must parse for
    ''' CInt. Keys below the maximum are not reused, so deleting an entry in the middle leaves a
    ''' gap.
    ''' </summary>
    Private Overloads Function MaxKeyGetFunction() As String      '番号の最大値を返す

        Dim maxKey As Integer = 0

        For Each childtNode As TreeNode In TreeView1.Nodes(0).Nodes
            If maxKey < CInt(childtNode.Name) Then
                maxKey = CInt(childtNode.Name)
            End If
        Next
        maxKey += 1
        Return maxKey.ToString("00000")

    End Function

    ''' <summary>
    ''' Returns the last child of the root, or the root itself when it has no children; DragOver
    ''' uses its Bounds to place the bar.
    ''' </summary>
    Private Function getLastNode(ByRef tv As TreeView) As TreeNode
        If tv.Nodes Is Nothing Then
            Return Nothing
        Else
            If tv.Nodes(0).LastNode Is Nothing Then
                Return tv.Nodes(0)
            Else
                Return tv.Nodes(0).LastNode
            End If
        End If
    End Function

    ''' <summary>
    ''' Returns True when the name is rejected, after telling the user why. Example: "A&amp;B" fails
    ''' the character check, "123" fails as numeric, "123a" passes.
    ''' </summary>
    Private Function NodeNameCheck(fName As String) As Boolean
        If fName.IndexOfAny("&<>".ToCharArray) <> -1 Then
            MsgBox("名前に不適切な文字が含まれています（&<>）", MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
            Return True
        End If
        If IsNumeric(fName) Then
            MsgBox("数字だけでは名前を構成できません", MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
            Return True
        End If
        Return False


    End Function
    ''' <summary>
    ''' Adds a LayoutBody for key with one sample page keyed "00", holding Cols and Rows LayoutAttr
    ''' entries set to LayoutIniCols and LayoutIniRows, and saves. The page has no LayoutColor
    ''' entries, so it loads as an all-white grid.
    ''' </summary>
    Private Overloads Sub LayoutBodyXmlAddSub(key As String)
        'LayoutBodyxmlにchartのサンプルを追加

        Dim sampleNode As XmlElement = LayoutBodyNodeCreateFunc("LayoutBody", key, "", "", xmlLayoutBodyRoot)

        Dim pageNode As XmlElement = LayoutBodyNodeCreateFunc("LayoutPage", "00", "新しい畑", "", sampleNode)

        Dim xmlWork As XmlElement = LayoutBodyNodeCreateFunc("LayoutAttr", "Cols", "", LayoutIniCols, pageNode)

        xmlWork = LayoutBodyNodeCreateFunc("LayoutAttr", "Rows", "", LayoutIniRows, pageNode)

        LayoutBodyXmlSaveSub()

    End Sub
    ''' <summary>
    ''' Appends a page for the tab just added: its key is the last tab's index and its name the last
    ''' tab's text, so it must run after TabPages.Add. Example: after adding a third tab the key is
    ''' "02".
    ''' </summary>
    Private Overloads Sub LayoutPageXmlAddSub(key As String)
        Dim layoutBodyNode As XmlElement = xmlLayoutBodyDoc.SelectSingleNode("//LayoutBody[@key='" &
                                                         key & "']")

        ' Nothing is added when the entry has no LayoutBody.
        If Not layoutBodyNode Is Nothing Then

            Dim pageNode As XmlElement = LayoutBodyNodeCreateFunc("LayoutPage",
                                                              (TabControl1.TabPages.Count - 1).ToString("00"),
                                                              TabControl1.TabPages(TabControl1.TabPages.Count - 1).Text,
                                                              "",
                                                              layoutBodyNode)

            Dim xmlWork As XmlElement = LayoutBodyNodeCreateFunc("LayoutAttr", "Cols", "", LayoutIniCols, pageNode)

            xmlWork = LayoutBodyNodeCreateFunc("LayoutAttr", "Rows", "", LayoutIniRows, pageNode)

            LayoutBodyXmlSaveSub()

        End If

    End Sub
    ''' <summary>
    ''' Renames the page of the current entry that was right-clicked, locating it by
    ''' LayoutCurNodeKey and SelTabIndex, then saves; the save runs even when no page matched.
    ''' </summary>
    Private Overloads Sub LayoutPageXmlNameHenkoSub(key As String, name As String)
        Dim OyaXmlElement As XmlElement

        OyaXmlElement = xmlLayoutBodyDoc.SelectSingleNode("//LayoutBody[@key='" &
                                                          LayoutCurNodeKey & "']/LayoutPage[@key='" &
                                                          SelTabIndex.ToString("00") & "']")
        If Not OyaXmlElement Is Nothing Then
            ' The old name attribute is removed before a new one is appended, leaving one name
            ' attribute on the page.
            OyaXmlElement.RemoveAttribute("name")

            Dim CurAttr = xmlLayoutBodyDoc.CreateAttribute("name")
            CurAttr.Value = name
            OyaXmlElement.Attributes.Append(CurAttr)
        End If

        LayoutBodyXmlSaveSub()


    End Sub
    ''' <summary>
    ''' Writes the grid back to the XML by replacing the current page element with a freshly built
    ''' one. It must run while LayoutCurNodeKey and CurTabIndex still name the page being shown,
    ''' which is why callers run it before changing either.
    ''' </summary>
    Private Sub LayoutPageDataXmlUpdateSub()
        Dim OyaXmlElement As XmlElement

        OyaXmlElement = xmlLayoutBodyDoc.SelectSingleNode("//LayoutBody[@key='" &
                                                          LayoutCurNodeKey & "']")

        If Not OyaXmlElement Is Nothing Then

            Dim oldChildNode As XmlElement =
                    OyaXmlElement.SelectSingleNode("LayoutPage[@key='" & CurTabIndex.ToString("00") & "']")

            ' The page is rebuilt rather than patched, so cells repainted to "00" drop out of the
            ' file. The new element is appended after its siblings; pages are always looked up by
            ' key, so their order does not matter.
            If Not oldChildNode Is Nothing Then OyaXmlElement.RemoveChild(oldChildNode)
            Dim newChildNode As XmlElement = LayoutBodyNodeCreateFunc("LayoutPage",
                                                                      CurTabIndex.ToString("00"),
                                                                      TabControl1.TabPages.Item(CurTabIndex).Text,
                                                                      "",
                                                                      OyaXmlElement)
            ' Cols and Rows are written before any LayoutColor, the order LayoutBodyChartEditSub
            ' needs, since each size entry it reads resets the grid.
            Dim xmlWork As XmlElement = LayoutBodyNodeCreateFunc("LayoutAttr", "Cols", "", NumericUpDown1.Text, newChildNode)
            xmlWork = LayoutBodyNodeCreateFunc("LayoutAttr", "Rows", "", NumericUpDown4.Text, newChildNode)

            ' Only painted cells are stored. The key is column then row, two digits each, and the
            ' text is the palette row. Example: column 3, row 12 with Tag "05" gives key "0312"
            ' and text "5", because CInt drops the leading zero.
            For i As Integer = 0 To DataGridView1.ColumnCount - 1
                For j As Integer = 0 To DataGridView1.RowCount - 1


                    If DataGridView1.Item(i, j).Tag <> "00" Then
                        LayoutBodyNodeCreateFunc("LayoutColor",
                                                 i.ToString("00") & j.ToString("00"),
                                                 "", CInt(DataGridView1.Item(i, j).Tag), newChildNode)
                    End If


                Next
            Next i


            ' Saved only when the entry's LayoutBody exists, which excludes the root.
            LayoutBodyXmlSaveSub()

        End If

    End Sub
    ''' <summary>
    ''' Creates an element in the body document with a key attribute, an optional name attribute and
    ''' optional text, appends it to ParentNode and returns it so callers can nest further elements.
    ''' An empty name or txt adds nothing, so pages carry a name while LayoutAttr and LayoutColor
    ''' elements carry text.
    ''' </summary>
    Private Overloads Function LayoutBodyNodeCreateFunc(NodeName As String, key As String, name As String, ByRef txt As String,
                                                        ByRef ParentNode As XmlElement) As XmlElement
        Dim newNode As XmlElement = xmlLayoutBodyDoc.CreateElement(NodeName) ' 新しいChartを生成する
        Dim CurAttr = xmlLayoutBodyDoc.CreateAttribute("key")
        CurAttr.Value = key
        newNode.Attributes.Append(CurAttr)

        If name <> "" Then
            CurAttr = xmlLayoutBodyDoc.CreateAttribute("name")
            CurAttr.Value = name
            newNode.Attributes.Append(CurAttr)
        End If

        If txt <> "" Then
            Dim xmlText As XmlText = xmlLayoutBodyDoc.CreateTextNode(txt)
            newNode.AppendChild(xmlText)
        End If
        ' The element is appended here, so every caller gets it already in the document and none
        ' appends it again.
        ParentNode.AppendChild(newNode)

        Return newNode


    End Function
    ''' <summary>
    ''' Removes the LayoutBody with the given key and saves; a missing key changes and saves
    ''' nothing. RemoveChild needs the body to be a direct child of xmlLayoutBodyRoot, which holds
    ''' for bodies created by this form.
    ''' </summary>
    Private Sub LayoutBodyNodeDeleteSub(key As String)
        Dim oldchildNode As XmlElement = xmlLayoutBodyDoc.SelectSingleNode("//LayoutBody[@key='" &
                                                       key & "']")
        If Not oldchildNode Is Nothing Then

            xmlLayoutBodyRoot.RemoveChild(oldchildNode)

            LayoutBodyXmlSaveSub()

        End If
    End Sub
    ''' <summary>
    ''' Removes page Idx of the current entry and saves only if it was found. Only the last tab can
    ''' be deleted, so the remaining page keys stay 00 up to n-1 without gaps.
    ''' </summary>
    Private Sub LayoutPageNodeDeleteSub(Idx As Integer)
        Dim OyaXmlElement As XmlElement

        OyaXmlElement = xmlLayoutBodyDoc.SelectSingleNode("//LayoutBody[@key='" & LayoutCurNodeKey & "']")

        If Not OyaXmlElement Is Nothing Then

            Dim oldChildNode As XmlElement =
                    OyaXmlElement.SelectSingleNode("LayoutPage[@key='" & Idx.ToString("00") & "']")

            If Not oldChildNode Is Nothing Then
                OyaXmlElement.RemoveChild(oldChildNode)
                LayoutBodyXmlSaveSub()
            End If

        End If

    End Sub


    ''' <summary>
    ''' Writes the whole body document to LayoutBodyXmlFile; every change to layouts, pages or cells
    ''' ends up here.
    ''' </summary>
    Private Sub LayoutBodyXmlSaveSub()

        Try
            IO.File.SetAttributes(LayoutBodyXmlFile, IO.FileAttributes.Normal)
            IO.File.SetAttributes(LayoutBodyXmlFile, IO.FileAttributes.Archive)
            xmlLayoutBodyDoc.Save(LayoutBodyXmlFile)

        Catch ex As Xml.XmlException

            MsgBox("LayoutBodyXmlファイルの更新の際エラーが発生しました。" & vbCrLf & ex.ToString, MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
            Exit Sub
        End Try

    End Sub
#End Region

#End Region

#Region "TabControl1"

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        If LoadSw Then
            ' LayoutAbortFlag only adds a notice; the switch goes ahead either way.
            If LayoutAbortFlag Then MsgBox("ページを切り替えます", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")


            If UpdateFlag Then
                ' CurTabIndex still names the page being left, so its edits are saved under the
                ' right key.
                LayoutPageDataXmlUpdateSub()
                UpdateFlag = False
            End If

            CurTabIndex = TabControl1.SelectedIndex
            ' A single Panel2 is moved onto the selected tab, so every tab shows the same
            ' controls.
            Panel2.Parent = TabControl1.TabPages(CurTabIndex)
            Panel2.BackColor = Color.White

            ' LayoutBodyChartEditSub reads CurTabIndex, which is why it was updated first.
            LayoutBodyChartEditSub()

        End If

    End Sub
    ''' <summary>
    ''' A right-click finds the tab under the cursor (SelTabIndex, -1 for none) and enables the tab
    ''' menu items to match.
    ''' </summary>
    Private Sub TabControl1_MouseUp(sender As Object, e As MouseEventArgs) Handles TabControl1.MouseUp

        If e.Button = MouseButtons.Right Then
            SelTabIndex = -1
            For i As Integer = 0 To TabControl1.TabCount - 1
                If TabControl1.GetTabRect(i).Contains(e.X, e.Y) Then
                    SelTabIndex = i
                    Exit For
                End If
            Next
            csTabPageAdd.Enabled = True
            csTabHenko.Enabled = (SelTabIndex <> -1)
            ' Deletion is offered only for the last tab and only when more than one exists.
            ' Example: with three tabs, a right-click on index 2 enables it and one on index 1
            ' does not, keeping page keys contiguous as LayoutBodyTabEditSub needs.
            csTabDelete.Enabled = CBool(IIf(SelTabIndex = TabControl1.TabCount - 1 AndAlso TabControl1.TabCount > 1, True, False))

            ContextMenuStrip3.Show(TabControl1, New Point(e.X, e.Y))
        End If

    End Sub


#Region "ContextMenuStrip3"
    ''' <summary>
    ''' Handles the tab menu; SelTabIndex comes from the right-click that opened it.
    ''' </summary>
    Private Sub ContextMenuStrip9_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ContextMenuStrip3.ItemClicked
        Dim ans As String
        Select Case e.ClickedItem.Name
            Case "csTabPageAdd"

                ans = InputBox("新しい畑を追加することができます。" & vbCrLf &
                               "（"",""(コンマ) は利用できません）",
                               "新しい畑の追加", "新しい畑")
                ' InputBox returns "" on Cancel, so both Cancel and an empty name abort.
                If ans = "" Then
                    Exit Sub
                End If
                ' The tab is added first because LayoutPageXmlAddSub takes the key and name from
                ' the last tab.
                TabControl1.TabPages.Add(ans)
                LayoutPageXmlAddSub(LayoutCurNodeKey)

            Case "csTabHenko"

                ans = InputBox("「" & TabControl1.TabPages(SelTabIndex).Text & "」畑の名前を変更することができます。" & vbCrLf &
                               "（"",""(コンマ) は利用できません）",
                               "畑の名前の変更", TabControl1.TabPages(SelTabIndex).Text)
                If ans = "" Then
                    Exit Sub
                End If
                TabControl1.TabPages(SelTabIndex).Text = ans
                ' The tab text and the page's name attribute are changed together so they match
                ' after reloading.
                LayoutPageXmlNameHenkoSub(LayoutCurNodeKey, ans)

            Case "csTabDelete"

                If MsgBox("「" & TabControl1.TabPages(SelTabIndex).Text & "」を削除します。いいですか？",
                           MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.MsgBoxSetForeground,
                           "徒然MyGarden.NX") = MsgBoxResult.Yes Then
                    ' UpdateFlag is cleared so that selecting the previous tab does not save the
                    ' grid of the page about to be deleted. SelTabIndex is at least 1 here, since
                    ' only the last of two or more tabs can be deleted.
                    If SelTabIndex = CurTabIndex Then
                        UpdateFlag = False
                        TabControl1.SelectedIndex = SelTabIndex - 1
                    End If
                    ' The tab is removed before its page; both use SelTabIndex, the last index, so
                    ' no other page key shifts.
                    TabControl1.TabPages.RemoveAt(SelTabIndex)
                    LayoutPageNodeDeleteSub(SelTabIndex)
                End If

        End Select

    End Sub

#End Region

    ''' <summary>
    ''' Rebuilds the tabs from the pages of the current entry: tab 0 is kept and renamed, the others
    ''' are removed and recreated, so the TabControl always keeps one page.
    ''' </summary>
    Private Sub LayoutBodyTabEditSub()

        Dim cnt As Integer
        '１枚よけて全部削除
        For cnt = TabControl1.TabPages.Count - 1 To 1 Step -1
            ' Removing from the end keeps the remaining indexes valid during the loop.
            TabControl1.TabPages.RemoveAt(cnt)
        Next

        cnt = 0

        ' Pages are looked up by key 00, 01 and so on, and the loop stops at the first missing
        ' key. Example: pages 00, 01 and 03 give two tabs; 03 is not shown.
        Do
            Dim OyaXmlElement As XmlElement =
                    xmlLayoutBodyDoc.SelectSingleNode("//LayoutBody[@key='" &
                                                      LayoutCurNodeKey & "']/LayoutPage[@key='" &
                                                      cnt.ToString("00") & "']")

            '常に存在するから以下の比較でOK
            If OyaXmlElement Is Nothing Then Exit Do


            If cnt = 0 Then

                TabControl1.TabPages(cnt).Text = OyaXmlElement.GetAttribute("name")

            Else
                TabControl1.TabPages.Add(OyaXmlElement.GetAttribute("name"))
                TabControl1.TabPages(cnt).BackColor = Color.Transparent
            End If

            cnt += 1

        Loop

    End Sub
    ''' <summary>
    ''' Loads page CurTabIndex of the current entry into the grid: sizes from LayoutAttr, colours
    ''' from LayoutColor, then the name labels.
    ''' </summary>
    Private Sub LayoutBodyChartEditSub()

        Dim OyaXmlElement As XmlElement =
                xmlLayoutBodyDoc.SelectSingleNode("//LayoutBody[@key='" &
                                                  LayoutCurNodeKey & "']/LayoutPage[@key='" & CurTabIndex.ToString("00") & "']")

        ' No page exists while the root is selected, so the grid is left as it is.
        If OyaXmlElement Is Nothing Then
            Exit Sub
        End If

        For Each layoutSonChildNode As XmlElement In OyaXmlElement.ChildNodes

            Select Case layoutSonChildNode.Name
                Case "LayoutAttr"
                    Select Case layoutSonChildNode.GetAttribute("key")
                        Case "Cols"
                            ' Each Cols or Rows entry rebuilds the grid with SetIni, clearing all
                            ' cells, so colours only survive when they come after both entries,
                            ' the order this form writes. The insert and delete spinners are
                            ' capped at the new size.
                            NumericUpDown1.Value = CDec(layoutSonChildNode.InnerText)
                            NumericUpDown2.Maximum = NumericUpDown1.Value
                            NumericUpDown3.Maximum = NumericUpDown1.Value
                            DataGridView1LayoutSetSub(True)

                        Case "Rows"
                            NumericUpDown4.Value = CDec(layoutSonChildNode.InnerText)
                            NumericUpDown5.Maximum = NumericUpDown4.Value
                            NumericUpDown6.Maximum = NumericUpDown4.Value
                            DataGridView1LayoutSetSub(True)
                    End Select


                Case "LayoutColor"

                    ' The key splits at fixed positions into column and row. Example: "0312" gives
                    ' column 3, row 12; text "5" paints it with palette row 5's colour and sets
                    ' Tag "5".
                    Dim i As Integer = CInt(layoutSonChildNode.GetAttribute("key").Substring(0, 2))
                    Dim j As Integer = CInt(layoutSonChildNode.GetAttribute("key").Substring(2, 2))
                    Dim cBodyTabColor = CInt(layoutSonChildNode.InnerText)

                    ' SelectionBackColor is set too, so a selected cell still shows its colour.
                    DataGridView1.Item(i, j).Style.BackColor = DataGridView2.Item(1, cBodyTabColor).Style.BackColor
                    DataGridView1.Item(i, j).Style.SelectionBackColor = DataGridView2.Item(1, cBodyTabColor).Style.BackColor
                    DataGridView1.Item(i, j).Tag = layoutSonChildNode.InnerText


            End Select

        Next
        ' Labels are placed after all colours are in, since TextAllSetSub puts each name on the
        ' first cell with that Tag.
        TextAllSetSub()
        ' The delete buttons are only disabled here; the resize handlers set them again after each
        ' change.
        If NumericUpDown1.Value = 1 Then ColDeleteBtn.Enabled = False
        If NumericUpDown4.Value = 1 Then RowDeleteBtn.Enabled = False

    End Sub

#Region "行・列の追加、削除、移動クリック時"

    ''' <summary>
    ''' Applies the column count typed into NumericUpDown1. A smaller count first checks the columns
    ''' that would go for painted cells and asks before dropping them; No puts the spinner back.
    ''' Example: going from 10 to 8 columns checks columns 8 and 9.
    ''' </summary>
    Private Sub ColSetBtn_MouseClick(sender As Object, e As MouseEventArgs) Handles ColSetBtn.MouseClick
        Select Case NumericUpDown1.Value
            Case DataGridView1.ColumnCount
                Exit Sub

            Case Is < DataGridView1.ColumnCount

                Dim delCheck As Boolean = False
                For j As Integer = 0 To DataGridView1.RowCount - 1
                    For i As Integer = CInt(NumericUpDown1.Value) To DataGridView1.ColumnCount - 1
                        If DataGridView1.Item(i, j).Tag <> "00" Then
                            delCheck = True
                        End If
                    Next
                Next
                If delCheck Then
                    If MsgBox("レイアウトの一部が削除されてもいいですか？",
                              MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.MsgBoxSetForeground,
                              "徒然MyGarden.NX") = MsgBoxResult.No Then
                        NumericUpDown1.Value = DataGridView1.ColumnCount
                        Exit Sub
                    End If

                End If
        End Select

        ' The insert and delete positions cannot exceed the new count.
        NumericUpDown2.Maximum = NumericUpDown1.Value
        NumericUpDown3.Maximum = NumericUpDown1.Value
        UpdateFlag = True
        ' False keeps existing cells; added cells have a Tag of Nothing, which = treats as "", so
        ' they are set to white and "00".
        DataGridView1LayoutSetSub(False)
        ColDeleteBtn.Enabled = CBool(IIf(NumericUpDown1.Value = 1, False, True))
    End Sub
    ''' <summary>
    ''' Inserts a blank column before the 1-based position in NumericUpDown2; later columns shift
    ''' right with their Tags. The count is raised after the insert so it equals ColumnCount when
    ''' DataGridView1LayoutSetSub applies it, which then only renumbers headers and initialises the
    ''' new cells.
    ''' </summary>
    Private Sub ColInsertBtn_MouseClick(sender As Object, e As MouseEventArgs) Handles ColInsertBtn.MouseClick

        Dim allow = New DataGridViewTextBoxColumn()
        DataGridView1.Columns.Insert(NumericUpDown2.Value - 1, allow)

        NumericUpDown1.Value += 1
        ' The insert position goes back to 1 after each insert.
        NumericUpDown2.Value = 1
        NumericUpDown2.Maximum = NumericUpDown1.Value
        NumericUpDown3.Maximum = NumericUpDown1.Value

        UpdateFlag = True
        DataGridView1LayoutSetSub(False)
        ColDeleteBtn.Enabled = CBool(IIf(NumericUpDown1.Value = 1, False, True))

    End Sub
    ''' <summary>
    ''' Deletes the column at the 1-based position in NumericUpDown3, asking first if any of its
    ''' cells is painted.
    ''' </summary>
    Private Sub ColDeleteBtn_MouseClick(sender As Object, e As MouseEventArgs) Handles ColDeleteBtn.MouseClick

        Dim delCheck As Boolean = False
        For j As Integer = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Item(CInt(NumericUpDown3.Value - 1), j).Tag <> "00" Then
                delCheck = True
            End If
        Next
        If delCheck Then
            If MsgBox("レイアウトの一部が削除されてもいいですか？",
                      MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.MsgBoxSetForeground,
                      "徒然MyGarden.NX") = MsgBoxResult.No Then
                NumericUpDown3.Value = 1
                Exit Sub
            End If
        End If

        DataGridView1.Columns.RemoveAt(CInt(NumericUpDown3.Value - 1))
        NumericUpDown1.Value -= 1
        NumericUpDown2.Maximum = NumericUpDown1.Value
        NumericUpDown3.Value = 1
        NumericUpDown3.Maximum = NumericUpDown1.Value
        UpdateFlag = True
        DataGridView1LayoutSetSub(False)
        ' A deleted column may have held the only labelled cell of a colour, so labels are placed
        ' again.
        TextAllSetSub()
        ColDeleteBtn.Enabled = CBool(IIf(NumericUpDown1.Value = 1, False, True))

    End Sub

    ''' <summary>
    ''' Works like ColSetBtn for rows, using NumericUpDown4 and capping the row spinners
    ''' NumericUpDown5 and NumericUpDown6.
    ''' </summary>
    Private Sub RowSetBtn_MouseClick(sender As Object, e As MouseEventArgs) Handles RowSetBtn.MouseClick
        Select Case NumericUpDown4.Value
            Case DataGridView1.RowCount
                Exit Sub

            Case Is < DataGridView1.RowCount

                Dim delCheck As Boolean = False
                For i As Integer = 0 To DataGridView1.ColumnCount - 1
                    For j As Integer = CInt(NumericUpDown4.Value) To DataGridView1.RowCount - 1
                        If DataGridView1.Item(i, j).Tag <> "00" Then
                            delCheck = True
                        End If
                    Next
                Next
                If delCheck Then
                    If MsgBox("レイアウトの一部が削除されてもいいですか？",
                              MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.MsgBoxSetForeground,
                              "徒然MyGarden.NX") = MsgBoxResult.No Then
                        NumericUpDown4.Value = DataGridView1.RowCount
                        Exit Sub
                    End If

                End If

        End Select

        NumericUpDown5.Maximum = NumericUpDown4.Value
        NumericUpDown6.Maximum = NumericUpDown4.Value

        UpdateFlag = True
        DataGridView1LayoutSetSub(False)
        RowDeleteBtn.Enabled = CBool(IIf(NumericUpDown4.Value = 1, False, True))

    End Sub

    ''' <summary>
    ''' Inserts a row before the 1-based position in NumericUpDown5 and raises the row count to
    ''' match; the new row's cells get white and "00" from DataGridView1LayoutSetSub.
    ''' </summary>
    Private Sub RowlInsertBtn_MouseClick(sender As Object, e As MouseEventArgs) Handles RowInsertBtn.MouseClick

        Dim allow = New DataGridViewTextBoxColumn()
        DataGridView1.Rows.Insert(NumericUpDown5.Value - 1, allow)

        NumericUpDown4.Value += 1
        NumericUpDown5.Value = 1
        NumericUpDown5.Maximum = NumericUpDown4.Value

        NumericUpDown6.Maximum = NumericUpDown4.Value

        UpdateFlag = True
        DataGridView1LayoutSetSub(False)
        RowDeleteBtn.Enabled = CBool(IIf(NumericUpDown4.Value = 1, False, True))

    End Sub
    ''' <summary>
    ''' Deletes the row at the 1-based position in NumericUpDown6, asking first if any of its cells
    ''' is painted, then places the labels again.
    ''' </summary>
    Private Sub RowDeleteBtn_MouseClick(sender As Object, e As MouseEventArgs) Handles RowDeleteBtn.MouseClick

        Dim delCheck As Boolean = False

        For i As Integer = 0 To DataGridView1.ColumnCount - 1
            If DataGridView1.Item(i, CInt(NumericUpDown6.Value - 1)).Tag <> "00" Then
                delCheck = True
            End If
        Next

        If delCheck Then
            If MsgBox("レイアウトの一部が削除されてもいいですか？",
                      MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.MsgBoxSetForeground,
                      "徒然MyGarden.NX") = MsgBoxResult.No Then
                NumericUpDown6.Value = 1
                Exit Sub
            End If
        End If

        DataGridView1.Rows.RemoveAt(CInt(NumericUpDown6.Value - 1))

        NumericUpDown4.Value -= 1
        NumericUpDown5.Maximum = NumericUpDown4.Value
        NumericUpDown6.Value = 1
        NumericUpDown6.Maximum = NumericUpDown4.Value

        UpdateFlag = True
        DataGridView1LayoutSetSub(False)
        TextAllSetSub()
        RowDeleteBtn.Enabled = CBool(IIf(NumericUpDown4.Value = 1, False, True))

    End Sub

#End Region

#Region "DataGridView1"
    '描画処理(単一クリック)
    Private Sub DataGridView1_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDown
        '左ボタンが押されているか調べる
        If (MouseButtons And MouseButtons.Left) = MouseButtons.Left Then
            ' Painting needs a chosen palette row; without one a click does nothing. UpdateFlag
            ' marks the page to be saved on the next switch or close.
            If CurBgIdx >= 0 Then
                Call DataGridView1SelectSub(e)
                UpdateFlag = True
            End If
        End If
    End Sub

    ''描画処理(移動して描画)
    Private Sub DataGridView1_CellMouseEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellMouseEnter
        ' CellMouseEnter has no button data, so the live mouse state is read; holding the left
        ' button while moving paints each cell entered.
        If (MouseButtons And MouseButtons.Left) = MouseButtons.Left Then
            If CurBgIdx >= 0 Then
                UpdateFlag = True
                Call DataGridView1SelectSub(e)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Paints one cell with the current colour and keeps the name labels in place. e is late-bound
    ''' so both mouse-down and mouse-enter arguments work; header positions (index -1) are skipped.
    ''' </summary>
    Private Sub DataGridView1SelectSub(e As Object)
        If Not e.ColumnIndex = -1 AndAlso Not e.RowIndex = -1 Then
            ' A cell that already has the colour is not repainted, only relabelled below.
            If CType(DataGridView1.Item(e.ColumnIndex, e.RowIndex).Style.BackColor, Color) <> CurBgColor Then
                'クリックすると色が変わる
                Dim gColorSave As Color = DataGridView1.Item(e.ColumnIndex, e.RowIndex).Style.BackColor
                Dim gCellSave As String = DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value
                DataGridView1.Item(e.ColumnIndex, e.RowIndex).Style.BackColor = CurBgColor
                DataGridView1.Item(e.ColumnIndex, e.RowIndex).Style.SelectionBackColor = CurBgColor
                ' Tag records the palette row as two digits; choosing palette row 0 writes "00",
                ' which the save treats as unpainted.
                DataGridView1.Item(e.ColumnIndex, e.RowIndex).Tag = CurBgIdx.ToString("00")

                ' If the overwritten cell carried a name, that name moves to the first cell still
                ' in its old colour.
                If gCellSave <> "" Then
                    Call TextSetSub(gColorSave, gCellSave)

                End If

            End If
            ' The current colour's name is then placed on its first cell; for white, the clicked
            ' cell's text is cleared instead.
            If CurBgColor.ToArgb() <> Color.White.ToArgb() Then
                Call TextSetSub(CurBgColor, CurSakuName)
            Else
                DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Puts SakuName on the first cell with BgColor, scanning rows top to bottom and columns left
    ''' to right, after clearing the text of every cell in that colour. 99 stands for not found, and
    ''' when no cell has the colour nothing changes. Example: cells (2,0), (3,0) and (1,1) share the
    ''' colour; all three are cleared and the name goes to column 2, row 0.
    ''' </summary>
    Private Sub TextSetSub(BgColor As Color, SakuName As String)
        Dim wColumnIdx As Integer = 99
        Dim wRowIdx As Integer = 99
        For j As Integer = 0 To DataGridView1.RowCount - 1
            For i As Integer = 0 To DataGridView1.ColumnCount - 1
                If DataGridView1.Item(i, j).Style.BackColor = BgColor Then
                    wColumnIdx = i
                    wRowIdx = j
                    ' Exit For leaves only the column loop; the check below then ends the search
                    ' once a row has a match.
                    Exit For
                End If
            Next

            If wColumnIdx < 99 Then
                For i As Integer = 0 To DataGridView1.ColumnCount - 1
                    For j2 As Integer = 0 To DataGridView1.RowCount - 1
                        If DataGridView1.Item(i, j2).Style.BackColor = BgColor Then
                            DataGridView1.Item(i, j2).Value = ""
                        End If
                    Next
                Next
                DataGridView1.Item(wColumnIdx, wRowIdx).Value = SakuName
                Exit Sub
            End If
        Next

    End Sub
    ''' <summary>
    ''' Labels each palette row used on the grid: the first cell found, row by row, with a given Tag
    ''' gets the name from DataGridView2 column 2. Other cells are not cleared, and Tag "00" is
    ''' skipped.
    ''' </summary>
    Private Sub TextAllSetSub()


        ' One flag per palette row, indexed by the Tag converted to an integer.
        Dim SakuArr(DataGridView2.RowCount - 1) As Boolean

        For Idx As Integer = 0 To SakuArr.GetUpperBound(0)
            SakuArr(Idx) = False
        Next

        For j As Integer = 0 To DataGridView1.RowCount - 1
            For i As Integer = 0 To DataGridView1.ColumnCount - 1

                If DataGridView1.Item(i, j).Tag <> "00" AndAlso
                        Not SakuArr(DataGridView1.Item(i, j).Tag) Then

                    SakuArr(DataGridView1.Item(i, j).Tag) = True
                    DataGridView1.Item(i, j).Value = DataGridView2.Item(2, DataGridView1.Item(i, j).Tag).Value

                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Sizes the grid to the spinners, fits it into the tab with scroll bars as needed, then
    ''' initialises cells: True (SetIni) clears every cell to white and "00", False (ResetIni) only
    ''' those whose Tag is empty or Nothing.
    ''' </summary>
    Private Sub DataGridView1LayoutSetSub(TrueFalse As Boolean)
        Const SetIni As Boolean = True
        Const ResetIni As Boolean = False

        Dim formClientRight As Integer
        Dim formClientBottom As Integer

        Dim colIdx As Integer
        Dim rowIdx As Integer

        '幅も高さも調整する
        '列幅の合計をDataGridView1に収納できる列数にする
        DataGridView1.ColumnCount = CInt(NumericUpDown1.Value)
        DataGridView1.RowCount = CInt(NumericUpDown4.Value)

        ' Headers show 1-based numbers, matching the positions typed into the spinners.
        For colIdx = 0 To DataGridView1.ColumnCount - 1
            DataGridView1.Columns(colIdx).Width = ColWidth
            DataGridView1.Columns(colIdx).HeaderText = CStr(colIdx + 1)
        Next

        ' The width first holds all columns exactly, so the scroll-bar test below can compare the
        ' Right edge with the space available.
        DataGridView1.Width = DataGridView1.RowHeadersWidth + ColWidth * DataGridView1.ColumnCount
        DataGridView1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


        For rowIdx = 0 To DataGridView1.RowCount - 1
            DataGridView1.Rows(rowIdx).Height = RowHeight
            DataGridView1.Rows(rowIdx).HeaderCell.Value = (rowIdx + 1).ToString
        Next


        DataGridView1.Height = DataGridView1.ColumnHeadersHeight + RowHeight * DataGridView1.RowCount
        DataGridView1.RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        'ClientサイズをPixcelに変換する
        formClientRight = CInt(TabPage1.Width - 32 * perDPIX)
        ' The space available is TabPage1 minus DPI-scaled margins of 32 pixels on the right and
        ' 30 at the bottom.
        formClientBottom = CInt(TabPage1.Height - 30 * perDPIY)

        Dim gColLim As Integer
        Dim gRowLim As Integer

        ' Four cases by which edge overflows; a clipped dimension is cut to a whole number of
        ' columns or rows.
        If DataGridView1.Right < formClientRight AndAlso
       DataGridView1.Bottom < formClientBottom Then
            '行列ともスクロールバーがいらない場合
            DataGridView1.ScrollBars = ScrollBars.None
            DataGridView1.BorderStyle = BorderStyle.FixedSingle

        ElseIf DataGridView1.Right >= formClientRight AndAlso
       DataGridView1.Bottom < formClientBottom Then
            '横のスクロールバーが必要な場合
            DataGridView1.ScrollBars = ScrollBars.Horizontal
            DataGridView1.BorderStyle = BorderStyle.None
            ' For example, with a right limit of 645, Left 198, row headers 45 and a column width
            ' of 50: (645 - 198 - 45) / 50 = 8.04, so 8 columns fit. The quotient is rounded
            ' down, so 8.6 also gives 8.
            gColLim = CInt(Math.Floor((formClientRight - DataGridView1.Left - DataGridView1.RowHeadersWidth) / ColWidth))
            DataGridView1.Width = DataGridView1.RowHeadersWidth + ColWidth * gColLim
            ' The uncut dimension grows by 16 DPI-scaled pixels to leave room for the scroll bar.
            DataGridView1.Height = CInt(DataGridView1.Height + 16 * perDPIY)

        ElseIf DataGridView1.Right < formClientRight AndAlso
       DataGridView1.Bottom >= formClientBottom Then
            '縦のスクロールバーが必要な場合
            DataGridView1.ScrollBars = ScrollBars.Vertical
            DataGridView1.BorderStyle = BorderStyle.None
            ' Example: with a bottom limit of 500, Top 40, column headers 25 and row height 30,
            ' (500 - 40 - 25) / 30 = 14.5, so 14 rows fit and the height becomes 25 + 30 * 14 =
            ' 445.
            gRowLim = CInt(Math.Floor((formClientBottom - DataGridView1.Top - DataGridView1.ColumnHeadersHeight) / RowHeight))
            DataGridView1.Height = DataGridView1.ColumnHeadersHeight + RowHeight * gRowLim
            DataGridView1.Width = CInt(DataGridView1.Width + 16 * perDPIX)

        Else    '行列両方のスクロールバーが必要な場合
            ' Both dimensions are cut, and no extra room is added for the bars.
            DataGridView1.ScrollBars = ScrollBars.Both
            DataGridView1.BorderStyle = BorderStyle.None

            gColLim = CInt(Math.Floor((formClientRight - DataGridView1.Left - DataGridView1.RowHeadersWidth) / ColWidth))

            DataGridView1.Width = DataGridView1.RowHeadersWidth + ColWidth * gColLim

            gRowLim = CInt(Math.Floor((formClientBottom - DataGridView1.Top - DataGridView1.ColumnHeadersHeight) / RowHeight))

            DataGridView1.Height = DataGridView1.ColumnHeadersHeight + RowHeight * gRowLim

        End If

        ' Enabling here undoes the disable done when an entry is selected.
        DataGridView1.Enabled = True
        DataGridView1.ClearSelection()

        Select Case TrueFalse

            ' Keeps painted cells; used after resizing, inserting and deleting.
            Case ResetIni
                'Tagの設定されていないセル({マージされた場合など)が正しいかチェック
                For rowIdx = 0 To DataGridView1.RowCount - 1
                    For colIdx = 0 To DataGridView1.ColumnCount - 1
                        If DataGridView1.Item(colIdx, rowIdx).Tag = "" Then
                            DataGridView1.Item(colIdx, rowIdx).Value = ""
                            DataGridView1.Item(colIdx, rowIdx).Style.BackColor = Color.White
                            DataGridView1.Item(colIdx, rowIdx).Style.SelectionForeColor = Color.Black
                            DataGridView1.Item(colIdx, rowIdx).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                            DataGridView1.Item(colIdx, rowIdx).Tag = "00"
                        End If
                    Next
                Next
                Return

            ' Used when a page is loaded or created; the colours are then applied from the XML.
            Case SetIni

                'Tagの設定されていないセルを全てtag=00にする
                For rowIdx = 0 To DataGridView1.RowCount - 1
                    For colIdx = 0 To DataGridView1.ColumnCount - 1
                        DataGridView1.Item(colIdx, rowIdx).Value = ""
                        DataGridView1.Item(colIdx, rowIdx).Style.BackColor = Color.White
                        DataGridView1.Item(colIdx, rowIdx).Style.SelectionForeColor = Color.Black
                        DataGridView1.Item(colIdx, rowIdx).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                        DataGridView1.Item(colIdx, rowIdx).Tag = "00"
                    Next
                Next
                Return

        End Select

    End Sub
#End Region

#Region "DataGridView2"

    ''' <summary>
    ''' Fills the 40-row palette: column 0 numbers, column 1 colours, column 2 names. A row's index
    ''' is the palette index stored in layout cell Tags and LayoutColor text, so the rows must keep
    ''' their order.
    ''' </summary>
    Private Sub DataGridView2InitSub()

        DataGridView2.RowCount = 40

        For rowIdx As Integer = 0 To DataGridView2.RowCount - 1
            DataGridView2.Item(0, rowIdx).Value = (rowIdx + 1)
        Next

        ' Row 0's colour cell is read-only and its name is set here; DomSaveEngineSub starts at
        ' row 1, so row 0 is never written.
        DataGridView2.Item(1, 0).ReadOnly = True
        DataGridView2.Item(2, 0).Value = "（選択解除）"

        Try
            ' Each saved name goes to the row given by its key, so "05" becomes row 5. Any failure
            ' shows one message and leaves the remaining rows without names.
            For Each layoutCropEleNode As XmlElement In xmlLayoutSakuRoot.ChildNodes
                ' rootの子ノードに対して処理を行う
                Dim CurRow As Integer = CInt(layoutCropEleNode.GetAttributeNode("key").Value)
                DataGridView2.Item(1, CurRow).ReadOnly = True
                DataGridView2.Item(2, CurRow).Value = layoutCropEleNode.InnerText

            Next

        Catch ex As Exception

            MsgBox("LayoutSaku情報の読み込みで異常が発生しました", MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")

        End Try
        ' Colour of each palette row; painting and page loading copy these colours by row index.
        DataGridView2.Item(1, 0).Style.BackColor = ColorTranslator.FromWin32(CInt(&HFF_FF_FF))
        DataGridView2.Item(1, 1).Style.BackColor = ColorTranslator.FromWin32(CInt(&HE9_E9_E9))
        DataGridView2.Item(1, 2).Style.BackColor = ColorTranslator.FromWin32(CInt(&HD4_D4_D4))
        DataGridView2.Item(1, 3).Style.BackColor = ColorTranslator.FromWin32(CInt(&HBF_BF_BF))
        DataGridView2.Item(1, 4).Style.BackColor = ColorTranslator.FromWin32(CInt(&HB4_B4_B4))
        DataGridView2.Item(1, 5).Style.BackColor = ColorTranslator.FromWin32(CInt(&HF4_F4_FF))
        DataGridView2.Item(1, 6).Style.BackColor = ColorTranslator.FromWin32(CInt(&HEA_EA_FF))
        DataGridView2.Item(1, 7).Style.BackColor = ColorTranslator.FromWin32(CInt(&HD5_D5_FF))
        DataGridView2.Item(1, 8).Style.BackColor = ColorTranslator.FromWin32(CInt(&HAA_AA_FF))
        DataGridView2.Item(1, 9).Style.BackColor = ColorTranslator.FromWin32(CInt(&H80_80_FF))
        DataGridView2.Item(1, 10).Style.BackColor = ColorTranslator.FromWin32(CInt(&HF4_FA_FF))
        DataGridView2.Item(1, 11).Style.BackColor = ColorTranslator.FromWin32(CInt(&HD5_EA_FF))
        DataGridView2.Item(1, 12).Style.BackColor = ColorTranslator.FromWin32(CInt(&HAA_D5_FF))
        DataGridView2.Item(1, 13).Style.BackColor = ColorTranslator.FromWin32(CInt(&H80_BF_FF))
        DataGridView2.Item(1, 14).Style.BackColor = ColorTranslator.FromWin32(CInt(&H55_AA_FF))
        DataGridView2.Item(1, 15).Style.BackColor = ColorTranslator.FromWin32(CInt(&HEA_FF_FF))
        DataGridView2.Item(1, 16).Style.BackColor = ColorTranslator.FromWin32(CInt(&HD5_FF_FF))
        DataGridView2.Item(1, 17).Style.BackColor = ColorTranslator.FromWin32(CInt(&HAA_FF_FF))
        DataGridView2.Item(1, 18).Style.BackColor = ColorTranslator.FromWin32(CInt(&H80_FF_FF))
        DataGridView2.Item(1, 19).Style.BackColor = ColorTranslator.FromWin32(CInt(&H55_FF_FF))
        DataGridView2.Item(1, 20).Style.BackColor = ColorTranslator.FromWin32(CInt(&HEA_FF_F4))
        DataGridView2.Item(1, 21).Style.BackColor = ColorTranslator.FromWin32(CInt(&HD5_FF_EA))
        DataGridView2.Item(1, 22).Style.BackColor = ColorTranslator.FromWin32(CInt(&HAA_FF_D5))
        DataGridView2.Item(1, 23).Style.BackColor = ColorTranslator.FromWin32(CInt(&H80_FF_BF))
        DataGridView2.Item(1, 24).Style.BackColor = ColorTranslator.FromWin32(CInt(&H55_FF_AA))
        DataGridView2.Item(1, 25).Style.BackColor = ColorTranslator.FromWin32(CInt(&HED_FC_ED))
        DataGridView2.Item(1, 26).Style.BackColor = ColorTranslator.FromWin32(CInt(&HDC_F8_DC))
        DataGridView2.Item(1, 27).Style.BackColor = ColorTranslator.FromWin32(CInt(&HB8_F1_B8))
        DataGridView2.Item(1, 28).Style.BackColor = ColorTranslator.FromWin32(CInt(&H95_EA_95))
        DataGridView2.Item(1, 29).Style.BackColor = ColorTranslator.FromWin32(CInt(&H72_E2_72))
        DataGridView2.Item(1, 30).Style.BackColor = ColorTranslator.FromWin32(CInt(&HF4_FF_EA))
        DataGridView2.Item(1, 31).Style.BackColor = ColorTranslator.FromWin32(CInt(&HD5_FF_AA))
        DataGridView2.Item(1, 32).Style.BackColor = ColorTranslator.FromWin32(CInt(&HBF_FF_80))
        DataGridView2.Item(1, 33).Style.BackColor = ColorTranslator.FromWin32(CInt(&HAA_FF_55))
        DataGridView2.Item(1, 34).Style.BackColor = ColorTranslator.FromWin32(CInt(&H80_FF_00))
        DataGridView2.Item(1, 35).Style.BackColor = ColorTranslator.FromWin32(CInt(&HFF_F4_EA))
        DataGridView2.Item(1, 36).Style.BackColor = ColorTranslator.FromWin32(CInt(&HFF_EA_D5))
        DataGridView2.Item(1, 37).Style.BackColor = ColorTranslator.FromWin32(CInt(&HFF_D5_AA))
        DataGridView2.Item(1, 38).Style.BackColor = ColorTranslator.FromWin32(CInt(&HFF_BF_80))
        DataGridView2.Item(1, 39).Style.BackColor = ColorTranslator.FromWin32(CInt(&HFF_95_2B))

        DataGridView2.Item(1, 35).Style.BackColor = ColorTranslator.FromWin32(CInt(&HFF_F4_F4))
        DataGridView2.Item(1, 36).Style.BackColor = ColorTranslator.FromWin32(CInt(&HFF_EA_EA))
        DataGridView2.Item(1, 37).Style.BackColor = ColorTranslator.FromWin32(CInt(&HFF_D5_D5))
        DataGridView2.Item(1, 38).Style.BackColor = ColorTranslator.FromWin32(CInt(&HFF_AA_AA))
        DataGridView2.Item(1, 39).Style.BackColor = ColorTranslator.FromWin32(CInt(&HFF_80_80))

        ' No palette row starts out selected.
        DataGridView2.ClearSelection()

    End Sub

    ''' <summary>
    ''' A left click in the name column opens TextBox1 over the cell for rows above 0; a click while
    ''' the editor is open commits it. The row of the current paint colour is ignored, since its
    ''' name cell is locked while painting.
    ''' </summary>
    Private Sub DataGridView2_MouseUp_Input(sender As Object, e As MouseEventArgs) Handles DataGridView2.MouseUp
        If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
            Dim ht As DataGridView.HitTestInfo = DataGridView2.HitTest(e.X, e.Y)

            If ht.RowIndex <> CurBgIdx Then

                If ht.ColumnIndex = 2 Then
                    If Not TextBox1.Visible Then
                        If ht.RowIndex > 0 Then
                            ' RowIdxSave remembers which row the editor writes to.
                            RowIdxSave = ht.RowIndex

                            TextBoxSetSub(DataGridView2, 2, RowIdxSave, TextBox1)
                            TextBox1.Text = DataGridView2(2, RowIdxSave).Value
                            TextBox1.Visible = True
                            TextBox1.BringToFront()
                            TextBox1.Focus()
                        End If

                    Else
                        Call doEnterCancelSub("enter")
                    End If

                Else
                    If TextBox1.Visible Then
                        Call doEnterCancelSub("enter")
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Scrolling cancels the edit, since the overlay would no longer sit over its cell.
    ''' </summary>
    Private Sub DataGridView2_Scroll(sender As Object, e As ScrollEventArgs) Handles DataGridView2.Scroll
        If LoadSw AndAlso TextBox1.Visible Then Call doEnterCancelSub("cancel")
    End Sub


#Region "TextBox1"
    ''' <summary>
    ''' Palette row being edited in TextBox1.
    ''' </summary>
    Private RowIdxSave As Integer
    ''' <summary>
    ''' True when the grid has edits not yet written to the body XML; set by painting and resizing,
    ''' cleared after LayoutPageDataXmlUpdateSub and before the shown tab is deleted.
    ''' </summary>
    Private UpdateFlag As Boolean
    ''' <summary>
    ''' Tab whose page is in the grid; its index, as two digits, is the page key.
    ''' </summary>
    Private CurTabIndex As Integer
    ''' <summary>
    ''' Tab under the last right-click on the tab strip, or -1.
    ''' </summary>
    Private SelTabIndex As Integer

    ''' <summary>
    ''' Enter commits, Escape cancels, and Tab is swallowed.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        Select Case e.KeyChar
            Case CStr(vbCr)
                doEnterCancelSub("enter")
                Exit Sub

            Case Chr(27)
                doEnterCancelSub("cancel")
                Exit Sub

            Case CStr(vbTab)
                'タブで文字を入れたらエディットが閉じてしまう・・入力ブロックできない
                e.Handled = True


        End Select
    End Sub

    ''' <summary>
    ''' Closes the editor. "enter" (any case) commits only text the user changed, cleaned by
    ''' TabCrlfDeleteSub, into column 2 and saves all names; any other value discards the text.
    ''' </summary>
    Private Sub doEnterCancelSub(para As String)
        If para.ToLower = "enter" Then
            If TextBox1.Modified Then
                TextBox1.Text = TabCrlfDeleteSub(TextBox1)

                DataGridView2(2, RowIdxSave).Value = TextBox1.Text

                LayoutSakuSaveSub()

            End If
        End If
        TextBox1.Text = ""
        ' Hiding the editor raises VisibleChanged, which enables the menus, tree and tabs again.
        TextBox1.Visible = False

        DataGridView2.ClearSelection()
    End Sub

    ''' <summary>
    ''' The menus, toolbar, tree and tabs are disabled while the editor is visible and enabled again
    ''' when it hides.
    ''' </summary>
    Private Sub TextBox1_VisibleChanged(sender As Object, e As EventArgs) Handles TextBox1.VisibleChanged
        If LoadSw Then
            Dim TrueFalse As Boolean = CBool(IIf(TextBox1.Visible, False, True))
            frmMDIForm.MenuStrip1.Enabled = TrueFalse
            frmMDIForm.ToolStrip1.Enabled = TrueFalse
            TreeView1.Enabled = TrueFalse
            TabControl1.Enabled = TrueFalse

        End If
    End Sub

#End Region


    ''' <summary>
    ''' Clicking a colour cell in column 1 chooses that row as the paint colour, or clears the
    ''' choice when it is already chosen. Rows with an empty name cannot be chosen, and nothing
    ''' happens while the editor is open.
    ''' </summary>
    Private Sub DataGridView2_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView2.CellMouseClick
        If LoadSw Then
            DataGridView2.ClearSelection()
            If e.ColumnIndex = 1 AndAlso e.RowIndex <> -1 Then
                'エディット中でない場合
                If Not TextBox1.Visible Then
                    If Not DataGridView2.Item(2, e.RowIndex).Value = "" Then

                        If e.RowIndex = CurBgIdx Then
                            CurBgIdx = -1
                            CurBgColor = Nothing
                            CurSakuName = ""
                            ' Clearing the choice unlocks the name cell and disables the layout
                            ' grid until a colour is chosen again.
                            DataGridView2.Item(2, e.RowIndex).ReadOnly = False

                            DataGridView1.Enabled = False

                        Else
                            CurBgIdx = e.RowIndex
                            CurBgColor = DataGridView2.Item(1, e.RowIndex).Style.BackColor
                            CurSakuName = DataGridView2.Item(2, e.RowIndex).Value
                            ' The chosen row's name cell is locked so the name copied into
                            ' CurSakuName stays in step with it.
                            DataGridView2.Item(2, e.RowIndex).ReadOnly = True

                            DataGridView1.Enabled = True
                        End If
                        ' Redrawing lets CellPainting move the red frame to the chosen row.
                        DataGridView2.Invalidate()


                    End If
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' The hand cursor marks clickable cells: the colour column and the names of rows 1 and above.
    ''' </summary>
    Private Sub DataGridView2_CellMouseEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellMouseEnter
        If LoadSw Then
            If e.RowIndex = -1 OrElse e.ColumnIndex = -1 _
            OrElse e.ColumnIndex = 0 OrElse (e.RowIndex = 0 AndAlso e.ColumnIndex = 2) Then
                DataGridView2.Cursor = Cursors.Default
            Else
                DataGridView2.Cursor = Cursors.Hand
            End If
        End If
    End Sub

#Region "ContextMenuStrip2"
    ''' <summary>
    ''' A right-click on a non-empty name in rows 1 and above selects that cell and opens the name
    ''' menu; this handler and MouseUp_Input share the event, and each checks its own button.
    ''' </summary>
    Private Sub DataGridView2_MouseUp_Context(sender As Object, e As MouseEventArgs) Handles DataGridView2.MouseUp
        If (e.Button And MouseButtons.Right) = MouseButtons.Right Then
            Dim ht As DataGridView.HitTestInfo = DataGridView2.HitTest(e.X, e.Y)

            If ht.ColumnIndex = 2 And ht.RowIndex >= 1 AndAlso DataGridView2.Item(ht.ColumnIndex, ht.RowIndex).Value <> "" Then

                DataGridView2.Item(ht.ColumnIndex, ht.RowIndex).Selected = True
                ContextMenuStrip2.Show(DataGridView2, New Point(e.X, e.Y))
            End If

        End If
    End Sub

    ''' <summary>
    ''' Clears the selected row's name and saves the name list; cells already painted with that row
    ''' keep their colour.
    ''' </summary>
    Private Sub ContextMenuStrip2_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ContextMenuStrip2.ItemClicked
        Select Case e.ClickedItem.Name
            Case "csSakuReset"

                If MsgBox("この作物名を消去してもいいですか？",
                           MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.MsgBoxSetForeground,
                           "徒然MyGarden.NX") = MsgBoxResult.Yes Then
                    ' The selected cell is the one picked by the right-click.
                    Dim ix As Integer = DataGridView2.SelectedCells(0).RowIndex
                    DataGridView2.Item(2, ix).Value = ""
                    LayoutSakuSaveSub()

                End If
                DataGridView2.ClearSelection()
        End Select
    End Sub
#End Region

#Region "関数"
    ''' <summary>
    ''' Names are saved in two steps: rebuild the document from the grid, then write it.
    ''' </summary>
    Private Overloads Sub LayoutSakuSaveSub()
        DomSaveEngineSub()
        LayoutSakuXMLSaveSub()
    End Sub
    ''' <summary>
    ''' Rebuilds the name document from rows 1 to 39, one LayoutSaku element per non-empty name with
    ''' the row as a two-digit key, which DataGridView2InitSub reads back. RemoveAll also drops the
    ''' root element's own attributes.
    ''' </summary>
    Private Overloads Sub DomSaveEngineSub()

        '色名の定義ファイルを更新{
        xmlLayoutSakuRoot.RemoveAll()
        '文字列の再構築

        For Row As Integer = 1 To DataGridView2.RowCount - 1
            If DataGridView2.Item(2, Row).Value <> "" Then
                Dim xmlNode As XmlElement = xmlLayoutSakuDoc.CreateElement("LayoutSaku")
                Dim xmlAttr As XmlAttribute = xmlLayoutSakuDoc.CreateAttribute("key")
                xmlAttr.Value = Row.ToString("00")
                Dim xmlText As XmlText = xmlLayoutSakuDoc.CreateTextNode(DataGridView2.Item(2, Row).Value)
                xmlNode.AppendChild(xmlText)
                xmlNode.Attributes.Append(xmlAttr)
                xmlLayoutSakuRoot.AppendChild(xmlNode)
            End If
        Next

    End Sub
    ''' <summary>
    ''' Writes the name document the same way as the other save routines, handling only
    ''' XmlException.
    ''' </summary>
    Private Overloads Sub LayoutSakuXMLSaveSub()

        Try
            'Xmlファイルの保存
            IO.File.SetAttributes(LayoutSakuXmlFile, IO.FileAttributes.Normal)
            IO.File.SetAttributes(LayoutSakuXmlFile, IO.FileAttributes.Archive)

            xmlLayoutSakuDoc.Save(LayoutSakuXmlFile)

        Catch ex As Xml.XmlException

            MsgBox("LayoutSakuXmlファイルの更新の際エラーが発生しました。" & vbCrLf & ex.ToString, MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxSetForeground, "徒然MyGarden.NX")
            Exit Sub
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Draws a red frame round the chosen palette row: top and bottom lines in every cell, the left
    ''' edge in column 0 and the right edge in column 2. PaintPartSub then paints every part but the
    ''' border, and Handled stops the grid from painting the cell itself. Both pens are disposed on
    ''' each call.
    ''' </summary>
    Private Sub DataGridView2_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles DataGridView2.CellPainting

        Dim myPen1 As New Pen(Color.White)
        Dim myPen3 As New Pen(Color.Red, 1)

        If e.RowIndex <> -1 AndAlso CurBgIdx <> -1 AndAlso e.RowIndex = CurBgIdx Then
            Select Case e.ColumnIndex
                Case 0
                    e.Graphics.DrawLine(myPen3, 1, e.CellBounds.Top - 1, e.CellBounds.Right - 1, e.CellBounds.Top - 1)
                    e.Graphics.DrawLine(myPen3, 1, e.CellBounds.Top - 1, 1, e.CellBounds.Bottom - 1)
                    e.Graphics.DrawLine(myPen3, 1, e.CellBounds.Bottom - 1, e.CellBounds.Right - 1, e.CellBounds.Bottom - 1)
                Case 1
                    e.Graphics.DrawLine(myPen3, 1, e.CellBounds.Top - 1, e.CellBounds.Right - 1, e.CellBounds.Top - 1)
                    e.Graphics.DrawLine(myPen3, 1, e.CellBounds.Bottom - 1, e.CellBounds.Right - 1, e.CellBounds.Bottom - 1)
                Case 2
                    e.Graphics.DrawLine(myPen3, 1, e.CellBounds.Top - 1, e.CellBounds.Right - 1, e.CellBounds.Top - 1)
                    e.Graphics.DrawLine(myPen3, e.CellBounds.Right - 1, e.CellBounds.Top - 1, e.CellBounds.Right - 1, e.CellBounds.Bottom - 1)
                    e.Graphics.DrawLine(myPen3, 1, e.CellBounds.Bottom - 1, e.CellBounds.Right - 1, e.CellBounds.Bottom - 1)
            End Select
            PaintPartSub(e, Not DataGridViewPaintParts.Border)

            e.Handled = True
        End If
        myPen1.Dispose()
        myPen3.Dispose()

    End Sub
#End Region

#End Region

End Class
