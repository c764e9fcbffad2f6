''' <summary>
''' Shared file helpers plus two layout structures. CopyFile calls FileTrue to skip missing or empty
''' sources, then calls CreateDirtory to build the destination's folder chain, then replaces the
''' destination file. miandandemo pairs a template size with an array of miandanlist entries, each
''' holding a position, size, font, text fields, rectangle start and end points, and an image.
''' </summary>
Module mypublic
    ''' <summary>
    ''' Returns True only for a file that exists and holds at least one byte.
    ''' </summary>
    Function FileTrue(ByVal str As String) As Boolean
        Try
            If System.IO.File.Exists(str) = True Then
                Dim myfile As New System.IO.FileInfo(str)
                If myfile.Length <= 0 Then
                    FileTrue = False
                Else
                    FileTrue = True
                End If
                myfile = Nothing

            Else
                FileTrue = False
            End If
        Catch ex As ApplicationException
            FileTrue = False
        End Try
        GC.Collect()
    End Function

    ''' <summary>
    ''' 创建文件夹
    ''' </summary>
    ''' <param name="path"></param>
    ''' <remarks></remarks>
    Public Sub CreateDirtory(ByVal path As String)
        If System.IO.File.Exists(path) = False Then '判断文件夹和文件是否存在
            ' Creates each folder prefix except the last segment, which is treated as the file
            ' name, so "C:\a\b\f.txt" yields "C:\", "C:\a\" and "C:\a\b\", with each segment
            ' trimmed.
            Dim arrPath() As String = path.Split("\"c)
            Dim strPath As String = String.Empty
            For i As Integer = 0 To arrPath.Length - 2
                strPath &= arrPath(i).Trim & "\"
                If System.IO.Directory.Exists(strPath) = False Then
                    System.IO.Directory.CreateDirectory(strPath)
                End If
            Next
        End If
    End Sub

    '创建文件路径
    Sub CopyFile(ByVal sourcePath As String, ByVal objPath As String)
        If FileTrue(sourcePath) = False Then
            Exit Sub
        End If
        CreateDirtory(objPath)
        System.IO.File.Delete(objPath)
        System.IO.File.Copy(sourcePath, objPath, True) '复制文件
    End Sub

    Structure miandanlist
        Dim meweizhi As Point
        Dim mesize As Size
        Dim mefont As Font
        Dim meleixing As String
        Dim meduiyinglie As String
        Dim mestr As String
        Dim onfoo As Boolean
        Dim mylable As MyMoveLabel
        Dim qidian As Point '矩形框起点
        Dim zhongdian As Point '矩形框终点
        Dim meimg As Image
    End Structure
    Structure miandandemo
        Dim mobansize As Size
        Dim data() As miandanlist
    End Structure
  
End Module
