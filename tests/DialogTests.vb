''' <summary>
''' Checks the confirmation dialog, both through the main window's New command and on its own. The
''' New test builds a page with an item, a line and a changed size, then answers the dialog with
''' each button in turn. The other tests check the result each way of closing returns, and that the
''' outline stays clipped to rounded corners at every size.
''' </summary>
Public Class DialogTests

    <Fact>
    Public Sub NewAsksAndOnlyConfirmingResetsThePageWhileThePathIsClearedEitherWay()
        Using form = StartMainWindow()
            Dim page = Ui.Page(form)
            Dim status = Find(Of StatusStrip)(form, "StatusStrip1").Items(0)
            AddItems(form, 4)
            ChooseTool(form, 2)
            LeftPresses(page, New Point(10, 10), New Point(90, 10))
            page.Size = New Size(400, 500)

            ' Button1 runs last because it is the only confirming button. Button2 and PngButton1
            ' decline, so the page must survive them for the final pass to still have something to
            ' reset.
            For Each button In {"Button2", "PngButton1", "Button1"}
                status.Text = "/tmp/a.ZZL"
                Dim asked As String = Nothing
                Answer(Of 确认提示)(button, Sub(m) asked = m)
                ToolbarClick(form, "btnNew")
                Assert.Equal("确认要重置当前模板吗?", asked)
                ' The status bar path is cleared even when the reset is declined.
                Assert.Equal("", status.Text)
                Dim kept = button <> "Button1"
                Assert.Equal(If(kept, 1, 0), Labels(form).Length)
                Assert.Equal(If(kept, 1, 0), Lines(form).Count)
                ' A confirmed reset puts the page back to 310 by 360.
                Assert.Equal(If(kept, New Size(400, 500), New Size(310, 360)), page.Size)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub OnlyConfirmReturnsOkAndEveryOtherCloseReturnsNo()
        For Each button In {"Button1", "Button2", "PngButton1", ""}
            Using dialog As New 确认提示("问题")
                ' An empty name stands for closing the dialog without any button, which must also
                ' give No.
                WhenShown(Function(f) f Is dialog, Sub(f) If button = "" Then f.Close() Else Click(Find(Of Control)(f, button)))
                Assert.Equal(If(button = "Button1", DialogResult.OK, DialogResult.No), dialog.ShowDialog())
            End Using
        Next
    End Sub

    <Fact>
    Public Sub TheOutlineIsRoundedForTheCurrentSize()
        Using dialog As New 确认提示("问题")
            For Each size In {dialog.Size, New Size(200, 100)}
                dialog.Size = size
                Assert.False(dialog.Region.IsVisible(0, 0))
                ' The rounding cuts the opposite corner pixel too. A point two pixels past the
                ' right edge lies outside the clip rectangle altogether.
                Assert.False(dialog.Region.IsVisible(size.Width - 1, size.Height - 1))
                Assert.True(dialog.Region.IsVisible(size.Width \ 2, size.Height \ 2))
                Assert.False(dialog.Region.IsVisible(size.Width + 2, size.Height \ 2))
            Next
        End Using
    End Sub
End Class
