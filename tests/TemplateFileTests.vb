''' <summary>
''' Round-trips templates through the main window's save, save-as and open commands and checks the
''' resulting .ZZL files with MDImportData. The helpers build a page with one line and four items,
''' answer the file dialog and message box by polling for them, and read a saved file back. Each
''' test writes to fresh temporary paths. The tests cover what enters the file and what open
''' restores. They also cover which path a later save uses, and what an empty, damaged or unwritable
''' file does.
''' </summary>
Public Class TemplateFileTests

    ''' <summary>A line, a fixed text with a chosen font, a column item, a 1D barcode and a picture.</summary>
    Private Shared Sub BuildPage(form As 打印模板)
        Dim page = Ui.Page(form)
        ' The size differs from the 310 by 360 of a reset page, so a correct reload can be told
        ' apart from a reset.
        page.Size = New Size(400, 500)
        ChooseTool(form, 2)
        LeftPresses(page, New Point(10, 10), New Point(200, 10))
        ChooseTool(form, 1)
        AddItems(form, 4, 5, 6, 8)
        Dim items = Labels(form)
        items(0).Text = "收件人"
        items(0).Font = New Font(FontFamily.GenericSerif, 14, FontStyle.Bold Or FontStyle.Italic)
        items(1).Text = "地址"
        items(2).Text = "单号"
        Dim picture As New Bitmap(3, 2)
        picture.SetPixel(0, 0, Color.Red)
        picture.SetPixel(2, 1, Color.Blue)
        items(3).Image = picture
        ' Each item gets a distinct location, so a reload that mixes up order or positions fails
        ' the comparison.
        For i As Integer = 0 To 3
            items(i).Location = New Point(20 + i, 40 * (i + 1))
        Next
    End Sub

    ''' <summary>Clicks a save button, answers the file dialog if one opens, and returns the message shown.</summary>
    Private Shared Function Save(form As 打印模板, button As String, Optional path As String = Nothing) As String
        ' The answer is armed before the click, because the click blocks in the modal dialog and
        ' the timer answers it from inside that loop.
        If path IsNot Nothing Then AnswerFileDialog(path)
        Dim message As String = Nothing
        ' The result message box is answered with Button1, and its text is returned for checking.
        Answer(Of 提示)("Button1", Sub(m) message = m)
        ToolbarClick(form, button)
        Return message
    End Function

    Private Shared Sub Open(form As 打印模板, path As String, Optional after As Action = Nothing)
        AnswerFileDialog(path, after)
        ToolbarClick(form, "btnOpen")
    End Sub

    Private Shared Function Saved(path As String) As SideSingleTemplate.MDImportData
        Dim file As New SideSingleTemplate.MDImportData
        file.InPutData(path)
        Return file
    End Function

    <Fact>
    Public Sub SaveWritesTheFileAndSaysSo()
        Using form = StartMainWindow()
            BuildPage(form)
            Dim path = TempTemplatePath()
            Assert.Equal("保存成功!", Save(form, "btnSave", path))
            ' Five saved items: the one line plus the four labels.
            Assert.Equal(5, Saved(path).GetZongShu())
        End Using
    End Sub

    <Fact>
    Public Sub OpenGivesBackTheSavedPageAndAMissingOrEmptyFileLeavesAnEmptyPage()
        Using form = StartMainWindow()
            BuildPage(form)
            Dim path = TempTemplatePath()
            Save(form, "btnSave", path)
            Dim before = Labels(form)
            Dim drawn = Lines(form)
            ' Confirming the reset empties the page, so anything seen after open came from the
            ' file.
            Answer(Of 确认提示)("Button1")
            ToolbarClick(form, "btnNew")
            Assert.Empty(Labels(form))

            Open(form, path)
            Dim after = Labels(form)
            Assert.Equal(New Size(400, 500), Page(form).Size)
            Assert.Equal(drawn, Lines(form))
            ' Text, location and size of all four labels must come back in the same order.
            Assert.Equal(before.Select(Function(l) (l.Text, l.Location, l.Size)), after.Select(Function(l) (l.Text, l.Location, l.Size)))
            ' Fonts are compared only for the two text items; item 0 carries the bold italic serif
            ' font set in BuildPage.
            For i As Integer = 0 To 1
                Assert.Equal((before(i).Font.Name, before(i).Font.Size, before(i).Font.Style), (after(i).Font.Name, after(i).Font.Size, after(i).Font.Style))
            Next
            Dim picture As Bitmap = after(3).Image
            Assert.Equal(New Size(3, 2), picture.Size)
            Assert.Equal(Color.Red.ToArgb(), picture.GetPixel(0, 0).ToArgb())
            Assert.Equal(Color.Blue.ToArgb(), picture.GetPixel(2, 1).ToArgb())
            ' The pixel at (1,0) was never set, so its alpha of 0 must survive the PNG round-trip.
            Assert.Equal(0, picture.GetPixel(1, 0).A)

            ' An empty file cannot be read, and open must leave an empty page.
            IO.File.WriteAllBytes(path, {})
            Open(form, path)
            Assert.Empty(Labels(form))
            BuildPage(form)
            IO.File.WriteAllBytes(path, {1})
            ' A one-byte file breaks off inside the header, and deleting it right after the dialog
            ' closes means open also meets a missing file. Lines and labels must both end up
            ' cleared.
            Open(form, path, Sub() IO.File.Delete(path))
            Assert.Empty(Labels(form))
            Assert.Empty(Lines(form))
        End Using
    End Sub

    <Fact>
    Public Sub SaveAsWritesToItsNewPathAndALaterSaveGoesThere()
        Using form = StartMainWindow()
            BuildPage(form)
            Dim first = TempTemplatePath(), second = TempTemplatePath()
            Save(form, "btnSave", first)
            ' Save as still asks for a path after a save, and reports success with the same
            ' message.
            Assert.Equal("保存成功!", Save(form, "btnSaveAs", second))
            Assert.Equal(5, Saved(second).GetZongShu())
            AddItems(form, 6)
            ' With no path answered, this save goes to the save-as path without a dialog, so the
            ' new sixth item reaches only that file.
            Save(form, "btnSave")
            Assert.Equal(6, Saved(second).GetZongShu())
            Assert.Equal(5, Saved(first).GetZongShu())
        End Using
    End Sub

    <Fact>
    Public Sub ErasedLinesEmptyPicturesAndTextsAndRemovedItemsStayOutOfTheFile()
        Using form = StartMainWindow()
            Dim page = Ui.Page(form)
            ChooseTool(form, 2)
            ' Two lines, at y 10 and at y 100.
            LeftPresses(page, New Point(10, 10), New Point(200, 10), New Point(10, 100), New Point(200, 100))
            ChooseTool(form, 3)
            ' (50,101) is 1 px from the line at y 100, so that line is erased.
            LeftPresses(page, New Point(50, 101))
            ' Three fixed texts and two pictures. One text is kept, one emptied, and one removed
            ' by its first menu item. One picture never gets an image, and one gets an image and
            ' is then removed.
            AddItems(form, 4, 4, 4, 8, 8)
            Dim items = Labels(form)
            items(0).Text = "保留"
            items(1).Text = ""
            items(2).ContextMenuStrip.Items(0).PerformClick()
            items(4).Image = New Bitmap(4, 4)
            items(4).ContextMenuStrip.Items(0).PerformClick()

            Dim path = TempTemplatePath()
            Save(form, "btnSave", path)
            Dim file = Saved(path)
            Dim kept As New List(Of String)
            For i As Integer = 1 To file.GetZongShu()
                Dim type As String = Nothing, text As String = Nothing, start As Point
                ' Nothing is passed for the ByRef outputs the test does not need.
                file.GetOneData(Nothing, Nothing, Nothing, type, Nothing, text, Nothing, start, Nothing, Nothing, i)
                kept.Add(type & text & start.Y)
            Next
            ' Only the line at y 10 and the text 保留 remain. The kept text item's start point is
            ' (0,0), and the line's Nothing text joins as empty.
            Assert.Equal({"线条10", "固定字符保留0"}, kept)
        End Using
    End Sub

    <Fact>
    Public Sub WritingToAFolderThatDoesNotExistReturnsFalse()
        Dim file As New SideSingleTemplate.MDExportData
        file.IntLoad()
        file.AddSize(New Size(310, 360))
        ' A fresh GUID-named folder does not exist, so File.Create throws and OutData returns
        ' False instead of throwing.
        Assert.False(file.OutData(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"), "a.ZZL")))
    End Sub
End Class
