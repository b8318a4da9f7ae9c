' Wraps Windows Forms clipboard reads so callers get a plain Boolean or String rather than an
' exception. Each function fetches the current data object and checks for a format. It returns
' False or an empty string when that format is absent or a read fails, and shows a critical
' message box only in the failure case.
Option Strict On
Option Explicit On
Imports System.Windows.Forms.Clipboard
Module MdClipboard
    Public Function ClipboardPresentCheck() As Boolean
        Dim ret As Boolean
        Try
            Dim data As IDataObject = GetDataObject()
            ' Testing for Nothing first keeps an empty clipboard on the False path without
            ' reaching the Catch.
            ret = data IsNot Nothing AndAlso data.GetDataPresent(DataFormats.Text)
        Catch ex As Exception
            ret = False
            MsgBox("クリップボードの内容チェックが異常終了しました", CType(MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxSetForeground, MsgBoxStyle), "徒然MyGarden.NX")
        End Try
        Return ret
    End Function
    Public Function ClipboardGetText() As String
        Dim ret As String
        Try
            Dim data As IDataObject = GetDataObject()
            ' There is no Nothing test here, so an empty data object throws on this call, and the
            ' Catch returns an empty string after its message.
            If data.GetDataPresent(DataFormats.Text) = True Then
                ret = CStr(data.GetData(DataFormats.UnicodeText))
            Else
                ret = ""
            End If
        Catch ex As Exception
            ret = ""
            MsgBox("クリップボードからのテキスト取り出しが異常終了しました", CType(MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxSetForeground, MsgBoxStyle), "徒然MyGarden.NX")
        End Try
        Return ret
    End Function
    Public Function ClipboardGetFile() As String
        Try
            Dim data As IDataObject = GetDataObject()
            Dim DrpFileName() As String
            If data IsNot Nothing AndAlso data.GetDataPresent(DataFormats.FileDrop) Then
                ' Only the first path in the drop list is returned; for example, copying a.txt and
                ' b.txt gives a.txt's full path. An empty array throws on indexing and is caught,
                ' giving an empty string.
                DrpFileName = CType(data.GetData(DataFormats.FileDrop), String())
                '第１ファイルのみ引数とする
                Return DrpFileName(0)
            End If
            Return ""

        Catch ex As Exception
            MsgBox("クリップボードからのテキスト取り出しが異常終了しました", CType(MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxSetForeground, MsgBoxStyle), "徒然MyGarden.NX")
            Return ""
        End Try
    End Function
End Module
