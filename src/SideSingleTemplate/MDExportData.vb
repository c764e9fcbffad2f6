Namespace SideSingleTemplate
    ''' <summary>
    ''' 模板导出：收集模板大小与打印项，写成 .ZZL 文件。
    ''' 文件依次为：模板宽、高（Int32），项数（Int32），然后每一项：
    ''' 位置 X、Y，大小宽、高（Int32）；字体有无（Boolean），有则名称（String）、字号（Single）、样式（Int32）；
    ''' 类型、对应列、文字（各为有无 Boolean，有则 String）；启用（Boolean）；起点 X、Y，终点 X、Y（Int32）；
    ''' 图片有无（Boolean），有则 PNG 字节数（Int32）和字节。
    ''' </summary>
    Public Class MDExportData
        ''' <summary>
        ''' Template size, written as the file's first two Int32 values. It stays Size.Empty, which
        ''' writes 0 by 0, until AddSize is called.
        ''' </summary>
        Private mobansize As Size
        ''' <summary>
        ''' Items are kept in the order they were added, and OutData writes them in that order after
        ''' their count. The reader uses that count to size its loop.
        ''' </summary>
        Private ReadOnly data As New List(Of miandanlist)

        ''' <summary>
        ''' 清空已添加的数据
        ''' </summary>
        Public Sub IntLoad()
            ' AddOneData only appends, so call this before building another export. Otherwise the
            ' items from the last export are written again.
            mobansize = Size.Empty
            data.Clear()
        End Sub

        ''' <summary>
        ''' 设置模板大小
        ''' </summary>
        Public Sub AddSize(ByVal mesize As Size)
            mobansize = mesize
        End Sub

        ''' <summary>
        ''' 追加一个打印项
        ''' </summary>
        Public Sub AddOneData(ByVal meweizhi As Point, ByVal mesize As Size, ByVal mefont As Font, ByVal meleixing As String, ByVal meduiyinglie As String, ByVal mestr As String, ByVal onfoo As Boolean, ByVal qidian As Point, ByVal zhongdian As Point, ByVal meimg As Image)
            ' The Font and Image arguments are kept by reference, not copied. Changes made to them
            ' before OutData runs therefore show up in the file.
            Dim item As New miandanlist
            item.meweizhi = meweizhi
            item.mesize = mesize
            item.mefont = mefont
            item.meleixing = meleixing
            item.meduiyinglie = meduiyinglie
            item.mestr = mestr
            item.onfoo = onfoo
            item.qidian = qidian
            item.zhongdian = zhongdian
            item.meimg = meimg
            data.Add(item)
        End Sub

        ''' <summary>
        ''' 写出到文件；写成返回 True，无法写入返回 False
        ''' </summary>
        Public Function OutData(ByVal FileName As String) As Boolean
            Try
                ' File.Create truncates an existing file. The Using block closes the stream even
                ' when a write throws, which leaves a partly written file behind.
                Using w As New IO.BinaryWriter(IO.File.Create(FileName))
                    w.Write(mobansize.Width)
                    w.Write(mobansize.Height)
                    w.Write(data.Count)
                    For Each item As miandanlist In data
                        w.Write(item.meweizhi.X)
                        w.Write(item.meweizhi.Y)
                        w.Write(item.mesize.Width)
                        w.Write(item.mesize.Height)
                        ' Each optional value is preceded by a Boolean flag, so the reader knows
                        ' whether its fields follow. A Nothing font therefore reads back as
                        ' Nothing.
                        w.Write(item.mefont IsNot Nothing)
                        If item.mefont IsNot Nothing Then
                            w.Write(item.mefont.Name)
                            ' Only the name, size and style are written, not Font.Unit. The
                            ' reader's Font(name, size, style) constructor takes the size in
                            ' points.
                            w.Write(item.mefont.Size)
                            w.Write(CInt(item.mefont.Style))
                        End If
                        ' Strings go through WriteText. BinaryWriter.Write(String) length-prefixes
                        ' each one, which lets ReadString find where it ends.
                        WriteText(w, item.meleixing)
                        WriteText(w, item.meduiyinglie)
                        WriteText(w, item.mestr)
                        w.Write(item.onfoo)
                        w.Write(item.qidian.X)
                        w.Write(item.qidian.Y)
                        w.Write(item.zhongdian.X)
                        w.Write(item.zhongdian.Y)
                        w.Write(item.meimg IsNot Nothing)
                        If item.meimg IsNot Nothing Then
                            ' The image is re-encoded as PNG whatever its source format. Its byte
                            ' count is written before the bytes so the reader knows how many to
                            ' take.
                            Using png As New IO.MemoryStream
                                item.meimg.Save(png, Imaging.ImageFormat.Png)
                                w.Write(CInt(png.Length))
                                w.Write(png.ToArray())
                            End Using
                        End If
                    Next
                End Using
                Return True
            Catch ex As Exception
                ' Any failure is reported as False and the exception is dropped. Examples are a
                ' missing folder, an access error, or an image that cannot be saved.
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Writes a presence flag and then the string only when it is not Nothing. ReadText mirrors
        ''' this exactly.
        ''' </summary>
        Private Shared Sub WriteText(ByVal w As IO.BinaryWriter, ByVal text As String)
            w.Write(text IsNot Nothing)
            If text IsNot Nothing Then w.Write(text)
        End Sub
    End Class
End Namespace
