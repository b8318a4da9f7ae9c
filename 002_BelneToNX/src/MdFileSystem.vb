' Recursive helpers over the file system. One sums the byte sizes of every file under a folder.
' One copies a folder tree onto a destination. One sets the Normal attribute on everything beneath
' a folder. One decides, by plain string comparison, whether one path lies inside another. The
' three tree walkers handle the files of the current folder first and then call themselves for
' each subfolder, so their depth follows the folder nesting. Exceptions from the file system pass
' straight to the caller.
Option Explicit On
Option Strict On

Imports System.IO

Module MdFileSystem

    '------------------------------------------------------------------------------------------
    '　指定されたディレクトリ内に、存在するファイルの容量を計算する
    '　（直下のファイルだけじゃなくて、配下のファイルも含める）
    '------------------------------------------------------------------------------------------
    Function GetDirectorySize(ByVal dirInfo As DirectoryInfo) As Long
        ' The total is counted in bytes. For a folder with 100-byte and 50-byte files plus a
        ' subfolder holding one 10-byte file, the result is 160.
        Dim MB As Long = 0
        For Each f As FileInfo In dirInfo.GetFiles()
            '指定されたディレクトリに存在するファイルの、ファイルサイズを記録
            MB += f.Length
        Next f
        ' Each subfolder's own recursive total is added, so files at any depth are counted.
        For Each d As DirectoryInfo In dirInfo.GetDirectories()
            '指定されたディレクトリに存在するディレクトリの数だけ実行
            MB += GetDirectorySize(d)
        Next d
        Return MB
    End Function

    '------------------------------------------------------------------------------------------
    '　フォルダーのコピー（再掲）
    '------------------------------------------------------------------------------------------
    Friend Sub directoryCopySub(ByVal sourceDirName As String, ByVal destDirName As String)
        'コピー先のディレクトリがないときは作る
        If Not Directory.Exists(destDirName) Then
            Directory.CreateDirectory(destDirName)
            ' Source attributes are copied only when the destination folder is newly created; an
            ' existing destination keeps its own attributes.
            File.SetAttributes(destDirName, File.GetAttributes(sourceDirName))
        End If

        'コピー先のディレクトリ名の末尾に"\"をつける
        If destDirName(destDirName.Length - 1) <> Path.DirectorySeparatorChar Then
            ' The trailing separator lets the plain string concatenations below form valid child
            ' paths.
            destDirName = destDirName & Path.DirectorySeparatorChar
        End If

        '「コピー元のディレクトリにあるファイル」をコピー
        Dim fileName As String
        For Each fileName In Directory.GetFiles(sourceDirName)
            ' Overwrite is True, so files already at the destination are replaced.
            File.Copy(fileName, destDirName & Path.GetFileName(fileName), True)
        Next

        ' Now Create all of the directories
        Dim dirName As String
        For Each dirName In Directory.GetDirectories(sourceDirName)
            ' The subfolder's name is appended under the destination and the call recurses, so the
            ' tree is rebuilt level by level; each call creates its own destination folder.
            directoryCopySub(dirName, destDirName & Path.GetFileName(dirName))
        Next
    End Sub

    '------------------------------------------------------------------------------------------
    '　"読み取り専用"属性解除
    '------------------------------------------------------------------------------------------
    Friend Sub DirReadonlyAttrResetSub(ByRef DirPath As String)
        Dim dt1 As String
        For Each dt1 In IO.Directory.GetFiles(DirPath)
            ' Setting Normal clears read-only together with every other attribute, such as hidden.
            IO.File.SetAttributes(dt1, IO.FileAttributes.Normal)
        Next

        For Each dt1 In IO.Directory.GetDirectories(DirPath)
            ' Each subfolder is cleared before the call recurses into it. The starting folder
            ' itself is never changed, only its contents.
            IO.File.SetAttributes(dt1, IO.FileAttributes.Normal)
            DirReadonlyAttrResetSub(dt1)
        Next
    End Sub

    '------------------------------------------------------------------------------------------
    '　同一親パス以下かを文字列で判定
    '   ※cPath が pPath の配下にいる 場合に、True を返す
    '   ※cPath と pPath が同じ場合にも、True を返す
    '------------------------------------------------------------------------------------------
    Friend Function IsSameParentPathFunction(ByVal cPath As String, ByVal pPath As String) As Boolean
        Dim ret As Boolean = False

        ' An empty string on either side gives False rather than a match.
        If cPath = "" OrElse pPath = "" Then Return ret

        '後ろに "\" が付与されている時は除去
        If Right(cPath, 1) = "\" Then cPath = Left(cPath, cPath.Length - 1)
        If Right(pPath, 1) = "\" Then pPath = Left(pPath, pPath.Length - 1)

        ' Lowercasing makes the comparison case-insensitive, and only backslash splits segments.
        ' For example, "C:\Data\Sub" and "c:\data" give three and two segments, and the first two
        ' match.
        Dim cDirs() As String = cPath.ToLower.Split(CChar("\"))
        Dim pdirs() As String = pPath.ToLower.Split(CChar("\"))
        ' A child with fewer segments than the parent cannot lie under it.
        If cDirs.Length < pdirs.Length Then Return ret

        ret = True
        ' Only the parent's segments are compared, so equal paths give True. "C:\Data2" against
        ' "C:\Data" gives False because whole segments are compared, not prefixes.
        For i = 0 To pdirs.GetUpperBound(0)
            If cDirs(i) <> pdirs(i) Then
                ret = False
                Exit For
            End If
        Next
        Return ret
    End Function

End Module
