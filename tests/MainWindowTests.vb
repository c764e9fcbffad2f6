''' <summary>
''' Drives the print-template main window through its toolbox and page. It covers selecting tools,
''' drawing and erasing lines, adding items by double-click and by drag-and-drop, and moving,
''' resizing and removing item labels. Each test starts a fresh window and raises mouse events
''' directly on controls. It reads the line data and the huaxianonfoo field by reflection where the
''' screen shows nothing.
''' </summary>
Public Class MainWindowTests

    Private Shared Sub AssertSelectedTool(form As 打印模板, n As Integer)
        ' Tools 1 to 3 are exclusive: only tool n may report CBIsJiaodian.
        For i As Integer = 1 To 3
            Assert.Equal(i = n, Tool(form, i).CBIsJiaodian)
        Next
    End Sub

    <Fact>
    Public Sub StartOpensTheMainWindowWithThePointerSelected()
        Using form = StartMainWindow()
            Assert.True(form.Visible)
            AssertSelectedTool(form, 1)
        End Using
    End Sub

    <Fact>
    Public Sub ToolButtonsSelectOneAloneAndLeavingLineModeDropsAHalfDrawnLine()
        Using form = StartMainWindow()
            ' Leaving line mode by the eraser (3) and by the pointer (1) must each clear the
            ' pending start that one left press sets.
            For Each leave In {3, 1}
                ChooseTool(form, 2)
                AssertSelectedTool(form, 2)
                Mouse(Page(form), "Down", MouseButtons.Left, 10, 10)
                Assert.True(Field(form, "huaxianonfoo"))
                ChooseTool(form, leave)
                AssertSelectedTool(form, leave)
                Assert.False(Field(form, "huaxianonfoo"))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub TwoLeftClicksDrawALineRightClickDropsTheStartAndTheStartPointStoresNothing()
        Using form = StartMainWindow()
            Dim page = Ui.Page(form)
            ChooseTool(form, 2)
            LeftPresses(page, New Point(10, 20), New Point(100, 120))
            ' The first press only records the start point; the second completes a line from
            ' (10,20) to (100,120).
            Assert.Equal({New Point(10, 20), New Point(100, 120)}, Lines(form).Single())

            LeftPresses(page, New Point(30, 30))
            ' The right press discards the pending start at (30,30), so no line begins there.
            Mouse(page, "Down", MouseButtons.Right, 30, 30)
            ' A second press on the start point itself adds no zero-length line and keeps that
            ' start. The press at (90,10) then ends the line begun at (60,60).
            LeftPresses(page, New Point(60, 60), New Point(60, 60))
            Assert.Single(Lines(form))
            LeftPresses(page, New Point(90, 10))
            Assert.Equal({New Point(60, 60), New Point(90, 10)}, Lines(form)(1))

            ' Each move over the page redraws the overlay and frees the one it replaces.
            Dim overlay As Image = page.BackgroundImage
            Mouse(page, "Move", MouseButtons.None, 5, 5)
            Assert.NotSame(overlay, page.BackgroundImage)
            ' Reading Width from a disposed Image throws ArgumentException, which shows the old
            ' overlay was freed.
            Assert.Throws(Of ArgumentException)(Function() overlay.Width)
        End Using
    End Sub

    <Fact>
    Public Sub TheEraserErasesOnlyTheFirstLineWithinTwoPixels()
        Using form = StartMainWindow()
            Dim page = Ui.Page(form)
            ChooseTool(form, 2)
            ' A horizontal line at y 50 and a vertical line at x 100, crossing at (100,50).
            LeftPresses(page, New Point(0, 50), New Point(200, 50), New Point(100, 0), New Point(100, 200))
            ChooseTool(form, 3)

            ' (150,150) is 100 px from the horizontal line and 50 px from the vertical one, so
            ' nothing is erased.
            LeftPresses(page, New Point(150, 150))
            Assert.Equal(2, Lines(form).Count)
            ' (101,52) is 2 px from the horizontal line and 1 px from the vertical. Only the
            ' horizontal line, drawn first, goes.
            LeftPresses(page, New Point(101, 52))
            Assert.Equal(New Point(100, 0), Lines(form).Single()(0))
            ' (98,150) is exactly 2 px from the vertical line, and that distance still counts as a
            ' hit.
            LeftPresses(page, New Point(98, 150))
            Assert.Empty(Lines(form))
        End Using
    End Sub

    <Fact>
    Public Sub DoubleClickingAToolboxItemAddsItsKindAtTwoTwo()
        Using form = StartMainWindow()
            AddItems(form, 4, 5, 6, 8)
            ' Toolbox kinds 4, 5, 6 and 8 each label their new item with its own prompt text.
            Assert.Equal({"设置显示固定文字", "设置打印列项名称", "设置条码对应列名", "设置背景图片"}, Labels(form).Select(Function(l) l.Text))
            Assert.All(Labels(form), Sub(l) Assert.Equal(New Point(2, 2), l.Location))
            ' The barcode item, kind 6, starts at 150 by 50.
            Assert.Equal(New Size(150, 50), Labels(form)(2).Size)
            Assert.False(Tool(form, 7).Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub DroppingAToolboxItemOnThePageAddsItAtTheDropPointAndOutsideAddsNothing()
        Using form = StartMainWindow()
            Dim page = Ui.Page(form)
            ' (-5,40) lies left of the page, so that drop must add nothing; only the drop at
            ' (40,50) yields a label.
            For Each target In {New Point(-5, 40), New Point(40, 50)}
                Mouse(Tool(form, 6), "Move", MouseButtons.None, 5, 5)
                Dim screen = page.PointToScreen(target)
                ' DragEventArgs carries screen coordinates, so the page point is converted with
                ' PointToScreen and the drop handler has to map it back.
                Dim e As New DragEventArgs(New DataObject(Tool(form, 6)), 0, screen.X, screen.Y, DragDropEffects.Copy Or DragDropEffects.Move, DragDropEffects.None)
                Raise(form, "OnDragEnter", e)
                ' From the allowed Copy or Move, DragEnter must choose Copy.
                Assert.Equal(DragDropEffects.Copy, e.Effect)
                Raise(form, "OnDragDrop", e)
            Next
            Dim added = Labels(form).Single()
            Assert.Equal(New Point(40, 50), added.Location)
            Assert.Equal("设置条码对应列名", added.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ItemLabelsSelectMoveResizeAndRemove()
        Using form = StartMainWindow()
            Dim grid = Find(Of PropertyGrid)(form, "PropertyGrid1")
            AddItems(form, 4)
            Dim label = Labels(form).Single()

            ' A left press on a label selects it in the PropertyGrid; a press on empty page space
            ' selects the page itself.
            Mouse(label, "Down", MouseButtons.Left, 10, 10)
            Assert.Same(label, grid.SelectedObject)
            Mouse(Page(form), "Down", MouseButtons.Left, 200, 300)
            Assert.Same(Page(form), grid.SelectedObject)

            ' A buttonless move over the middle comes before the press, as in real use, so the
            ' press starts a move rather than a resize.
            Mouse(label, "Move", MouseButtons.None, 10, 10)
            Mouse(label, "Down", MouseButtons.Left, 10, 10)
            Mouse(label, "Move", MouseButtons.Left, 25, 30)
            Mouse(label, "Up", MouseButtons.Left, 25, 30)
            ' The label starts at (2,2). Dragging from (10,10) to (25,30) is an offset of (15,20),
            ' which gives (17,22).
            Assert.Equal(New Point(17, 22), label.Location)

            Dim w = label.Width, h = label.Height
            ' A press 2 px inside the bottom-right corner grabs the resize handle. Dragging it by
            ' (20,10) grows the size by the same amount and leaves the location alone.
            Mouse(label, "Move", MouseButtons.None, w - 2, h - 2)
            Mouse(label, "Down", MouseButtons.Left, w - 2, h - 2)
            Mouse(label, "Move", MouseButtons.Left, w + 18, h + 8)
            Assert.Equal(New Size(w + 20, h + 10), label.Size)
            Assert.Equal(New Point(17, 22), label.Location)
            ' A drag down to 11 px is taken; one more pixel, down to 10 px, is not.
            Dim x = w + 18 + 11 - (w + 20), y = h + 8 + 11 - (h + 10)
            ' Both x and y work out to 9. The handle stays 2 px inside the corner, so a mouse at
            ' (9,9) asks for 11 by 11.
            Mouse(label, "Move", MouseButtons.Left, x, y)
            Assert.Equal(New Size(11, 11), label.Size)
            Mouse(label, "Move", MouseButtons.Left, x - 1, y - 1)
            Assert.Equal(New Size(11, 11), label.Size)
            Mouse(label, "Up", MouseButtons.Left, 0, 0)

            ' Remove in the label's context menu disposes the label and takes it off the page.
            label.ContextMenuStrip.Items("移除ToolStripMenuItem").PerformClick()
            Assert.True(label.IsDisposed)
            Assert.Empty(Labels(form))
        End Using
    End Sub
End Class
