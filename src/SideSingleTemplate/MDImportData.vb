Namespace SideSingleTemplate
    ''' <summary>
    ''' 模板导入：读取 MDExportData 写出的 .ZZL 文件（格式见 MDExportData）。
    ''' </summary>
    Public Class MDImportData
        Private mobansize As Size
        Private ReadOnly data As New List(Of miandanlist)

        ''' <summary>
        ''' 清空已读取的数据
        ''' </summary>
        Public Sub IntLoad()
            ' InPutData appends to data without clearing it, so call this first to drop the items
            ' of a previously read file.
            mobansize = Size.Empty
            data.Clear()
        End Sub

        ''' <summary>
        ''' 读取文件
        ''' </summary>
        Public Sub InPutData(ByVal FileName As String)
            ' Fields are read in exactly the order OutData writes them; one mismatch shifts every
            ' later read. A missing file, or data that ends early, throws here uncaught. Items
            ' read before such a failure stay in data.
            Using r As New IO.BinaryReader(IO.File.OpenRead(FileName))
                ' VB evaluates arguments left to right, so the first Int32 becomes the width and
                ' the second the height, matching the write order.
                mobansize = New Size(r.ReadInt32(), r.ReadInt32())
                Dim zongshu As Integer = r.ReadInt32()
                ' Counting from 1 to zongshu reads exactly zongshu items; a count of 0 skips the
                ' loop.
                For i As Integer = 1 To zongshu
                    Dim item As New miandanlist
                    item.meweizhi = New Point(r.ReadInt32(), r.ReadInt32())
                    item.mesize = New Size(r.ReadInt32(), r.ReadInt32())
                    If r.ReadBoolean() Then
                        ' Name, size and style are read left to right, in their write order.
                        item.mefont = New Font(r.ReadString(), r.ReadSingle(), CType(r.ReadInt32(), FontStyle))
                    End If
                    item.meleixing = ReadText(r)
                    item.meduiyinglie = ReadText(r)
                    item.mestr = ReadText(r)
                    item.onfoo = r.ReadBoolean()
                    item.qidian = New Point(r.ReadInt32(), r.ReadInt32())
                    item.zhongdian = New Point(r.ReadInt32(), r.ReadInt32())
                    If r.ReadBoolean() Then
                        '图片的流须与图片同在，故不关闭
                        item.meimg = Image.FromStream(New IO.MemoryStream(r.ReadBytes(r.ReadInt32())))
                    End If
                    data.Add(item)
                Next
            End Using
        End Sub

        ''' <summary>
        ''' 模板大小
        ''' </summary>
        Public Function GetSize() As Size
            ' Size.Empty until a file has been read, and again after IntLoad.
            Return mobansize
        End Function

        ''' <summary>
        ''' 打印项总数
        ''' </summary>
        Public Function GetZongShu() As Int64
            ' The Int32 list count is returned widened to Int64. Callers use it as the last index
            ' passed to GetOneData.
            Return data.Count
        End Function

        ''' <summary>
        ''' 取第 i 项（从 1 开始）
        ''' </summary>
        Public Sub GetOneData(ByRef meweizhi As Point, ByRef mesize As Size, ByRef mefont As Font, ByRef meleixing As String, ByRef meduiyinglie As String, ByRef mestr As String, ByRef onfoo As Boolean, ByRef qidian As Point, ByRef zhongdian As Point, ByRef meimg As Image, ByVal i As Int64)
            ' The index is 1-based: i = 1 reads data(0). An i of 0, or one above GetZongShu, makes
            ' the List indexer throw ArgumentOutOfRangeException.
            Dim item As miandanlist = data(CInt(i - 1))
            meweizhi = item.meweizhi
            mesize = item.mesize
            mefont = item.mefont
            meleixing = item.meleixing
            meduiyinglie = item.meduiyinglie
            mestr = item.mestr
            onfoo = item.onfoo
            qidian = item.qidian
            zhongdian = item.zhongdian
            meimg = item.meimg
        End Sub

        Private Shared Function ReadText(ByVal r As IO.BinaryReader) As String
            ' A false flag returns Nothing without reading anything more, matching WriteText.
            If r.ReadBoolean() Then Return r.ReadString()
            Return Nothing
        End Function
    End Class
End Namespace
