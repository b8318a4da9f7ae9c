' Holds the application-wide state (file paths, loaded XML documents and their roots, colors,
' layout sizes, flags and picture/link arrays) that the rest of the program reads and writes
' directly. RegInfoGetSub fills most of these settings through GetRegInfo, each with a default,
' and converts the values implicitly into colors, booleans and integers; it needs TALNOREL_Path
' set beforehand. The category helpers read xmlCatDoc and xmlCatRoot, so those must be loaded
' first, and GetBunruiSub must run before GetSakumotuSub is called with a non-negative index. The
' rest are drawing helpers for DataGridView cells, a TreeView key search, and routines that
' collapse or restore a bottom split panel and persist that state.
Imports System.Xml
Imports System.Runtime.InteropServices
Imports TALNOREL_ClassLibrary
Imports Microsoft.Office.Interop
Imports System.IO

Module Module1

    Public MyGardenPath As String
    Public RegInfoXmlFile As String
    Public kinenbiXmlFile As String
    Public holidayXmlFile As String
    Public MyGardenCatXmlFile As String
    Public LayoutDateXmlFile As String
    Public LayoutSakuXmlFile As String
    Public LayoutBodyXmlFile As String
    Public UndoFolder As String
    Public SekkiXmlFile As String
    Public TALNOREL_Path As String
    Public splWeatherImageFolder As String
    Public splWeatherTextFile As String
    Public weatherFile As String
    Public KionFile As String
    Public memoFolder As String
    Public UrlFolder As String
    Public fLinkFolder As String

    Public CurNodeKey As String = ""
    Public CurNodeText As String = ""

    Public BaseColor, BaseMiddleColor, BaseMiddleColor2 As Color, BaseLightColor As Color
    Public ZengetuColor As Color = ColorTranslator.FromHtml("#EEEEEE")
    Public IgnoreColor As Color = ColorTranslator.FromHtml("#DDDDDD")
    Public TogetuColor As Color = Color.White
    Public ColWidth, RowHeight, CurrentView As Integer
    Public WinStateSave As Integer
    Public CurDate As DateTime

    ''' <summary>
    ''' Scale factors multiplied with design-time pixel sizes (30 and 4) in the splitter and group
    ''' box routines; they stay 0 until assigned, which would collapse those sizes to 0.
    ''' </summary>
    Public perDPIX, perDPIY As Single
    ''' <summary>
    ''' Thirty entries, indexes 0 to 29.
    ''' </summary>
    Public splWeatherText(29) As String

    Public xmlCatDoc As XmlDocument
    Public xmlCatRoot As XmlElement

    Public xmlLayoutDateDoc As XmlDocument
    Public xmlLayoutDateRoot As XmlElement

    Public xmlLayoutSakuDoc As XmlDocument
    Public xmlLayoutSakuRoot As XmlElement

    Public xmlLayoutBodyDoc As XmlDocument
    Public xmlLayoutBodyRoot As XmlElement

    Public xmlKiDoc As XmlDocument
    Public xmlKiNode As XmlElement
    Public xmlHoDoc As XmlDocument
    Public xmlHoRoot As XmlElement
    Public xmlSekDoc As XmlDocument
    Public xmlSekRoot As XmlElement

    ''' <summary>
    ''' Two rows by 42 columns of strings; Yobi holds seven entries, indexes 0 to 6.
    ''' </summary>
    Public yyyymmdd(1, 41), Yobi(6) As String
    Public kinen(1, 41), Sekki(1, 41) As String
    Public loginFlag As Boolean
    Public Password As String

    ''' <summary>
    ''' Six entries. classIDColorSet reads them with colorData - 1, so colorData 1 to 6 maps to
    ''' indexes 0 to 5.
    ''' </summary>
    Public classIdColor(5) As Color, classIdText(5) As String

    Public InputDGView As DataGridView, InputRowIdx As Integer

    Public YobiColor0, YobiColor5, YobiColor6 As Color

    Public setupYmd, Togetu As String

    Public LayoutIniSize As String
    Public LayoutIniCols As Integer
    Public LayoutIniRows As Integer
    Public KionTani As Integer

    Public KionLLimit1 As Integer
    Public KionHLimit1 As Integer
    Public KionLLimit2 As Integer
    Public KionHLimit2 As Integer
    Public KionLLimit3 As Integer
    Public KionHLimit3 As Integer
    Public KionLLimit4 As Integer
    Public KionHLimit4 As Integer

    Public CalenSu As Integer
    Public TojituBorderColor, InputBackColor, CurBorderColor, SelRowBgColor As Color
    Public SplashFlag, weekFlag, KinenbiFlag, WeatherFlag, IniGamenFlag As Boolean
    Public LayoutAbortFlag As Boolean
    Public BkupLoop As Integer
    Public fontName1 As String
    Public fontSize1 As Integer
    Public MemoFontName As String
    Public MemoFontSize As Integer
    Public MemoBGChangeFlag, MemoInputOpenFlag As Boolean
    Public MemoUpdateSw As Boolean
    Public MemoWinPowerCloseFlag, MemoWinVisible As Boolean

    Public UrlIcon() As PictureBox
    Public UrlLabel() As LinkLabel
    Public UrlCtr, UrlSelIdx As Integer

    Public fLinkIcon() As PictureBox
    Public fLinkLabel() As LinkLabel
    Public fLinkCtr, fLinkSelIdx As Integer

    Public arBunKeys, arBunNames As ArrayList
    Public SakuCtr As Integer
    Public SakuKeys() As String
    Public SakuNames() As String
    Public SakuStatus() As String
    Public SplitterHeightSave3 As Integer
    Public ImageFolder As String
    Public Const PicMaxKensu = 99
    Public picKensu As Integer
    Public PicBox1() As PictureBox
    Public picPath(), picFileName() As String
    Public picImage() As Image
    Public picFullPathArray() As String
    Public picImageArray() As Image
    Public picPopFrColor As Color
    Public KohoHashu(), KohoTeishoku(), KohoSyukaku(), KohoTesyu() As String

    ''' <summary>
    ''' Each value is a MsgBoxStyle combination: &amp;H10000 is SetForeground, added to the icon and
    ''' button bits, for example Critical = &amp;H10000 + &amp;H10, QuestionYesNo = &amp;H10000 +
    ''' &amp;H20 + &amp;H4. CriticalRetryCancel takes the RetryCancel value.
    ''' </summary>
    Public Enum mBoxStyle
        Critical = &H10010
        Information = &H10040
        Exclamation = &H10030
        RetryCancel = &H10015
        QuestionYesNo = &H10024
        QuestionOkCancel = &H10021
        QuestionYesNoCancel = &H10023
        CriticalRetryCancel = mBoxStyle.RetryCancel
    End Enum
    Public Sub RegInfoGetSub()

        CurNodeKey = GetRegInfo("Startup", "CurNodeKey", "")

        ' FromWin32 reads the integer as 0x00BBGGRR, so &HFF gives red, &HFF00 gives green,
        ' &HF0FFF0 gives R=F0, G=FF, B=F0 (pale green) and &HCCFFFF gives R=FF, G=FF, B=CC (pale
        ' yellow).
        BaseColor = ColorTranslator.FromWin32(GetRegInfo("Startup", "BaseColor", CStr(&HCCCCCC)))
        TojituBorderColor = ColorTranslator.FromWin32(GetRegInfo("Startup", "TojituBorderColor", CStr(&HFF00)))
        InputBackColor = ColorTranslator.FromWin32(GetRegInfo("Startup", "InputBackColor", CStr(&HF0FFF0)))
        CurBorderColor = ColorTranslator.FromWin32(GetRegInfo("Startup", "CurBorderColor", CStr(&HFF)))
        SelRowBgColor = ColorTranslator.FromWin32(GetRegInfo("Startup", "SelRowBgColor", CStr(&HCCFFFF)))

        ' Each returned value is converted implicitly to Boolean, so the stored text must read as
        ' True or False or an InvalidCastException is raised.
        SplashFlag = GetRegInfo("Startup", "SplashFlag", CStr(False))
        weekFlag = GetRegInfo("Startup", "weekFlag", CStr(False))
        KinenbiFlag = GetRegInfo("Startup", "KinenbiFlag", CStr(False))
        WeatherFlag = GetRegInfo("Startup", "WeatherFlag", CStr(False))
        ' Both flags are forced off when TALNOREL_Path does not exist, including when it is still
        ' Nothing. TALNOREL_Path must therefore be set before this runs.
        If Not Directory.Exists(TALNOREL_Path) Then
            KinenbiFlag = False
            WeatherFlag = False
        End If

        IniGamenFlag = GetRegInfo("Startup", "IniGamenFlag", CStr(False))
        BkupLoop = GetRegInfo("Startup", "BkupLoop", CStr(5))
        loginFlag = GetRegInfo("Startup", "loginFlag", CStr(False))
        Password = GetRegInfo("Startup", "Password", "")

        ' These settings are HTML color strings, unlike the Win32 integers above, so they go
        ' through FromHtml.
        classIdColor(0) = ColorTranslator.FromHtml(GetRegInfo("Startup", "ClassColor0", "#FFCCCC"))
        classIdColor(1) = ColorTranslator.FromHtml(GetRegInfo("Startup", "ClassColor1", "#CCFFCC"))
        classIdColor(2) = ColorTranslator.FromHtml(GetRegInfo("Startup", "ClassColor2", "#CCCCFF"))
        classIdColor(3) = ColorTranslator.FromHtml(GetRegInfo("Startup", "ClassColor3", "#FFFF99"))
        classIdColor(4) = ColorTranslator.FromHtml(GetRegInfo("Startup", "ClassColor4", "#FFCC99"))
        classIdColor(5) = ColorTranslator.FromHtml(GetRegInfo("Startup", "ClassColor5", "#99FF99"))

        classIdText(0) = GetRegInfo("Startup", "ClassText0", "")
        classIdText(1) = GetRegInfo("Startup", "ClassText1", "")
        classIdText(2) = GetRegInfo("Startup", "ClassText2", "")
        classIdText(3) = GetRegInfo("Startup", "ClassText3", "")
        classIdText(4) = GetRegInfo("Startup", "ClassText4", "")
        classIdText(5) = GetRegInfo("Startup", "ClassText5", "")

        fontName1 = GetRegInfo("Startup", "fontName1", "メイリオ")
        ' The size is converted implicitly to Integer; non-numeric stored text throws
        ' InvalidCastException.
        fontSize1 = GetRegInfo("Startup", "fontSize1", "9")

        MemoFontName = GetRegInfo("Startup", "MemoFontName", "メイリオ")
        MemoFontSize = GetRegInfo("Startup", "MemoFontSize", "9")
        MemoBGChangeFlag = GetRegInfo("Startup", "MemoBGChangeFlag", "True")
        MemoInputOpenFlag = GetRegInfo("Startup", "MemoInputOpenFlag", "False")

        CalenSu = GetRegInfo("Startup", "CalenSu", CStr(0))

        ' The default holds the word plus five tabs, which splits into six elements (the word and
        ' five empty strings). ReDim Preserve then forces exactly six elements: a shorter stored
        ' list is padded with Nothing and a longer one is truncated.
        KohoHashu = GetRegInfo("Startup", "KohoHashu", "播種" & vbTab & vbTab & vbTab & vbTab & vbTab).Split(vbTab)
        ReDim Preserve KohoHashu(5)
        KohoTeishoku = GetRegInfo("Startup", "KohoTeishoku", "定植" & vbTab & vbTab & vbTab & vbTab & vbTab).Split(vbTab)
        ReDim Preserve KohoTeishoku(5)
        KohoSyukaku = GetRegInfo("Startup", "KohoSyukaku", "収穫" & vbTab & vbTab & vbTab & vbTab & vbTab).Split(vbTab)
        ReDim Preserve KohoSyukaku(5)
        KohoTesyu = GetRegInfo("Startup", "KohoTesyu", "撤収" & vbTab & vbTab & vbTab & vbTab & vbTab).Split(vbTab)
        ReDim Preserve KohoTesyu(5)

        LayoutIniSize = GetRegInfo("Layout", "LayoutIniSize", "中")
        LayoutIniCols = GetRegInfo("Layout", "LayoutIniCols", CStr(10))
        LayoutIniRows = GetRegInfo("Layout", "LayoutIniRows", CStr(10))

        ' Any other stored size leaves ColWidth unchanged (0 on the first run). RowHeight copies
        ' ColWidth, so layout cells are always square.
        Select Case LayoutIniSize
            Case "大"
                ColWidth = 90
            Case "中"
                ColWidth = 70
            Case "小"
                ColWidth = 50
        End Select
        RowHeight = ColWidth
        LayoutAbortFlag = GetRegInfo("Layout", "LayoutAbortFlag", CStr(False))

        KionTani = GetRegInfo("Weather", "KionTani", CStr(0))
        ' Stored as eight slash-separated numbers, read as four low/high pairs. Fewer than eight
        ' parts makes the indexing below throw IndexOutOfRangeException.
        Dim temStr() As String = Split(GetRegInfo("Weather", "KionLHLimit", CStr("-30/50/-30/50/-30/50/-30/50")), "/")

        ' Going through CSng lets decimal text parse; CInt then uses banker's rounding, so "-30.5"
        ' becomes -30 and "49.5" becomes 50.
        KionLLimit1 = CInt(CSng(temStr(0)))
        KionHLimit1 = CInt(CSng(temStr(1)))
        KionLLimit2 = CInt(CSng(temStr(2)))
        KionHLimit2 = CInt(CSng(temStr(3)))
        KionLLimit3 = CInt(CSng(temStr(4)))
        KionHLimit3 = CInt(CSng(temStr(5)))
        KionLLimit4 = CInt(CSng(temStr(6)))
        KionHLimit4 = CInt(CSng(temStr(7)))

    End Sub
    ''' <summary>
    ''' Changes source in place. The separator is added even when source is empty: source "", sep
    ''' ",", addString "a" gives ",a". An empty addString leaves source unchanged.
    ''' </summary>
    Public Sub AppendTextSub(ByRef source As String, ByVal sep As String, ByVal addString As String)
        If addString <> "" Then
            source = source & sep & addString
        End If
    End Sub
    ''' <summary>
    ''' 0 means no class and gives white; 1 to 6 index classIdColor. Any other value throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Public Function classIDColorSet(colorData As Integer) As Color

        If colorData = 0 Then classIDColorSet = Color.White Else classIDColorSet = classIdColor(colorData - 1)

    End Function
    ''' <summary>
    ''' Checks in order: an existing file gives its associated shell icon as a bitmap, an existing
    ''' folder gives the folder resource, and anything else gives the ie image for type "url" or the
    ''' question image otherwise. Any exception yields Nothing.
    ''' </summary>
    Public Function GetIconFunc(ByVal type As String, ByVal pPath As String) As Image
        GetIconFunc = Nothing
        Try
            If File.Exists(pPath) Then
                ' The Icon is disposed by Using, while the Bitmap made by ToBitmap is returned and
                ' kept.
                Using ic As Icon = Icon.ExtractAssociatedIcon(pPath)
                    GetIconFunc = ic.ToBitmap()
                End Using
            ElseIf Directory.Exists(pPath) Then
                GetIconFunc = My.Resources.Folder
            Else
                ' IIf evaluates both resource arguments before choosing one.
                GetIconFunc = IIf(type = "url", My.Resources.ie, My.Resources.question)
            End If

        Catch ex As Exception
            GetIconFunc = Nothing
        End Try
    End Function

    ''' <summary>
    ''' The gradient runs left to right across the whole cell, so each cell gets the full
    ''' color1-to-color2 sweep.
    ''' </summary>
    Public Sub hGradientBrushSub(e As DataGridViewCellPaintingEventArgs, color1 As Color, color2 As Color)
        Dim lgBrush As New Drawing2D.LinearGradientBrush(e.CellBounds, _
                                                         color1, color2, _
                                                         Drawing2D.LinearGradientMode.Horizontal)
        e.Graphics.FillRectangle(lgBrush, e.CellBounds)
        lgBrush.Dispose()
    End Sub
    Public Sub vGradientBrushSub(e As DataGridViewCellPaintingEventArgs, color1 As Color, color2 As Color)
        Dim lgBrush As New Drawing2D.LinearGradientBrush(e.CellBounds, _
                                                         color1, color2, _
                                                         Drawing2D.LinearGradientMode.Vertical)
        e.Graphics.FillRectangle(lgBrush, e.CellBounds)
        lgBrush.Dispose()
    End Sub
    ''' <summary>
    ''' Uses ClipRectangle rather than the control bounds, so a partial repaint draws the full
    ''' gradient across just the invalidated rectangle.
    ''' </summary>
    Public Sub GradientBrushSub(e As PaintEventArgs, color1 As Color, color2 As Color)
        Dim lgBrush As New Drawing2D.LinearGradientBrush(e.ClipRectangle, _
                                                         color1, color2, _
                                                         Drawing2D.LinearGradientMode.Horizontal)
        e.Graphics.FillRectangle(lgBrush, e.ClipRectangle)
        lgBrush.Dispose()
    End Sub
    Public Sub RectangleFillDrawSub(e As DataGridViewCellPaintingEventArgs, br As Brush)
        e.Graphics.FillRectangle(br, _
                               e.CellBounds.X, e.CellBounds.Y, _
                               e.CellBounds.Width, e.CellBounds.Height)
    End Sub
    Public Sub RectangleDrawSub(e As DataGridViewCellPaintingEventArgs, pn As Pen)
        e.Graphics.DrawRectangle(pn, _
                               e.CellBounds.X, e.CellBounds.Y, _
                               e.CellBounds.Width - 1, e.CellBounds.Height - 1) '線は太さを持っているので１ずつ引く
    End Sub
    ''' <summary>
    ''' CellBounds.Right is one past the last pixel column, hence Right - 1 as the line's end.
    ''' </summary>
    Public Sub TopLineDrawSub(e As DataGridViewCellPaintingEventArgs, pn As Pen)
        e.Graphics.DrawLine(pn, _
                            e.CellBounds.X, e.CellBounds.Y, _
                            e.CellBounds.Right - 1, e.CellBounds.Y)
    End Sub
    Public Sub BottomLineDrawSub(e As DataGridViewCellPaintingEventArgs, pn As Pen)
        e.Graphics.DrawLine(pn, _
                            e.CellBounds.X, e.CellBounds.Bottom - 1, _
                            e.CellBounds.Right - 1, e.CellBounds.Bottom - 1)
    End Sub
    Public Sub LeftLineDrawSub(e As DataGridViewCellPaintingEventArgs, pn As Pen)
        e.Graphics.DrawLine(pn, _
                            e.CellBounds.X, e.CellBounds.Y, _
                            e.CellBounds.X, e.CellBounds.Bottom)
    End Sub
    Public Sub RightLineDrawSub(e As DataGridViewCellPaintingEventArgs, pn As Pen)
        e.Graphics.DrawLine(pn, _
                            e.CellBounds.Right - 1, e.CellBounds.Y, _
                            e.CellBounds.Right - 1, e.CellBounds.Bottom)
    End Sub
    ''' <summary>
    ''' ANDs the requested parts with those the grid asked for, so nothing outside e.PaintParts is
    ''' painted. For example, requesting Background Or Border when the grid asks for All paints only
    ''' those two.
    ''' </summary>
    Public Sub PaintPartSub(e As DataGridViewCellPaintingEventArgs, PaintPartsBool As DataGridViewPaintParts)
        Dim newFlug As DataGridViewPaintParts = e.PaintParts And PaintPartsBool
        e.Paint(e.ClipBounds, newFlug)
    End Sub
    ''' <summary>
    ''' One polyline through three points draws the top edge and the right edge joined at the
    ''' top-right corner.
    ''' </summary>
    Public Sub TopRightLineDrawSub(e As DataGridViewCellPaintingEventArgs, pn As Pen)
        Dim pts(2) As Point
        pts(0) = New Point(e.CellBounds.X, e.CellBounds.Y)
        pts(1) = New Point(e.CellBounds.Right - 1, e.CellBounds.Y)
        pts(2) = New Point(e.CellBounds.Right - 1, e.CellBounds.Bottom - 1)
        e.Graphics.DrawLines(pn, pts)
    End Sub
    ''' <summary>
    ''' Looks up the first 分類 element whose key attribute equals key, anywhere in xmlCatDoc. Returns
    ''' its text, or "" when no element matches.
    ''' </summary>
    Public Function SakuNameGetFunc(ByVal key As String) As String
        Dim XmlNod As System.Xml.XmlNode = xmlCatDoc.SelectSingleNode("//分類[@key='" & key & "']")
        If XmlNod IsNot Nothing Then
            SakuNameGetFunc = XmlNod.InnerText
        Else
            SakuNameGetFunc = ""
        End If
    End Function
    ''' <summary>
    ''' Collects the top-level categories (those with an empty 親key) into two parallel lists in
    ''' document order, so index i in arBunKeys and arBunNames refers to the same element. Every
    ''' child of xmlCatRoot must be an element carrying both key and 親key.
    ''' </summary>
    Public Sub GetBunruiSub()
        arBunKeys = New ArrayList
        arBunNames = New ArrayList
        For Each node As System.Xml.XmlElement In xmlCatRoot.ChildNodes
            If node.GetAttributeNode("親key").Value = "" Then
                arBunKeys.Add(node.GetAttributeNode("key").Value)
                arBunNames.Add(node.InnerText)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Rebuilds three parallel arrays, growing them by one per match. SakuCtr ends as the last
    ''' index, or -1 with the arrays left as Nothing when nothing matches. SakuStatus entries stay
    ''' Nothing where the 状態 attribute is absent.
    ''' </summary>
    Public Sub GetSakumotuSub(ByVal Idx As Integer)
        SakuCtr = -1 : SakuKeys = Nothing : SakuNames = Nothing : SakuStatus = Nothing
        Select Case Idx
            ' Lists every element. A child's name is prefixed with its parent's name: key A "Veg"
            ' with child key B "Tomato" gives "Veg" and "Veg/Tomato".
            Case -1
                For Each node As System.Xml.XmlElement In xmlCatRoot.ChildNodes
                    SakuCtr += 1
                    ReDim Preserve SakuKeys(SakuCtr) : ReDim Preserve SakuNames(SakuCtr) : ReDim Preserve SakuStatus(SakuCtr)
                    SakuKeys(SakuCtr) = node.GetAttributeNode("key").Value
                    If node.GetAttributeNode("親key").Value = "" Then
                        SakuNames(SakuCtr) = node.InnerText
                    Else
                        SakuNames(SakuCtr) = SakuNameGetFunc(node.GetAttributeNode("親key").Value) & "/" & node.InnerText
                    End If

                    If node.GetAttributeNode("状態") IsNot Nothing Then SakuStatus(SakuCtr) = node.GetAttributeNode("状態").Value
                Next
            Case Else
                For Each node As System.Xml.XmlElement In xmlCatRoot.ChildNodes
                    ' Needs GetBunruiSub to have filled arBunKeys and Idx to be within it. Matches
                    ' the category itself and its direct children only; names are not prefixed,
                    ' and elements whose 親key points at a child are excluded.
                    If node.GetAttributeNode("key").Value = arBunKeys(Idx) OrElse node.GetAttributeNode("親key").Value = arBunKeys(Idx) Then
                        SakuCtr += 1
                        ReDim Preserve SakuKeys(SakuCtr) : ReDim Preserve SakuNames(SakuCtr) : ReDim Preserve SakuStatus(SakuCtr)
                        SakuKeys(SakuCtr) = node.GetAttributeNode("key").Value
                        SakuNames(SakuCtr) = node.InnerText
                        If node.GetAttributeNode("状態") IsNot Nothing Then SakuStatus(SakuCtr) = node.GetAttributeNode("状態").Value
                    End If
                Next
        End Select
    End Sub
    ''' <summary>
    ''' An empty key returns Nothing without searching. Otherwise it searches depth-first through
    ''' the whole tree via the shared ByRef result.
    ''' </summary>
    Public Function NodeSearch(ByRef TreeView As TreeView, key As String) As TreeNode
        NodeSearch = Nothing
        If key <> "" Then
            NodeSearchEngineSub(TreeView.Nodes, key, NodeSearch)
        End If
    End Function
    ''' <summary>
    ''' tarNode is shared by reference across all recursion levels. Once it is set, any later
    ''' recursive call returns at once through the guard at the top.
    ''' </summary>
    Private Sub NodeSearchEngineSub(ByRef tnCollection As TreeNodeCollection, key As String, ByRef tarNode As TreeNode)
        If tarNode Is Nothing Then
            For Each tn As TreeNode In tnCollection
                'TreeNode に指定されているタグの文字列がキーと等しければ返す
                If tn.Tag.ToString.Length >= 7 Then
                    ' Compares the five characters starting at index 2: a Tag of "C_00012" yields
                    ' "00012". Shorter Tags are skipped, but their children are still searched.
                    If tn.Tag.ToString.Substring(2, 5) = key Then
                        tarNode = tn
                        Exit Sub
                    End If
                End If
                '子が存在すれば再帰的に探す 
                If tn.GetNodeCount(False) > 0 Then NodeSearchEngineSub(tn.Nodes, key, tarNode)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Returns "" both for a top-level category (empty 親key) and for a key not found, so callers
    ''' cannot tell the two apart from the result.
    ''' </summary>
    Public Function OyaKeyGetFunc(ByVal key As String) As String
        Dim XmlNod As System.Xml.XmlNode = xmlCatDoc.SelectSingleNode("//分類[@key='" & key & "']")
        If XmlNod IsNot Nothing Then
            OyaKeyGetFunc = XmlNod.Attributes("親key").Value
        Else
            OyaKeyGetFunc = ""
        End If
    End Function
    ''' <summary>
    ''' Saves the current height first. If the stored setting is True the panel is first set to
    ''' collapsed height, so the toggle that follows restores the saved height; if it is False the
    ''' height is kept, so the toggle collapses it. The stored state is therefore what appears.
    ''' </summary>
    Public Sub SpContainer3visibleInitSub(ByRef frm As Form, ByRef SpContainer2 As SplitContainer, ByRef SpContainer3 As SplitContainer, ByRef vButton As Button)
        SplitterHeightSave3 = SpContainer3.Height

        SpContainer3.Height = IIf(CBool(GetRegInfo("Startup", "SpContainer3Visible", CStr(True))), 30 * perDPIY, SpContainer3.Height)
        SpContainer3visibleSub(frm, SpContainer2, SpContainer3, vButton)
    End Sub
    Public Sub SpContainer3visibleSub(ByRef frm As Form, ByRef spContainer2 As SplitContainer, ByRef spContainer3 As SplitContainer, ByRef vButton As Button)
        ' Collapsed height is 30 * perDPIY, rounded the same way here and when it is set. At
        ' perDPIY 1.25 that is 37.5, rounded to 38. An expanded panel that happens to be exactly
        ' this height is treated as collapsed.
        If spContainer3.Height = CInt(30 * perDPIY) Then
            spContainer3.Height = SplitterHeightSave3
            ' Keeps the panel's bottom flush with the form's client area, then stretches
            ' spContainer2 down to meet its new top, so the two panels always fill the space
            ' between them.
            spContainer3.Top = frm.ClientSize.Height - spContainer3.Height
            vButton.Image = My.Resources.down
            spContainer2.Height = spContainer3.Top - spContainer2.Top

            SaveRegInfo("Startup", "SpContainer3Visible", CStr(True))

        Else
            ' Saves the expanded height before collapsing, so the next toggle can restore it.
            SplitterHeightSave3 = spContainer3.Height

            spContainer3.Height = 30 * perDPIY
            spContainer3.Top = frm.ClientSize.Height - spContainer3.Height
            vButton.Image = My.Resources.up
            spContainer2.Height = spContainer3.Top - spContainer2.Top

            SaveRegInfo("Startup", "SpContainer3Visible", CStr(False))
        End If
    End Sub
    Public Sub Grp1Grp2ResizeSub(SpContainer As SplitContainer, ByRef GrpBox1 As GroupBox, ByRef GrpBox2 As GroupBox)
        ' Splits the panel width, less a 4 * perDPIX margin, evenly between the two boxes: width
        ' 404 at perDPIX 1 gives 200 each. The Double result is rounded to Integer with banker's
        ' rounding.
        GrpBox1.Width = (SpContainer.Panel2.Width - 4 * perDPIX) / 2
        GrpBox2.Width = GrpBox1.Width
    End Sub

End Module
