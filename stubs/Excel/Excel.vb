' Stand-in for Excel's interop assembly (Microsoft.Office.Interop.Excel): Excel is a host program that
' can't run here. Only the members the program's Excel output uses. Cell values are kept in memory per
' sheet, formatting calls are accepted and kept on the range object only, and Workbook.SaveAs writes
' the values of every sheet as UTF-8 tab-separated lines.
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Excel

    ' CreateObject("Excel.Application") makes this class through its ProgId
    <ComVisible(True), ProgId("Excel.Application")>
    Public Class Application
        Public Property Visible As Boolean
        Public Property SheetsInNewWorkbook As Integer = 3
        Public ReadOnly Property Workbooks As New Workbooks(Me)
        Friend ActiveSheet As Worksheet

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(ActiveSheet, False)
            End Get
        End Property
        Public ReadOnly Property Rows As Range
            Get
                Return New Range(ActiveSheet, False)
            End Get
        End Property
        Public ReadOnly Property Columns As Range
            Get
                Return New Range(ActiveSheet, True)
            End Get
        End Property

        ' 二つのセル(行・列)を角とする範囲
        Public Function Range(Cell1 As Object, Cell2 As Object) As Range
            Dim a As Range = Cell1, b As Range = Cell2
            Return New Range(a.Sheet, Math.Min(a.R1, b.R1), Math.Min(a.C1, b.C1), Math.Max(a.R2, b.R2), Math.Max(a.C2, b.C2))
        End Function
    End Class

    Public Class Workbooks
        Private ReadOnly App As Application
        Friend Sub New(app As Application)
            Me.App = app
        End Sub

        ' SheetsInNewWorkbook 枚のシートを持つブック。最初のシートがアクティブになる
        Public Function Add() As Workbook
            Dim book As New Workbook
            For i As Integer = 1 To App.SheetsInNewWorkbook
                book.Sheets.List.Add(New Worksheet With {.Name = "Sheet" & i})
            Next
            App.ActiveSheet = book.Sheets(1)
            Return book
        End Function
    End Class

    Public Class Workbook
        Public ReadOnly Property Sheets As New Sheets

        ' 各シートの値を 1 行目から最終行まで、1 列目から最終列までタブ区切りで書く
        ' (シートが複数なら各シートの前にシート名の行)。タブ・改行・" を含む値は "…" で囲む
        Public Sub SaveAs(Filename As String)
            Dim sb As New System.Text.StringBuilder
            For Each sh As Worksheet In Sheets.List
                If Sheets.List.Count > 1 Then sb.AppendLine(sh.Name)
                Dim rMax As Integer = 0, cMax As Integer = 0
                For Each k In sh.Values.Keys
                    rMax = Math.Max(rMax, k.Item1) : cMax = Math.Max(cMax, k.Item2)
                Next
                For r As Integer = 1 To rMax
                    Dim f(cMax - 1) As String
                    For c As Integer = 1 To cMax
                        Dim s As String = New Range(sh, r, c, r, c).Text
                        If s.IndexOfAny({ControlChars.Tab, ControlChars.Cr, ControlChars.Lf, """"c}) >= 0 Then s = """" & s.Replace("""", """""") & """"
                        f(c - 1) = s
                    Next
                    sb.AppendLine(String.Join(ControlChars.Tab, f))
                Next
            Next
            System.IO.File.WriteAllText(Filename, sb.ToString, System.Text.Encoding.UTF8)
        End Sub
    End Class

    Public Class Sheets
        Friend ReadOnly List As New List(Of Worksheet)
        Default Public ReadOnly Property Item(Index As Integer) As Worksheet
            Get
                Return List(Index - 1)
            End Get
        End Property
    End Class

    Public Class Worksheet
        Public Property Name As String
        Friend ReadOnly Values As New Dictionary(Of (Integer, Integer), Object)
        Public ReadOnly Property Rows As Range
            Get
                Return New Range(Me, False)
            End Get
        End Property
    End Class

    ' セルの範囲(行 R1..R2, 列 C1..C2)。値はシートに、書式はこのオブジェクトにだけ持つ
    Public Class Range
        Private Const MaxRow As Integer = 1048576, MaxCol As Integer = 16384
        Friend ReadOnly Sheet As Worksheet, R1, C1, R2, C2 As Integer
        Private ReadOnly IsColumns As Boolean

        Friend Sub New(sheet As Worksheet, r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer)
            Me.Sheet = sheet : Me.R1 = r1 : Me.C1 = c1 : Me.R2 = r2 : Me.C2 = c2
        End Sub
        ' シート全体(Cells / Rows、Columns なら列で数える)
        Friend Sub New(sheet As Worksheet, isColumns As Boolean)
            Me.New(sheet, 1, 1, MaxRow, MaxCol)
            Me.IsColumns = isColumns
        End Sub

        ' Cells(行, 列) はそのセル、Rows(n) / Columns(n) はその行・列。代入はそのセルの値になる
        Default Public Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Object
            Get
                Dim i As Integer = CInt(RowIndex)
                If ColumnIndex Is Nothing Then
                    If IsColumns Then Return New Range(Sheet, R1, C1 + i - 1, R2, C1 + i - 1)
                    Return New Range(Sheet, R1 + i - 1, C1, R1 + i - 1, C2)
                End If
                Dim r As Integer = R1 + i - 1, c As Integer = C1 + CInt(ColumnIndex) - 1
                Return New Range(Sheet, r, c, r, c)
            End Get
            Set(value As Object)
                DirectCast(Item(RowIndex, ColumnIndex), Range).Value = value
            End Set
        End Property

        ' 左上セルの値。先頭のアポストロフィは文字列の印で、値には含めない
        Public Property Value As Object
            Get
                ' For a range of several cells Excel returns a two-dimensional array of values,
                ' while this getter returns only the top-left one.
                Dim v As Object = Nothing
                Sheet.Values.TryGetValue((R1, C1), v)
                Return v
            End Get
            Set(value As Object)
                ' Setting a multi-cell range stores the value in its top-left cell only, whereas
                ' Excel writes it into every cell of the range.
                Dim s As String = TryCast(value, String)
                If s IsNot Nothing AndAlso s.StartsWith("'") Then value = s.Substring(1)
                Sheet.Values((R1, C1)) = value
            End Set
        End Property
        Public ReadOnly Property Text As String
            Get
                ' Excel's Text is the cell's displayed, number-formatted text; here it is only
                ' Convert.ToString of the stored value.
                Return Convert.ToString(Value)
            End Get
        End Property

        Public ReadOnly Property Font As New Font
        Public ReadOnly Property Interior As New Interior
        Public ReadOnly Property Borders(Index As XlBordersIndex) As Border
            Get
                ' Each call returns a new Border, so Weight and LineStyle set on it are dropped,
                ' unlike Excel, where they draw that edge on the cells.
                Return New Border
            End Get
        End Property
        Public Property HorizontalAlignment As Object
        Public Property VerticalAlignment As Object
        Public Property MergeCells As Object
        Public Property WrapText As Object
        Public Property ColumnWidth As Object
        Public Property RowHeight As Object
        ''' <summary>
        ''' Does nothing here, while Excel resizes the rows or columns to fit their contents.
        ''' </summary>
        Public Sub AutoFit()
        End Sub
    End Class

    Public Class Font
        Public Property Name As Object
        Public Property Size As Object
        Public Property Color As Object
    End Class

    Public Class Interior
        Public Property Color As Object
    End Class

    Public Class Border
        Public Property Weight As Object
        Public Property LineStyle As Object
    End Class

    Public Enum Constants
        xlBottom = -4107
        xlCenter = -4108
        xlLeft = -4131
        xlRight = -4152
        xlTop = -4160
    End Enum

    Public Enum XlBordersIndex
        xlEdgeLeft = 7
        xlEdgeTop = 8
        xlEdgeBottom = 9
        xlEdgeRight = 10
        xlInsideVertical = 11
        xlInsideHorizontal = 12
    End Enum

    Public Enum XlBorderWeight
        xlThin = 2
        xlMedium = -4138
    End Enum

    Public Enum XlLineStyle
        xlContinuous = 1
        xlDot = -4118
    End Enum

End Namespace
